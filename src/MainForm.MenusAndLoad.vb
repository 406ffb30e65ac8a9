' Menu commands and start-up logic for the main window. On load, the form fills the startup and
' service data, the boot time, the process list and the sorted performance counter categories. It
' also starts the UI timer, builds the functions menu from the tab captions and makes the window
' topmost. Each later tab switch stops RAM monitoring, except on the utilization tab, and loads
' the data for the chosen tab. The functions menu finds tabs by matching its item text to the
' trimmed tab captions, so it depends on the captions the load handler added.
Imports System.ServiceProcess.ServiceController
Imports System.Management
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Win32
Imports System.Threading
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Fields"

#End Region
#Region "Field of Form STARTMANAGER when called via tabcontrol"

#End Region

#Region "Controls"
#End Region

#Region "FormEvents"

    Private Sub cboCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedIndexChanged
        ' An index of -1 means nothing is selected, so there is no SelectedItem to build a
        ' category from.
        If cboCategories.SelectedIndex = -1 Then Return

        Try
            Dim cat As New System.Diagnostics.PerformanceCounterCategory(cboCategories.SelectedItem.ToString)
            Dim l As New ArrayList()

            Dim instanceNames() As String = cat.GetInstanceNames

            ' Single-instance categories report no instance names, so their counters are read
            ' without an instance. For multi-instance categories, each instance's counters are
            ' appended; for example, 2 instances with 3 counters each give 6 entries with repeated
            ' counter names.
            If instanceNames.Length = 0 Then
                l.AddRange(cat.GetCounters())
            Else

                For i As Integer = 0 To instanceNames.Length - 1

                    l.AddRange(cat.GetCounters(instanceNames(i)))
                Next
            End If


            ' The list is cleared first so counters from the previously chosen category do not
            ' remain, and the leftover edit text is reset as well.
            cboCounters.Items.Clear()
            cboCounters.Text = ""

            For Each PC As PerformanceCounter In l
                ' The combo holds CounterDisplayItem objects rather than raw counters, so code
                ' reading SelectedItem receives that type.
                cboCounters.Items.Add(New CounterDisplayItem(PC))

            Next


        Catch ex As Exception
            ' Any failure while listing the instances or counters, for example for an unreadable
            ' category, ends here; the counter combo then keeps whatever state it had reached.
            MsgBox("Unable to list the Counters in this Category.Please select another Category.")
        End Try
    End Sub

    'select tabpage using toolstripdropdownitemclick

    Private Sub FunktionenToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles FunktionenToolStripMenuItem.DropDownItemClicked

        ' Captions are trimmed because the load handler added trimmed captions as menu items. If
        ' two tabs share the same trimmed caption, the last one matched ends up selected.
        For Each tp As TabPage In TabControl1.TabPages

            If Trim(tp.Text) = e.ClickedItem.Text Then

                TabControl1.SelectTab(tp.Name)

            End If
        Next

    End Sub

    'toggle allways on top
    Private Sub AlwaysOnTopToolStripMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.CheckedChanged
        Try
            ' The window's TopMost state simply follows the menu item's checked state.
            If AlwaysOnTopToolStripMenuItem.Checked Then
                Me.TopMost = True
            Else
                Me.TopMost = False

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRegister.Click

        Try
            Dim registerForm As New Firewallfrm
            registerForm.Show()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub EndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndToolStripMenuItem.Click
        Try

            ' The End statement stops the process immediately, so form closing events are not
            ' raised after the collection.
            System.GC.Collect()
            End
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SetPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPasswordToolStripMenuItem.Click
        Dim password1 As String = InputBox("Los, PWD", "")
        ' The entered text is passed directly to passwordHash.newPassword, with no confirmation
        ' prompt.
        passwordHash.newPassword(password1)

    End Sub

    Private Sub CheckPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckPasswordToolStripMenuItem.Click
        Dim password1 As String = InputBox("PWD", "")
        ' Whatever checkPassword returns is shown as-is in a message box.
        MsgBox(passwordHash.checkPassword(password1))
    End Sub

    Private Sub StoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreToolStripMenuItem.Click
        ' Displays the per-machine common application data path that the application uses.
        MsgBox(System.Windows.Forms.Application.CommonAppDataPath)

    End Sub

    Private Sub llParentFolder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llParentFolder.LinkClicked
        Try
            ' The link text is treated as a file path; FileInfo.DirectoryName gives its folder, so
            ' C:\Tools\app.exe opens C:\Tools in Explorer.
            Dim fileInfo As New IO.FileInfo(llParentFolder.Text)
            Dim DirectoryName As String = fileInfo.DirectoryName
            Dim p As New Process()
            p.StartInfo.FileName = "explorer.exe"
            p.StartInfo.Arguments = DirectoryName
            p.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        Try
            ' The update form is shown non-modally, so the main window stays usable while it is
            ' open.
            Dim updateForm As New UpDater

            updateForm.Show()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub VersionsInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionsInfoToolStripMenuItem.Click
        Try
            MessageBox.Show("Current Version: " + My.Application.Info.Version.ToString)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LizenzvertragToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LizenzvertragToolStripMenuItem.Click
        Try
            ' Process.Start on a document path opens it with the associated viewer; if the file is
            ' missing, the exception is swallowed.
            Process.Start(My.Application.Info.DirectoryPath & "\Helpfiles\EULA-SMGpro.pdf")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click

        Try
            Process.Start(My.Application.Info.DirectoryPath & "\Helpfiles\SMGpro.pdf")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The Superfetch option stays enabled only when IsOSWinVista returns True.
            If IsOSWinVista() = False Then

                Me.cbSuperfetch.Enabled = False
            End If
        Catch ex As Exception

        End Try


        '############################################
        ReadItStartUpManager()       'STARTMANAGER
        ' The registry startup entries are read before loadGrid runs. The disable button is
        ' enabled by the result of checkRegistryLocalMachine(False) and the restore button by the
        ' result of checkRegistryLocalMachine(True).
        readStartUpLocalMachine() 'SERVICES
        readStartUpCurrentUser()  'SERVICES
        loadGrid()                'SERVICES
        Me.btnDisableLM.Enabled = Me.checkRegistryLocalMachine(False)
        Me.btnRestoreLM.Enabled = Me.checkRegistryLocalMachine(True)
        '############################################
        ' get uptime
        Try
            Me.lblBootTime.Text = WindowsStartTime.ToString()

        Catch ex As Exception

        End Try

        Try
            'show processlist
            LocalWin32_Process(".") 'get processlist locally
        Catch ex As Exception

        End Try

        Try
            ' The task list starts out sorted by its first column, index 0.
            lvTasks.ListViewItemSorter = New ListviewItemComparer(Me.lvTasks.Columns(0).Index)
        Catch ex As Exception

        End Try

        ' Starting performance counters
        '###########################################################
        Try

            Dim perfCategories() As System.Diagnostics.PerformanceCounterCategory = _
                    System.Diagnostics.PerformanceCounterCategory.GetCategories()

            ' The array is sized to the number of categories, so each name fills exactly one slot
            ' before the alphabetical sort.
            Dim categories(perfCategories.Length - 1) As String

            Dim i As Integer = 0

            For Each perfCat As System.Diagnostics.PerformanceCounterCategory In perfCategories
                categories(i) = perfCat.CategoryName
                i += 1
            Next

            Array.Sort(categories)

            For Each category As String In categories
                Me.cboCategories.Items.Add(category)
            Next

            ' The timer ticks every 500 ms, twice a second. It is started only if category
            ' enumeration succeeded, because both steps share this Try.
            Me.tmrUpdateUI.Interval = 500
            Me.tmrUpdateUI.Enabled = True


        Catch ex As Exception
        End Try
        Try


            For Each tp As TabPage In Me.TabControl1.TabPages
                ' Tabs whose caption is the blank padding string get no menu entry. All other
                ' captions are added trimmed so the DropDownItemClicked handler can match them.
                If tp.Text <> "          " Then
                    Me.FunktionenToolStripMenuItem.DropDownItems.Add(Trim(tp.Text))
                End If

            Next

        Catch ex As Exception

        End Try

        Try
            ' The window always starts topmost; later changes come through the AlwaysOnTop menu
            ' item.
            Me.TopMost = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' TabPage4 and TabPage3 are handled identically: RAM monitoring stops, both service lists
        ' are cleared and EnumServices refills them. Exit Sub keeps the checks below from running.
        If Me.TabControl1.SelectedTab.Name = "TabPage4" Then

            Try
                EndRAM_Monitoring()
            Catch ex As Exception

            End Try
            Try
                Me.ListViewStarttype.Items.Clear()
                Me.lvServices.Items.Clear()

                EnumServices()

            Catch ex As Exception

            End Try
            Exit Sub

        End If

        If Me.TabControl1.SelectedTab.Name = "TabPage3" Then

            Try
                EndRAM_Monitoring()
            Catch ex As Exception

            End Try
            Try
                Me.ListViewStarttype.Items.Clear()
                Me.lvServices.Items.Clear()

                EnumServices()

            Catch ex As Exception

            End Try
            Exit Sub

        End If

        ' Tab names are compared in lower case. The prefetch folder is built from SystemRoot, so
        ' C:\Windows gives C:\Windows\Prefetch\, which is also shown as the column header.
        If Me.TabControl1.SelectedTab.Name.ToLower = "tbprefetch" Then

            Try

                EndRAM_Monitoring()
            Catch ex As Exception

            End Try
            Try

                Dim _strLogDir As String = String.Empty
                Dim strWindowsDir As String = String.Empty

                strWindowsDir = System.Environment.GetEnvironmentVariable("SystemRoot")
                _strLogDir = strWindowsDir & "\Prefetch\"

                Me.lvPrefetch.Columns(0).Text = _strLogDir
                Me.lvPrefetch.Columns(0).Width = 250
                ListFiles(_strLogDir)
            Catch ex As Exception

            End Try

            Exit Sub
        End If

        If Me.TabControl1.SelectedTab.Name.ToLower = "smart" Then
            Try
                EndRAM_Monitoring()
            Catch ex As Exception

            End Try
            Try
                ' PerformClick reuses the rescan button's own click handler instead of duplicating
                ' its scan logic.
                Me.btnRescan.PerformClick()

            Catch ex As Exception

            End Try

            Exit Sub
        End If

        ' This is the only tab that does not stop RAM monitoring. The _ReceivedCPUName flag is set
        ' only after Loading_RAM_and_CPU returns without throwing; on failure, the labels show an
        ' error instead.
        If Me.TabControl1.SelectedTab.Name.ToLower = "tbutilization" Then
            Try

                Me.GroupBox17.Text = "Loading CPU, RAM and Pagefile Information. Please wait ..."
                Me.lblCPU_LoadingStatus.Text = "...gathering processor load, RAM-Load and Pagefile Information. Please wait ..."
                Loading_RAM_and_CPU()
                _ReceivedCPUName = True ' set flag
                Me.GroupBox17.Text = "CPU and RAM"
                Me.lblCPU_LoadingStatus.Text = ""


            Catch ex As Exception
                Me.GroupBox17.Text = ""
                Me.lblCPU_LoadingStatus.Text = "Error while Loading Performance Counters"
            End Try


        Else
            ' Every tab not named above also stops RAM monitoring.
            Try

                EndRAM_Monitoring()
            Catch ex As Exception

            End Try

        End If


    End Sub
#End Region
    ''' <summary>
    ''' Holds one current-user startup entry: its path, whether it is active and its executable
    ''' path. LMStartupPrograms below has the same three fields for local-machine entries.
    ''' </summary>
    Public Structure CUStartupPrograms
        Dim path As String
        Dim active As Boolean
        Dim ExePath As String
    End Structure
    Public Structure LMStartupPrograms
        Dim path As String
        Dim active As Boolean
        Dim ExePath As String
    End Structure
End Class
