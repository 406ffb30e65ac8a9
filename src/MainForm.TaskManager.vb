' Runs the task-manager page of the form: the process list lvTasks drives shared fields (P2Kill,
' P2KillName, P2KillPath, selProc, selMod), and the kill, priority and module handlers read them
' later. Selecting a row fills those fields, loads the process's modules into two parallel lists
' and shows the process in property grids that the timer handlers assign again on each tick. The
' list can be exported as semicolon-separated text, to a new file or appended to a remembered one.
' Helpers format byte, hertz and page-file figures for display, and each handler catches its own
' errors.
Imports System.Reflection
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.Devices
Imports System.Text
Imports System.Management
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the file's associated icon to ImageList1 and a lvTasks row that points at it. The row's
    ''' image index is Count - 1 taken right after the Add, so the row shows the icon just added:
    ''' with three images already present, the new icon and the row both use index 3.
    ''' </summary>
    Private Sub AddIconToImageList(ByVal filePath As String)
        Try
            Dim icon As System.Drawing.Icon = _
                System.Drawing.Icon.ExtractAssociatedIcon(filePath)
            ImageList1.Images.Add(icon)
            lvTasks.Items.Add( _
                My.Computer.FileSystem.GetName(filePath), _
                ImageList1.Images.Count - 1)
            icon = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Deletes every Win32_Process instance whose Handle equals the given text, through WMI on the
    ''' local machine. It returns True when no exception escapes, including when nothing matched and
    ''' so nothing was deleted.
    ''' </summary>
    Public Function WMIKillLocal(ByVal sProcess As String) As Boolean
        Try
            Dim strComputer As String = "."
            Dim mScope As ManagementScope = New ManagementScope("\\" + strComputer + "\root\cimv2")
            Try
                ' A failed Connect is only reported. The method then goes on, and the query that
                ' follows raises any further error, which the outer Catch turns into False.
                mScope.Connect()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error while Connecting", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

            ' Backslashes and single quotes are escaped so the value stays inside the quoted WQL
            ' literal. A Nothing argument is treated as the empty string.
            Dim safeProcess As String = If(sProcess, "").Replace("\", "\\").Replace("'", "\'")
            Dim query As ObjectQuery = New ObjectQuery("SELECT * FROM Win32_Process WHERE Handle = '" + safeProcess + "'")
            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher(mScope, query)
            Dim processLst As ManagementObjectCollection = searcher.Get()
            Dim watcher As ManagementOperationObserver = New ManagementOperationObserver()

            If searcher.[Get]().Count = 0 Then
            Else
                For Each obj As ManagementObject In processLst

                    obj.Delete()
                Next
            End If

            WMIKillLocal = True
        Catch ex As Exception
            MsgBox(ex.Message)
            WMIKillLocal = False
        End Try
    End Function

    ''' <summary>
    ''' The result is False, after the error is shown, when the process could not be killed.
    ''' </summary>
    Public Function EndProcess(ByVal iProcID As Integer) As Boolean
        Dim selectedProc As Process = Nothing
        Try
            ' GetProcessById throws when no process has that id, so a process that has already
            ' exited also takes the error path and makes the result False.
            selectedProc = Process.GetProcessById(iProcID)
            selectedProc.Kill()
        Catch ex As Exception
            ' If Kill throws, the process is looked up again and Close only releases this
            ' component's handle; it does not stop the process. Kill's error is shown, or the
            ' lookup's when the process is gone.
            Try
                selectedProc = Process.GetProcessById(iProcID)
                selectedProc.Close()
                MsgBox(ex.Message)
            Catch ex2 As Exception
                MsgBox(ex2.Message)
            End Try
            Return False
        Finally
            selectedProc = Nothing
        End Try
        Return True
    End Function

    ''' <summary>
    ''' While the pointer is over the item, its caption turns into a question naming the current
    ''' target. Without a selection P2KillName may be empty, and the caption is still built.
    ''' </summary>
    Private Sub KillSelectedProcessToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles KillSelectedProcessToolStripMenuItem.MouseEnter
        Try
            KillSelectedProcessToolStripMenuItem.Text = "Stop Process " + P2KillName + "?"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default button. Killing goes through EndProcess with
    ''' the id stored by lvTasks_Click, so it acts on the last selected row.
    ''' </summary>
    Private Sub KillSelectedProcessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KillSelectedProcessToolStripMenuItem.Click
        Try
            Dim reallyDoIt As Integer
            reallyDoIt = MessageBox.Show("Are you sure to kill " + P2KillName + "?", "Are you sure to ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            ' The row is removed only when EndProcess reports the process killed. With no
            ' selection, SelectedItems(0) throws and the error is shown.
            If reallyDoIt = vbYes AndAlso EndProcess(P2Kill) Then
                lvTasks.SelectedItems(0).Remove()
                MessageBox.Show(P2KillName + " killed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to both Click and SelectedIndexChanged, so one selection can run it more than once.
    ''' Each step sits in its own Try so that a missing column or a vanished process skips only that
    ''' step. Column 4 holds the process id, column 3 the executable path, and the item text is the
    ''' name.
    ''' </summary>
    Private Sub lvTasks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lvTasks.Click, lvTasks.SelectedIndexChanged
        Try
            P2Kill = lvTasks.SelectedItems(0).SubItems(4).Text
            P2KillName = lvTasks.SelectedItems(0).Text
        Catch ex As Exception

        End Try
        Try
            P2KillPath = lvTasks.SelectedItems(0).SubItems(3).Text
        Catch ex As Exception
        End Try
        Try
            TabPage6.Text = "  " + lvTasks.SelectedItems(0).SubItems(3).Text + "  "
        Catch ex As Exception

        End Try
        Try
            LocalProcessProperties.Text = "Loaded Modules from: " + P2KillName
        Catch ex As Exception
            LocalProcessProperties.Text = "LocalProcessProperties"
        End Try
        Try
            ' lstModules and modlist are filled in the same order, so an index in one addresses the
            ' same module in the other.
            lstModules.Items.Clear()
            modlist.Items.Clear()

            Dim myProc As Process = Nothing
            Dim m As ProcessModule = Nothing
            Try
                ' The previous process object is disposed before the new lookup. If the lookup
                ' fails, selProc is set to Nothing in the Catch, so Timer1 never shows the
                ' disposed object.
                If selProc IsNot Nothing Then selProc.Dispose()
                myProc = Process.GetProcessById(P2Kill)
                For Each m In myProc.Modules
                    lstModules.Items.Add("(Module)    " & m.ModuleName)
                    Dim mlvi As ListViewItem
                    mlvi = modlist.Items.Add(m.ModuleName)
                    ' The ProcessModule is stored in Tag so that lstModules_SelectedIndexChanged
                    ' can get the module back from the index alone.
                    mlvi.Tag = m
                Next

                propertyGrid1.SelectedObject = myProc
                PGProcesses.SelectedObject = myProc
                selProc = myProc
            Catch
                propertyGrid1.SelectedObject = Nothing
                PGProcesses.SelectedObject = Nothing
                selProc = Nothing
            End Try
        Catch ex As Exception

        End Try


        Try
            lblPRC.Text = P2KillName
        Catch ex As Exception

        End Try
        Try
            Label5.Text = P2KillName
            llParentFolder.Text = lvTasks.SelectedItems(0).SubItems(3).Text
        Catch ex As Exception

        End Try

        Try
            ' "n.a." and the empty path both show the built-in icon, because there is no file to
            ' take an icon from. Any other path is passed to ExtractAssociatedIcon, which throws
            ' if the file is missing; that error is shown.
            If P2KillPath = "n.a." Then
                PictureBox1.Image = My.Resources.Icon_211.ToBitmap
                PictureBox2.Image = Nothing

            ElseIf P2KillPath = "" Then
                PictureBox1.Image = My.Resources.Icon_211.ToBitmap
                PictureBox2.Image = Nothing
            Else
                Dim icon2 As System.Drawing.Icon = _
                                System.Drawing.Icon.ExtractAssociatedIcon(P2KillPath)
                ' ImageList2 is cleared first, so it only ever holds the icon of the current
                ' selection.
                ImageList2.Images.Clear()
                ImageList2.Images.Add(icon2)
                Dim bmp As Bitmap = icon2.ToBitmap
                PictureBox1.Image = bmp
                PictureBox2.Image = icon2.ToBitmap
                icon2 = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            GetFileInfoFromProcess(lvTasks.SelectedItems(0).SubItems(3).Text)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the menu caption in step with the selection. The MouseEnter handler later replaces it
    ''' with its question.
    ''' </summary>
    Private Sub lvTasks_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvTasks.ItemSelectionChanged
        Try
            P2KillDisplayName = lvTasks.SelectedItems(0).Text
            KillSelectedProcessToolStripMenuItem.Text = "Process to Stop: " + P2KillDisplayName
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In append mode no dialog is shown and the file remembered in My.Settings.csvFILE is reused.
    ''' Otherwise the dialog runs, and if it is cancelled FileName stays empty and nothing is
    ''' written or saved.
    ''' </summary>
    Private Sub llExport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llExport.LinkClicked

        Dim saveFileDialog1 As New SaveFileDialog
        Try
            With saveFileDialog1
                .AddExtension = True
                .DefaultExt = "csv"
                .Filter = "CSV-Files|*.csv|All Files|*.*"
                .Title = "Please select a valid filename / Bitte wählen Sie einen Dateinamen aus"
                If cbAppend.Checked Then
                    .OverwritePrompt = False
                    .FileName = My.Settings.csvFILE
                Else
                    .OverwritePrompt = True
                    .ShowDialog()
                End If
                Dim subItemCount As Integer

                Dim sizeCounter As Integer
                Dim sb As New System.Text.StringBuilder
                ' This is the last column index. With five columns it is 4, so each row writes
                ' subitems 0 to 4, each followed by ";".
                subItemCount = lvTasks.Columns.Count - 1
                If Not (.FileName = "") Then
                    My.Settings.csvFILE = .FileName
                    My.Settings.Save()
                    llCSVFile.Text = My.Settings.csvFILE
                    For Each colHeader As ColumnHeader In lvTasks.Columns
                        sb.Append(colHeader.Text & ";")
                    Next
                    ' The header line of column titles is followed by an empty line before the
                    ' data rows.
                    sb.Append(vbCr & vbLf & vbCr & vbLf)
                    For Each listViewItem As ListViewItem In lvTasks.Items
                        'if the first element is empty we don't add the listviewitem
                        If Not (listViewItem.Text Is "") Then
                            For sizeCounter = 0 To subItemCount
                                Try
                                    If listViewItem.SubItems(sizeCounter).Text = "" Then
                                        sb.Append(";")
                                    Else
                                        sb.Append(listViewItem.SubItems(sizeCounter).Text & ";")
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                            sb.Append(vbCr & vbLf)
                        Else
                            sb.Append(vbCr & vbLf)
                            sb.Append(vbCr & vbLf)
                        End If
                    Next
                    ' A line of 60 dashes closes each export, which separates consecutive exports
                    ' appended to the same file.
                    sb.Append("-"c, 60)
                    sb.Append(vbCr & vbLf)
                    If cbAppend.Checked Then
                        ' The True argument appends to the existing file (creating it if needed).
                        ' The other branch overwrites the chosen file.
                        My.Computer.FileSystem.WriteAllText(My.Settings.csvFILE, sb.ToString, True)
                    Else
                        My.Computer.FileSystem.WriteAllText(.FileName, sb.ToString, False)
                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the exported file with whatever program the shell associates with it. Failures such as
    ''' a missing file are ignored.
    ''' </summary>
    Private Sub llCSVFile_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llCSVFile.LinkClicked
        Try
            System.Diagnostics.Process.Start(llCSVFile.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the checkbox state to settings straight away, so the append choice is kept between
    ''' runs, and shows the remembered file again.
    ''' </summary>
    Private Sub cbAppend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAppend.Click
        Try
            If cbAppend.Checked = True Then
                My.Settings.cbAppend = True
            Else
                My.Settings.cbAppend = False
            End If
            My.Settings.Save()
            Try
                llCSVFile.Text = My.Settings.csvFILE
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Launches the address through Process.Start. Any launch failure is ignored.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the process list for the local machine; "." names the local computer.
    ''' </summary>
    Private Sub llrefresh_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llrefresh.LinkClicked
        LocalWin32_Process(".")
    End Sub

    ''' <summary>
    ''' The six priority handlers differ only in the class they set. Each looks the process up again
    ''' by the stored id, so an exited process or a refused change only shows the error message.
    ''' </summary>
    Private Sub IdleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IdleToolStripMenuItem.Click
        Dim myProc As Process
        Try
            myProc = Process.GetProcessById(P2Kill)
            myProc.PriorityClass = ProcessPriorityClass.Idle
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            myProc = Nothing
        End Try
    End Sub

    Private Sub BelowNormalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BelowNormalToolStripMenuItem.Click
        Dim myProc As Process
        Try
            myProc = Process.GetProcessById(P2Kill)
            myProc.PriorityClass = ProcessPriorityClass.BelowNormal
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            myProc = Nothing
        End Try
    End Sub

    Private Sub NormalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NormalToolStripMenuItem.Click
        Dim myProc As Process
        Try
            myProc = Process.GetProcessById(P2Kill)
            myProc.PriorityClass = ProcessPriorityClass.Normal
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            myProc = Nothing
        End Try
    End Sub

    Private Sub AboveNormalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboveNormalToolStripMenuItem.Click
        Dim myProc As Process
        Try
            myProc = Process.GetProcessById(P2Kill)
            myProc.PriorityClass = ProcessPriorityClass.AboveNormal
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            myProc = Nothing
        End Try
    End Sub

    Private Sub HighToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HighToolStripMenuItem.Click
        Dim myProc As Process
        Try
            myProc = Process.GetProcessById(P2Kill)
            myProc.PriorityClass = ProcessPriorityClass.High
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            myProc = Nothing
        End Try
    End Sub

    Private Sub RealToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RealToolStripMenuItem.Click
        Dim myProc As Process
        Try
            myProc = Process.GetProcessById(P2Kill)
            myProc.PriorityClass = ProcessPriorityClass.RealTime
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            myProc = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows the chosen module in propertyGrid1 and remembers it in selMod for Timer2_Tick. An
    ''' empty list returns at once.
    ''' </summary>
    Private Sub lstModules_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstModules.SelectedIndexChanged
        If lstModules.Items.Count < 1 Then Exit Sub
        ' This relies on lstModules and modlist holding the same modules at the same indexes.
        Dim m As ProcessModule = modlist.Items(lstModules.SelectedIndex).Tag
        If Not (m Is Nothing) Then
            propertyGrid1.SelectedObject = m
            selMod = m
        End If
    End Sub

    ''' <summary>
    ''' Assigns the remembered module to the grid again on each tick, so the grid keeps showing
    ''' selMod even after lvTasks_Click has switched it to the process.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            propertyGrid1.SelectedObject = selMod
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reassigning the same object on each tick makes the grid read its properties again, so the
    ''' process values it shows stay current. While selProc is Nothing the grid is empty.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        PGProcesses.SelectedObject = selProc
    End Sub

    Private Sub AnalyzePhysicalMemory()

    End Sub
    Private Sub AnalyzePageFileStatus()

    End Sub

    Private Sub llAnalyzePageFileStatus_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        AnalyzePageFileSize()
    End Sub
    ''' <summary>
    ''' Three ranges: below physical memory, below 1.5 times it (e.g. 8 GB RAM with a 10 GB page
    ''' file, 10 &lt; 12), and from 1.5 times it on.
    ''' </summary>
    Private Sub AnalyzePageFileSize()
        ' Exactly one branch runs, because the last test is the complement of the one before it.
        ' With 8 GB of RAM the threshold is 12 GB: a 6 GB page file is red, and 12 GB or more is
        ' green. The sizes come from fields filled elsewhere in the form.
        Try
            If _TotalPageFileSize < _TotalPhysicalMemory Then
                llRAMStatus.ForeColor = Color.Red
                llRAMStatus.Text = "Page File Status: Microsoft strongly recomments that you page file should be 1.5 * the size of your physical memory - or higher. Please increase the size of your page file."
                PictureBoxPageFileStatus.Image = My.Resources.Exclamation
            ElseIf _TotalPageFileSize < CULng(1.5 * _TotalPhysicalMemory) Then
                llRAMStatus.ForeColor = Color.Salmon
                llRAMStatus.Text = "Page File Status: Microsoft strongly recomments that you page file should be 1.5 * the size of your physical memory - or higher. Please increase the size of your page file."
                PictureBoxPageFileStatus.Image = My.Resources.Warning
            ElseIf _TotalPageFileSize >= CULng(1.5 * _TotalPhysicalMemory) Then
                llRAMStatus.ForeColor = Color.Green
                llRAMStatus.Text = "Page File Status: Microsoft strongly recomments that you page file should be 1.5 * the size of your physical memory - or higher. Page File has recommend Size"
                PictureBoxPageFileStatus.Image = My.Resources.Ok
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub AnalyzePhysicalMemoryStatus()

    End Sub
    Private Sub AnalyzeUsedPhysicalMemory()

    End Sub

    ''' <summary>
    ''' Uses binary units and picks the largest unit that fits. Only gigabytes keep two decimals;
    ''' smaller units are rounded to whole numbers. For example, 3072 bytes gives 3072 / 1024 = 3,
    ''' shown as "3 KB", and 5368709120 bytes gives "5.00 GB". Any exception yields an empty string.
    ''' </summary>
    Private Shared Function FormatBytes(ByVal bytes As ULong) As String
        Try
            Dim Bytes2 As Double
            Select Case (bytes)
                Case Is >= 1073741824 '1.0 * 1024 * 1024 * 1024
                    Bytes2 = bytes / 1073741824
                    Return FormatNumber(Bytes2, 2) & " GB"

                Case 1048576 To 1073741823 '1.0 * 1024 * 1024
                    Bytes2 = bytes / 1048576
                    Return FormatNumber(Bytes2, 0) & " MB"

                Case 1024 To 1048575 '1.0 * 1024
                    Bytes2 = bytes / 1024
                    Return FormatNumber(Bytes2, 0) & " KB"

                Case 0 To 1023
                    Bytes2 = bytes
                    Return FormatNumber(Bytes2, 0) & " bytes"

                Case Else
                    Return ""
            End Select
        Catch
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Uses decimal steps of 1000, with two decimals above plain hertz. For example, 2400000000
    ''' gives 2.4 and is shown as "2.40 GHz". Negative values fall to Case Else and give an empty
    ''' string.
    ''' </summary>
    Private Shared Function FormatHertz(ByVal hertz As Double) As String
        Try
            Dim Hertz2 As Double
            Select Case (hertz)
                Case Is >= 1000000000 '1.0 * 1000 * 1000 * 1000
                    Hertz2 = (hertz / 1000000000)
                    Return FormatNumber(Hertz2, 2) & " GHz"

                Case 1000000 To 999999999
                    Hertz2 = (hertz / 1000000)
                    Return FormatNumber(Hertz2, 2) & " MHz"

                Case 1000 To 999999
                    Hertz2 = (hertz / 1000)
                    Return FormatNumber(Hertz2, 2) & " KHz"

                Case 0 To 999
                    Hertz2 = hertz
                    Return FormatNumber(Hertz2, 0) & " Hz"

                Case Else
                    Return ""
            End Select
        Catch
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Divides by 1024 until the value drops below 1024, counting the steps to choose the suffix.
    ''' For example, 1572864 becomes 1536 and then 1.5, shown as "1.50 MB". Negative input skips the
    ''' loop and is shown in B. Even Long.MaxValue ends near 8 EB, so the index stays within the
    ''' seven suffixes.
    ''' </summary>
    Public Function MakeNiceSize(ByVal size As Long) As String
        Dim dblSize As Double
        Dim arrSuffixes() As String = {"B", "KB", "MB", "GB", "TB", _
                                       "PB", "EB"}
        Dim intSuffix As Integer = 0
        Dim aReturnString As String

        dblSize = size

        Do Until dblSize < 1024
            dblSize /= 1024
            intSuffix += 1
        Loop

        aReturnString = dblSize.ToString("0.00")
        Return aReturnString & " " & arrSuffixes(intSuffix)

    End Function

End Class
