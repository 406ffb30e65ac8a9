Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: Mono's registry, HOME and the Windows folder under the folder that
''' test.runsettings names, seeded once from stubs/; ways to reach the program's private members,
''' to show the main form and to answer its message boxes.
''' </summary>
Friend Module TestEnv

    Friend ReadOnly Root As String = Path.GetDirectoryName(Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH"))
    Friend ReadOnly Seed As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs")
    Friend Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Private ready As Boolean

    Friend Sub Init()
        If ready Then Return
        ready = True
        ' The registry is read from these folders only when it is first used, after this.
        Dim machine As String = Path.Combine(Root, "machine")
        If Directory.Exists(machine) Then Directory.Delete(machine, True)
        Dim user As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono", "registry")
        If Directory.Exists(user) Then Directory.Delete(user, True)
        My.Computer.FileSystem.CopyDirectory(Path.Combine(Seed, "registry", "LocalMachine"), Path.Combine(machine, "LocalMachine"))
        My.Computer.FileSystem.CopyDirectory(Path.Combine(Seed, "registry", "CurrentUser"), Path.Combine(user, "CurrentUser"))
        Environment.SetEnvironmentVariable("SystemRoot", Path.Combine(Root, "windows"))
        ' The service and disk stand-ins keep their stores beside the program.
        File.Copy(Path.Combine(Seed, "services", "services.txt"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "services.txt"), True)
        File.Copy(Path.Combine(Seed, "disks", "disks.txt"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "disks.txt"), True)
        ' loadGrid writes its XML files into the working folder.
        Directory.SetCurrentDirectory(Root)
    End Sub

    ''' <summary>Replaces all values of a Run key.</summary>
    Friend Sub SetRun(ByVal hive As RegistryKey, ByVal ParamArray pairs() As String)
        Dim key As RegistryKey = hive.OpenSubKey(RunKey, True)
        For Each name As String In key.GetValueNames
            key.DeleteValue(name)
        Next
        For i As Integer = 0 To pairs.Length - 1 Step 2
            key.SetValue(pairs(i), pairs(i + 1))
        Next
        key.Close()
    End Sub

    Friend Function RunValue(ByVal hive As RegistryKey, ByVal name As String) As String
        Dim key As RegistryKey = hive.OpenSubKey(RunKey)
        RunValue = CStr(key.GetValue(name))
        key.Close()
    End Function

    Friend Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim type As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim method As MethodInfo = type.GetMethods(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).First(Function(m) m.Name = name AndAlso m.GetParameters.Length = args.Length)
        Try
            Return method.Invoke(If(TypeOf target Is Type, Nothing, target), args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Friend Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Friend Sub SetPrivate(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(target, value)
    End Sub

    ''' <summary>A main form, shown, so that its Load handler has run.</summary>
    Friend Function ShowMainForm() As MainForm
        Dim form As New MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Friend Sub ShowTab(ByVal form As MainForm, ByVal page As TabPage)
        form.TabControl1.SelectedTab = page
        Application.DoEvents()
    End Sub

    ''' <summary>Sends the grid the messages of a left click in the middle of a shown cell.</summary>
    Friend Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer)
        Dim bounds As Rectangle = grid.GetCellDisplayRectangle(column, row, False)
        Dim point As New IntPtr((bounds.Y + bounds.Height \ 2) << 16 Or (bounds.X + bounds.Width \ 2))
        ' WM_LBUTTONDOWN with MK_LBUTTON, then WM_LBUTTONUP.
        CallPrivate(grid, "WndProc", Message.Create(grid.Handle, &H201, New IntPtr(1), point))
        CallPrivate(grid, "WndProc", Message.Create(grid.Handle, &H202, IntPtr.Zero, point))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs action, answers each message box it shows with result and returns their texts.
    ''' </summary>
    Friend Function AnswerMessageBoxes(ByVal result As DialogResult, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList
                                       texts.Add(CStr(GetPrivate(box, "msgbox_text")))
                                       box.DialogResult = result
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return texts
    End Function

    ''' <summary>Runs action and answers the file dialog it shows with fileName.</summary>
    Friend Sub AnswerFileDialog(ByVal fileName As String, ByVal action As Action)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim form As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
                                   If form Is Nothing Then Return
                                   timer.Stop()
                                   Dim dialog As Object = form.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).First(Function(fi) GetType(CommonDialog).IsAssignableFrom(fi.FieldType)).GetValue(form)
                                   Dim fields As Func(Of String, Object) = Function(n) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                                   CType(fields("fileNameComboBox"), ComboBox).Text = fileName
                                   CType(fields("openSaveButton"), Button).PerformClick()
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
    End Sub

    ''' <summary>Runs action with name as the thread's culture and UI culture.</summary>
    Friend Sub InCulture(ByVal name As String, ByVal action As Action)
        Dim thread As Threading.Thread = Threading.Thread.CurrentThread
        Dim culture As Globalization.CultureInfo = thread.CurrentCulture
        Dim uiCulture As Globalization.CultureInfo = thread.CurrentUICulture
        thread.CurrentCulture = New Globalization.CultureInfo(name)
        thread.CurrentUICulture = thread.CurrentCulture
        Try
            action()
        Finally
            thread.CurrentCulture = culture
            thread.CurrentUICulture = uiCulture
        End Try
    End Sub

    ''' <summary>
    ''' Puts a program named name on the PATH that records its arguments, and returns the file
    ''' it records them in.
    ''' </summary>
    Friend Function RecordingProgram(ByVal name As String) As String
        Dim folder As String = Path.Combine(Root, "bin")
        Directory.CreateDirectory(folder)
        Dim log As String = Path.Combine(folder, name & ".args")
        File.Delete(log)
        File.WriteAllText(Path.Combine(folder, name), "#!/bin/sh" & vbLf & "printf '%s\n' ""$*"" > """ & log & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(folder, name) & """").WaitForExit()
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(folder) Then Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ''' <summary>What a recording program was started with, once it has run.</summary>
    Friend Function RecordedArguments(ByVal log As String) As String
        Dim until As DateTime = DateTime.Now.AddSeconds(5)
        While Not File.Exists(log) AndAlso DateTime.Now < until
            Threading.Thread.Sleep(50)
        End While
        Threading.Thread.Sleep(50)
        Return File.ReadAllText(log).TrimEnd
    End Function

    Friend Function OpenForm(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

End Module
