' Manages the Run startup entries of the local machine and the current user, and lists the
' installed Windows services. Each startup list is serialized to an XML file, read back into a
' DataSet and bound to its grid. Adding or removing an entry writes the registry and then
' relaunches the program. The checkbox column turns an entry off or on by adding or stripping a
' "rem " prefix on its registry value. Services are enumerated through ServiceController into two
' list views and a collection keyed by display name, which the start, stop, pause and resume
' buttons use through the shared msvc field. Start modes are filled in afterwards, one service at
' a time, by a BackgroundWorker that queries WMI and hands each result back through the shared
' LVIText field.
Imports System.Management
Imports Microsoft.Win32
Imports System.IO
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ServiceProcess

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region "Declarations"

#End Region
    'show the tab-data in a Datagridview component
    Private Sub loadGrid()
        ' Each grid is rebuilt by sending its list through XML: XmlSerializer writes the list to a
        ' file in the current working directory, and DataSet.ReadXml infers a table whose columns
        ' come from the serialized properties. FileMode.Create overwrites any earlier file, so
        ' each call shows only the current list contents.
        Dim serializerLM As New XmlSerializer(GetType(List(Of LMStartupPrograms)))
        Dim f_XML As New FileStream("SPLM.xml", FileMode.Create)
        serializerLM.Serialize(f_XML, StartUpPLM)

        ' The writer must be closed before ReadXml opens the same file, so that the data is
        ' flushed and the file handle is released.
        f_XML.Close()

        Dim ds As DataSet = New DataSet()
        ds.ReadXml("SPLM.xml", XmlReadMode.InferTypedSchema)

        dgvLM.DataSource = Nothing
        dgvLM.Update()

        dgvLM.AutoGenerateColumns = True
        ' An empty list reads as a DataSet without tables, and the grid then stays empty.
        If ds.Tables.Count > 0 Then
            dgvLM.DataSource = ds.Tables(0)
            ' Index 2 is the third inferred column, and it is sized to its cell contents once the
            ' data is bound.
            dgvLM.AutoResizeColumn(2)
        End If
        dgvLM.Update()


        ' The current-user list goes through the same steps, but into its own file, so the two
        ' tables stay separate.
        Dim serializerCU As New XmlSerializer(GetType(List(Of CUStartupPrograms)))

        Dim f_XML2 As New FileStream("SPCU.xml", FileMode.Create)
        serializerCU.Serialize(f_XML2, StartUpCU)

        f_XML2.Close()

        Dim ds2 As DataSet = New DataSet()
        ds2.ReadXml("SPCU.xml", XmlReadMode.InferTypedSchema)

        dgvCU.DataSource = Nothing
        dgvCU.Update()

        dgvCU.AutoGenerateColumns = True

        If ds2.Tables.Count > 0 Then
            dgvCU.DataSource = ds2.Tables(0)
            dgvCU.AutoResizeColumn(2)
        End If
        dgvCU.Update()



    End Sub

    'add a new regkey on local machine
    Private Sub AddCurrentKeyLM(ByVal name As String, ByVal path As String)
        Try
            ' This local shadows the form field regKeyLM, which is left unchanged. Any
            ' failure, including missing write access to HKLM, goes on to the caller, which
            ' shows it and does not restart.
            Dim regKeyLM As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' SetValue overwrites a value of the same name, so reusing a display name replaces
            ' that entry's path.
            regKeyLM.SetValue(name, path)
            regKeyLM.Close()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    'remove regkey on local machine
    Private Sub RemoveCurrentKeyLM(ByVal name As String)
        Try
            Dim regKeyLM As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' Passing False keeps DeleteValue quiet when the name is absent. Errors here are shown
            ' rather than rethrown, so the remove handlers still go on to relaunch.
            regKeyLM.DeleteValue(name, False)
            regKeyLM.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'handle the add-button localmachine
    Private Sub AddToLocalMachine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToLocalMachine.Click
        Try
            Dim DName As String
            Dim ofd As New OpenFileDialog
            ofd.Title = "Please select a program or script"
            ofd.Filter = "Executive Files|*.exe|Script Files|*.vbs|Batch Files|*.bat|All Files|*.*"
            ' A cancelled dialog leaves FileName empty, which the next line turns into an early
            ' exit before the registry is touched.
            ofd.ShowDialog()
            If ofd.FileName = "" Then Exit Sub
            ' FullName gives the absolute path that is stored as the Run value.
            Dim shcmdfile As New FileInfo(ofd.FileName)
            DName = InputBox("Please enter a Name", "Displayname")
            ' The input box text becomes the registry value name, which the grid shows in its
            ' first column and by which entries are later toggled and removed.
            AddCurrentKeyLM(DName, shcmdfile.FullName)

            Dim pr As New Process
            ' Instead of refreshing the grids in place, the program starts a new instance of
            ' itself, and End then stops this one at once, so the changed registry is read from
            ' scratch.
            pr.StartInfo.FileName = My.Application.Info.AssemblyName
            pr.Start()

            End
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'handle delete-button localmachine
    Private Sub btnRemoveLM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveLM.Click
        Try
            Dim antwort As DialogResult
            ' RLM holds the name last entered in the grid's first column, or the entry last
            ' unticked. The default button is No, so pressing Enter keeps the entry.
            antwort = MessageBox.Show("The " & RLM & " startup-entry for all users will be removed permanently." & vbCrLf & _
                "Are you sure?", _
               "Please note", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If antwort = Windows.Forms.DialogResult.Yes Then
                RemoveCurrentKeyLM(RLM)

                ' As after adding, the new instance rebuilds the grids and End stops this one.
                Dim pr As New Process
                pr.StartInfo.FileName = My.Application.Info.AssemblyName
                pr.Start()

                End

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'disable localmachine
    Private Sub btnDisableLM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableLM.Click

        ' Both lists are read again before loadGrid, which serializes StartUpPLM and StartUpCU as
        ' they stand at that moment. The two buttons are then enabled from fresh registry checks,
        ' so each one reflects the state after the change.
        disableLocalMachine(True)

        readStartUpLocalMachine()
        readStartUpCurrentUser()

        loadGrid()

        btnDisableLM.Enabled = checkRegistryLocalMachine(False)
        btnRestoreLM.Enabled = checkRegistryLocalMachine(True)
    End Sub

    'restore localmachine
    Private Sub btnRestoreLM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreLM.Click
        ' Does the reverse of the disable handler by passing False, with the same order of
        ' re-read, rebind and button update.
        disableLocalMachine(False)

        readStartUpLocalMachine()
        readStartUpCurrentUser()

        loadGrid()

        btnRestoreLM.Enabled = checkRegistryLocalMachine(True)
        btnDisableLM.Enabled = checkRegistryLocalMachine(False)
    End Sub

    'if there is a click inside of a cell in the DataGridView
    Private Sub dgvLM_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLM.CellEnter
        ' Entering any cell of the name column records that row's name in RLM, the entry the
        ' remove button will delete.
        If e.ColumnIndex = 0 Then
            RLM = dgvLM.Rows(e.RowIndex).Cells(0).Value.ToString
        End If
    End Sub

    'test if a click inside a checkbox-cell do
    Private Sub dgvlm_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLM.CellContentClick

        ' Any error in this handler is caught and dropped without a message.
        Try
            ' Column 1 is the enable checkbox. EditedFormattedValue gives the state the click is
            ' producing before it is committed, so True means the user has just ticked it.
            If e.ColumnIndex = 1 Then
                Dim DName As String
                Dim value As String

                DName = dgvLM.Rows(e.RowIndex).Cells(0).Value.ToString

                If dgvLM.Rows(e.RowIndex).Cells(1).EditedFormattedValue = True Then

                    ' regShell and regKeyLM here are form fields, unlike the locals in the add and
                    ' remove helpers. An entry is turned off by prefixing its Run value with "rem
                    ' ", which keeps the path for a later restore.
                    regShell = Me.regKeyLM.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

                    value = regShell.GetValue(DName)

                    ' Ticking strips the first three characters and trims, e.g. "rem
                    ' C:\Tools\a.exe" becomes "C:\Tools\a.exe". A value with no prefix, or a
                    ' missing value, is left unchanged.
                    If Strings.Left(value, 3) = "rem" Then
                        regShell.SetValue(DName, Strings.Right(value, value.Length - 3).Trim)
                    End If
                    regShell.Close()

                    btnRestoreLM.Enabled = checkRegistryLocalMachine(True)


                Else

                    regShell = Me.regKeyLM.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

                    value = regShell.GetValue(DName)

                    ' Unticking adds "rem " only to a value that is not empty and not already
                    ' prefixed, so repeated unticking never stacks prefixes. A missing value
                    ' compares equal to "" here and is skipped.
                    If value <> "" And Strings.Left(value, 3) <> "rem" Then

                        regShell.SetValue(DName, "rem " & value)
                    End If
                    ' The unticked name also becomes the remove target, as if its name cell had
                    ' been entered.
                    RLM = DName
                    regShell.Close()

                    btnRestoreLM.Enabled = checkRegistryLocalMachine(True)


                End If

                ' Keeps the clicked checkbox cell as the grid's current cell after the registry
                ' write.
                dgvLM.CurrentCell = dgvLM.Rows(e.RowIndex).Cells(1)

            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "Current_User"


    'handle delete-button currentuser
    Private Sub btnRemoveCU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCU.Click
        Try

            Dim antwort As DialogResult
            ' Works like the all-users confirmation, but names the signed-in user from
            ' My.User.Name, and RCU is the target.
            antwort = MessageBox.Show("The " & RCU & " startup-entry for " & My.User.Name & " will be removed permanently." & vbCrLf & _
            "Are you sure?", _
           "Please note", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If antwort = Windows.Forms.DialogResult.Yes Then
                RemoveCurrentKeyCU(RCU)

                Dim pr As New Process
                pr.StartInfo.FileName = My.Application.Info.AssemblyName
                pr.Start()

                End

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'add a regkey on currentuser
    Private Sub AddCurrentKeyCU(ByVal name As String, ByVal path As String)
        Try
            ' As for all users, this local is separate from the form field, and failures go
            ' on to the caller.
            Dim regKeyUser As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' As for all users, SetValue replaces an existing value of the same name.
            regKeyUser.SetValue(name, path)
            regKeyUser.Close()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    'remove regkey on currentuser
    Private Sub RemoveCurrentKeyCU(ByVal name As String)
        Try
            Dim regKeyUser As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' False keeps DeleteValue quiet for an absent name. Errors are shown here, so the
            ' caller still relaunches.
            regKeyUser.DeleteValue(name, False)
            regKeyUser.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'handle the add-button currentUSer
    Private Sub AddToCurrentUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToCurrentUser.Click
        Try
            Dim DName As String
            Dim ofd As New OpenFileDialog
            ofd.Title = "Please select a program or script"
            ofd.Filter = "Executive Files|*.exe|Script Files|*.vbs|Batch Files|*.bat|All Files|*.*"
            ofd.ShowDialog()
            If ofd.FileName = "" Then Exit Sub
            Dim shcmdfile As New FileInfo(ofd.FileName)
            DName = InputBox("Please enter a Name", "Displayname")
            ' The chosen display name becomes the value name under the current user's Run key, and
            ' the program then relaunches as in the all-users handler.
            AddCurrentKeyCU(DName, shcmdfile.FullName)

            Dim pr As New Process
            pr.StartInfo.FileName = My.Application.Info.AssemblyName
            pr.Start()

            End
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'disable currentUser
    Private Sub btnDisableCU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableCU.Click

        ' Follows the same order as the all-users handlers: change, re-read both lists, rebind,
        ' then set the buttons from fresh checks.
        disableCurrentUser(True)

        readStartUpLocalMachine()
        readStartUpCurrentUser()

        loadGrid()

        btnDisableCU.Enabled = checkRegistryCurrentUser(False)
        btnRestoreCU.Enabled = checkRegistryCurrentUser(True)

    End Sub

    'restore currentuser
    Private Sub btnRestoreCU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreCU.Click
        disableCurrentUser(False)

        readStartUpLocalMachine()
        readStartUpCurrentUser()

        loadGrid()

        btnRestoreCU.Enabled = checkRegistryCurrentUser(True)
        btnDisableCU.Enabled = checkRegistryCurrentUser(False)
    End Sub

    'if there is a click inside of a cell in the DataGridView
    Private Sub dgvCU_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCU.CellEnter
        If e.ColumnIndex = 0 Then
            ' Records the name of the entered row for the current-user remove button.
            RCU = dgvCU.Rows(e.RowIndex).Cells(0).Value.ToString
        End If
    End Sub

    'test if a click inside a checkbox-cell do
    Private Sub dgvcu_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCU.CellContentClick

        Try
            If e.ColumnIndex = 1 Then
                Dim DName As String
                Dim value As String

                DName = dgvCU.Rows(e.RowIndex).Cells(0).Value.ToString

                ' Uses the same rem-prefix toggle as the all-users grid, but against regKeyCU.
                ' Unlike that grid, unticking here does not change RCU.
                If dgvCU.Rows(e.RowIndex).Cells(1).EditedFormattedValue = True Then

                    regShell = Me.regKeyCU.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

                    value = regShell.GetValue(DName)

                    If Strings.Left(value, 3) = "rem" Then
                        regShell.SetValue(DName, Strings.Right(value, value.Length - 3).Trim)
                    End If
                    regShell.Close()

                    btnRestoreCU.Enabled = checkRegistryCurrentUser(True)

                Else

                    regShell = Me.regKeyCU.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

                    value = regShell.GetValue(DName)

                    If value <> "" And Strings.Left(value, 3) <> "rem" Then

                        regShell.SetValue(DName, "rem " & value)
                    End If
                    regShell.Close()

                    btnRestoreCU.Enabled = checkRegistryCurrentUser(True)

                End If

                dgvCU.CurrentCell = dgvCU.Rows(e.RowIndex).Cells(1)

            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region


    Private Sub AlignColumnslvw2()
        Dim lvc As ColumnHeader

        For Each lvc In lvServices.Columns
            ' A width of -2 makes the ListView size each column to its header text.
            lvc.Width = -2
        Next
    End Sub

    ' *************************************************************************
    '   Name       : EnumServices
    '
    '   Description.. Collects the list of installed services expanded in
    '                 the Columnlistitems listview
    '                 by using ServiceController
    ' *************************************************************************
    Private Sub EnumServices()

        Try
            ' The status update sits in its own Try, so a failure there cannot stop the
            ' enumeration.
            tsStatus.Text = "... Application is busy, please wait ..."
        Catch ex As Exception

        End Try

        Try


            'indicate we are in the process of updating the UI
            fUpdatingUI = True
            'clear listview
            lvServices.Items.Clear()
            ' Both views are rebuilt from nothing, and the Finally below clears fUpdatingUI even
            ' if enumeration stops part way.
            ListViewStarttype.Items.Clear()

            'Collection service routine
            If Not mcolSvcs Is Nothing Then mcolSvcs = New Collection

            For Each scServices As System.ServiceProcess.ServiceController In ServiceController.GetServices()

                ' lvServices gets the display name, status, service type and a comma-separated
                ' list of dependent services. Its Text is the key later used to look up the
                ' controller in mcolSvcs.
                With lvServices.Items.Add(scServices.DisplayName)
                    .SubItems.Add(scServices.Status.ToString)
                    .SubItems.Add(scServices.ServiceType.ToString)
                    .SubItems.Add(String.Join(", ", scServices.DependentServices.Select(Function(d) d.DisplayName)))
                End With


                mcolSvcs.Add(scServices, scServices.DisplayName)

                ' ListViewStarttype rows carry the internal service name as Text, which the WMI
                ' query matches. The display name and status follow in subitems 1 and 2, and
                ' subitem 3 is left for the start mode.
                Dim lviScv As New ListViewItem
                lviScv.Text = scServices.ServiceName
                lviScv.SubItems.Add(scServices.DisplayName)
                lviScv.SubItems.Add(scServices.Status.ToString)
                ListViewStarttype.Items.Add(lviScv)

            Next scServices
        Catch ex As Exception

        Finally
            fUpdatingUI = False
        End Try

        ' Repaints the form before the columns are resized.
        Me.Refresh()

        Try
            AlignColumnslvw2()
        Catch ex As Exception

        End Try

        tsStatus.Text = "Operation completed"

    End Sub


    '' collect the startmodes from Wmi_win32_Service
    Private Sub EnumServicesSM()
        Try
            tsStatus.Text = "... Application is busy, please wait ..."
        Catch ex As Exception

        End Try

        Try
            ' ReportProgress in DoWork throws unless WorkerReportsProgress is True, so this must
            ' be set before the first RunWorkerAsync.
            bgwStatus.WorkerReportsProgress = True
            bgwStatus.WorkerSupportsCancellation = True


            Dim lvItem As ListViewItem
            For Each lvItem In ListViewStarttype.Items


                Dim lvi As Integer
                Try
                    Try

                        ' A row that already has a fourth subitem from an earlier run loses it
                        ' here, so each run adds exactly one start-mode column: a count of 4 gives
                        ' index 3, which is removed.
                        lvi = lvItem.SubItems.Count - 1
                        If lvi >= 3 Then
                            lvItem.SubItems.Remove(lvItem.SubItems(lvi))
                        End If


                        lvi = lvItem.SubItems.Count - 1

                    Catch ex As Exception
                    End Try

                    ' The worker takes one service name per run. RunWorkerAsync throws on a busy
                    ' worker, so the code waits until it finishes. DoEvents keeps the message loop
                    ' running so that ProgressChanged can execute on the UI thread and set
                    ' LVIText.
                    bgwStatus.RunWorkerAsync(lvItem.Text)

                    'Loop while worker is busy
                    While bgwStatus.IsBusy
                        Application.DoEvents()
                    End While

                    ' LVIText now holds this service's start mode, or Nothing if WMI found no
                    ' match.
                    lvItem.SubItems.Add(LVIText)

                    With lvItem
                        ' Subitem colours are ignored unless UseItemStyleForSubItems is False.
                        ' Auto is shown in blue, Disabled in red and Manual in green; any other
                        ' mode keeps the default colour.
                        .UseItemStyleForSubItems = False
                        Select Case lvItem.SubItems(3).Text.ToLower
                            Case "auto"
                                .SubItems(3).ForeColor = Color.Blue
                            Case "disabled"
                                .SubItems(3).ForeColor = Color.Red
                            Case "manual"
                                .SubItems(3).ForeColor = Color.Green
                        End Select
                    End With

                Catch ex As Exception

                End Try
                ' Scrolls to each row as it is filled, so progress stays visible.
                lvItem.EnsureVisible()
            Next

        Catch ex As Exception

        End Try

        Try
            AlignColumnslvw2()
        Catch ex As Exception

        End Try

        tsStatus.Text = "Operation completed"

    End Sub
    Private Sub bgwStatus_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwStatus.DoWork

        ' Backslashes are doubled and single quotes escaped so the name forms a valid WQL string
        ' literal, e.g. a\b'c becomes 'a\\b\'c'.
        Dim svcName As String = Replace(Replace(CStr(e.Argument), "\", "\\"), "'", "\'")
        Dim Query As New System.Management.ObjectQuery(("select * from Win32_Service WHERE Name = " & ("'" + svcName + "'")))

        Dim Search As New ManagementObjectSearcher(Query)


        Dim InfoObject As ManagementObject
        Dim sm As String = Nothing
        ' The loop keeps the last StartMode it sees. If no service matches, sm stays Nothing, and
        ' that is what gets reported.
        For Each InfoObject In Search.Get
            sm = InfoObject("StartMode").ToString
        Next
        ' The result is passed out through ReportProgress, and the UI thread stores it in LVIText.
        bgwStatus.ReportProgress(0, sm)

    End Sub

    Private Sub bgwStatus_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwStatus.ProgressChanged

        ' Runs on the UI thread. EnumServicesSM reads LVIText once the worker is no longer busy.
        LVIText = e.UserState

    End Sub
    '' End collect the 4th column of starttype listview

    'Call the service manager
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            ' Works only on the rows already in ListViewStarttype, so EnumServices must fill them
            ' first; with no rows, nothing happens.
            EnumServicesSM()
        Catch ex As Exception
        End Try
    End Sub

    '   Name       : cmdPause_Click, cmdResume_Click,cmdStart_Click, cmdStop_Click
    '
    '   Description.. Handlers for individual buttons, pause, resume, stop, start
    '
    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        Try
            ' msvc is the controller of the single selected service, set by
            ' UpdateUIForSelectedService. ServiceController requests such as Pause return without
            ' waiting for the new state, so the refreshed list may show a pending status.
            msvc.Pause()
            fUpdatingUI = True
            UpdateServiceStatus()
            fUpdatingUI = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmdResume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResume.Click
        Try
            ' Continue resumes a paused service; the status refresh then follows as for Pause.
            msvc.Continue()
            fUpdatingUI = True
            UpdateServiceStatus()
            fUpdatingUI = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        Try
            ' Start is enabled only for a stopped service; the list may show StartPending right
            ' after the call.
            msvc.Start()
            fUpdatingUI = True
            UpdateServiceStatus()
            fUpdatingUI = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        Try
            ' The Stop button is enabled only when CanStop is true and the service is not already
            ' stopped.
            msvc.Stop()
            fUpdatingUI = True
            UpdateServiceStatus()
            fUpdatingUI = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' *************************************************************************
    '   Name       : UpdateServiceStatus
    '
    '   Description.. Updates all elements of UI after service control request
    '
    ' *************************************************************************
    Private Sub UpdateServiceStatus()

        Dim li As ListViewItem

        Try

            fUpdatingUI = True

            For Each li In lvServices.Items
                ' Looks up each controller by display name, the key used in EnumServices. Refresh
                ' is needed because ServiceController caches Status until it is refreshed.
                msvc = mcolSvcs(li.Text)
                msvc.Refresh()
                li.SubItems.Item(1).Text = msvc.Status.ToString
            Next

            ' The loop leaves msvc on the last row's controller. This call sets msvc back to the
            ' selected service and re-enables the buttons; when not exactly one row is selected,
            ' it exits and msvc stays on that last controller.
            UpdateUIForSelectedService()


        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fUpdatingUI = False
        End Try

    End Sub
    Private Sub UpdateUIForSelectedService()

        Dim ssServiceName As String

        Try

            ' The buttons are recalculated only for a single selection; otherwise they keep their
            ' previous state.
            If Me.lvServices.SelectedItems.Count <> 1 Then
                Exit Sub
            End If

            ssServiceName = Me.lvServices.SelectedItems(0).SubItems(0).Text

            'Create the initial object
            msvc = mcolSvcs(ssServiceName)

            'reset actions
            With msvc
                ' Example: a Running service that can stop and pause gets Stop and Pause enabled,
                ' with Start and Resume disabled. A Paused service gets Resume and, if it can
                ' stop, Stop. Status here is the value cached at the last Refresh or enumeration.
                cmdStart.Enabled = (.Status = ServiceProcess.ServiceControllerStatus.Stopped)
                cmdStop.Enabled = .CanStop AndAlso (.Status <> ServiceProcess.ServiceControllerStatus.Stopped)
                cmdPause.Enabled = .CanPauseAndContinue AndAlso _
                                    (.Status <> ServiceProcess.ServiceControllerStatus.Paused)
                cmdResume.Enabled = (.Status = ServiceProcess.ServiceControllerStatus.Paused)
            End With

        Catch ex As Exception
        End Try
    End Sub


    Private Sub lvServices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvServices.SelectedIndexChanged


        fUpdatingUI = True
        UpdateUIForSelectedService()
        fUpdatingUI = False

    End Sub

    Private Sub ServiceColumnClicks(ByVal o As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvServices.ColumnClick

        ' Assigning a new comparer for the clicked column index makes the ListView sort its items
        ' at once.
        lvServices.ListViewItemSorter = New ListviewItemComparer(e.Column)

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        Try
            EnumServices()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ListViewStarttype_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListViewStarttype.MouseClick

        Try
            ' SelectedItems(0) throws when nothing is selected, e.g. a click on empty space; the
            ' Catch ignores it and selservice keeps its previous value. Otherwise selservice gets
            ' the internal service name and the label gets the display name.
            selservice = ListViewStarttype.SelectedItems(0).Text
            lbServiceName.Text = ListViewStarttype.SelectedItems(0).SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub

End Class
