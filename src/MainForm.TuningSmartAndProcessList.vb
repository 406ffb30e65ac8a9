' Loads the form's memory and prefetch tuning settings into checkboxes, writes a setting back when
' the user clicks its box, and manages the list of files in the Windows Prefetch folder. It also
' fills ListView1 with S.M.A.R.T. data per physical drive and fills lvTasks with one row per
' Win32_Process instance from WMI. Settings flow one way on load (read functions into CheckState)
' and the other way on click (write functions, then for the paired paging and cache settings a
' full reload through ReadItStartUpManager). The process listing shares the cancelRun field with
' other code, and it yields to the message loop after each row so that field can change mid-scan.
Imports System.ComponentModel
Imports System.IO
Imports System.Management
Imports System.Security.Principal
Imports Microsoft.VisualBasic.Devices
Imports System.Threading.Thread


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no As clause, so it returns Object, always the string "OK". Each setting is read in its
    ''' own Try, so one failed read leaves only that checkbox as it was while the others still load.
    ''' </summary>
    Public Function ReadItStartUpManager()
        'Clearing out old values from ranges
        Try
            ' lvPrefetch is emptied on every reload, including the reloads triggered by the paging
            ' and cache click handlers.
            lvPrefetch.Items.Clear()
        Catch ex As Exception
        End Try
        'Reading Startupvalues from Registry
        '         DisablePagingExecutive

        Try
            ' Any nonzero value checks the box, so for example 1 and 2 both show as checked.
            dpe = readKernel()
            Me.Cursor = Cursors.AppStarting
            ' Setting CheckState here writes nothing: the handler of cbDisablePagingExecutive
            ' runs on a user click only.
            If dpe = 0 Then
                cbDisablePagingExecutive.CheckState = CheckState.Unchecked
            Else
                cbDisablePagingExecutive.CheckState = CheckState.Checked
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try

        '         LargeSystemCache
        Try
            ' Same rule as above: 0 unchecks the box and any other number checks it.
            lsc = readSystemCache()
            Me.Cursor = Cursors.AppStarting
            If lsc = 0 Then
                cbLargeSystemCache.CheckState = CheckState.Unchecked
            Else
                cbLargeSystemCache.CheckState = CheckState.Checked
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        '         Prefetch
        Try
            pref = readPrefetch()
            Me.Cursor = Cursors.AppStarting
            ' Values 2, 3 and 5 check the box and 0 unchecks it; any other value, such as 1 or 4,
            ' leaves the box in its previous state.
            If pref = 5 Then
                cbPrefetch.CheckState = CheckState.Checked
            End If
            If pref = 3 Then
                cbPrefetch.CheckState = CheckState.Checked
            End If
            If pref = 2 Then
                cbPrefetch.CheckState = CheckState.Checked
            End If
            If pref = 0 Then
                cbPrefetch.CheckState = CheckState.Unchecked
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
        '         Superfetch
        Try
            ' The same field pref is reused, so after this call it holds the Superfetch value, not
            ' the Prefetch value read above.
            pref = readSuperfetch()
            Me.Cursor = Cursors.AppStarting
            If pref = 5 Then
                cbSuperfetch.CheckState = CheckState.Checked
            End If
            If pref = 3 Then
                cbSuperfetch.CheckState = CheckState.Checked
            End If
            If pref = 2 Then
                cbSuperfetch.CheckState = CheckState.Checked
            End If
            If pref = 0 Then
                cbSuperfetch.CheckState = CheckState.Unchecked
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
        '         BootOptimizeCompleteOptions
        Try
            boc = readBootOptimizeComplete()
            Me.Cursor = Cursors.AppStarting
            ' The comparison ignores case, so "Yes" and "YES" both check the box. A Nothing result
            ' throws on ToLower, and the Catch leaves the box unchanged.
            If boc.ToLower = "yes" Then
                cbOptimizeComplete.CheckState = CheckState.Checked
            Else
                cbOptimizeComplete.CheckState = CheckState.Unchecked
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        '         BootOptimizeFunctionsOptions
        Try
            bof = readBootOptimizeFunctions()
            Me.Cursor = Cursors.AppStarting
            ' Only the single letter "y", in either case, checks the box; "yes" would uncheck it.
            If bof.ToLower = "y" Then
                cbBootOptimize.CheckState = CheckState.Checked
            Else
                cbBootOptimize.CheckState = CheckState.Unchecked
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        '     Getting Prefetch List
        Try
            Me.Cursor = Cursors.AppStarting
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        Me.AlignColumns()
        Return "OK"
    End Function




    ''' <summary>
    ''' Unlike the paging and cache handlers, this one does not reload afterwards, so the box keeps
    ''' whatever state the click gave it.
    ''' </summary>
    Private Sub cbPrefetch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPrefetch.Click
        '       Setting Prefetch
        If cbPrefetch.CheckState = CheckState.Checked Then
            writePrefetchTrue()
        Else
            writePrefetchFalse()

        End If
    End Sub
    ''' <summary>
    ''' The two settings are written as an opposite pair (cache on with kernel false, cache off with
    ''' kernel true). The reload then sets both boxes from what was actually stored.
    ''' </summary>
    Private Sub cbLargeSystemCache_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLargeSystemCache.Click
        If cbLargeSystemCache.CheckState = CheckState.Checked Then
            writeLargeSystemCacheTrue()
            writeKernelFalse()
            ReadItStartUpManager()
        Else
            writelargeSystemCacheFalse()
            writeKernelTrue()
            ReadItStartUpManager()
        End If
    End Sub

    ''' <summary>
    ''' Like cbPrefetch_Click, this handles Click, so ReadItStartUpManager setting the state from
    ''' code writes nothing.
    ''' </summary>
    Private Sub cbDisablePagingExecutive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDisablePagingExecutive.Click
        'Setting DisablePagingExecutive
        If cbDisablePagingExecutive.CheckState = CheckState.Checked Then
            ' Checking this box writes the same pair as checking cbLargeSystemCache (kernel false,
            ' cache true), and unchecking it writes the same pair as unchecking that box. The
            ' reload then updates both checkboxes.
            writeKernelFalse()
            writeLargeSystemCacheTrue()
            ReadItStartUpManager()
        Else
            writeKernelTrue()
            writelargeSystemCacheFalse()
            ReadItStartUpManager()
        End If
    End Sub

    ''' <summary>
    ''' Writes only; like cbPrefetch_Click, nothing is read back afterwards.
    ''' </summary>
    Private Sub cbSuperfetch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSuperfetch.Click
        If cbSuperfetch.CheckState = CheckState.Checked Then
            writeSuperfetchTrue()
        Else
            writeSuperfetchFalse()

        End If
    End Sub

    ''' <summary>
    ''' The folder path is built from the SystemRoot environment variable with a trailing backslash,
    ''' the form DeleteFiles and ListFiles receive here.
    ''' </summary>
    Private Sub llClearPrefetchedFiles_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llClearPrefetchedFiles.LinkClicked
        Dim PrefetchDir As String
        Dim WindowsDir As String
        WindowsDir = Environment.GetEnvironmentVariable("SystemRoot")
        PrefetchDir = WindowsDir + "\Prefetch\"
        Try
            ' If DeleteFiles throws, the column header is not renamed or resized, because those
            ' two lines are skipped.
            DeleteFiles(PrefetchDir)
            lvPrefetch.Columns(0).Text = "Prefetched File"
            lvPrefetch.Columns(0).Width = 250
        Catch ex As Exception

        End Try
        ' A separate Try means the folder is listed again even when deletion failed, so the view
        ' shows whatever files remain.
        Try
            lvPrefetch.Items.Clear()
            ListFiles(PrefetchDir)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub llRefreshView_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llRefreshView.LinkClicked
        Dim PrefetchDir As String
        Dim WindowsDir As String
        ' The items are cleared before the Try, so a failed listing leaves an empty view rather
        ' than stale rows.
        lvPrefetch.Items.Clear()
        Try
            WindowsDir = Environment.GetEnvironmentVariable("SystemRoot")
            PrefetchDir = WindowsDir + "\Prefetch\"
            ListFiles(PrefetchDir)
            lvPrefetch.Columns(0).Text = "Prefetched File"
            lvPrefetch.Columns(0).Width = 250
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from scratch, clearing both items and groups so the "LW" group keys added
    ''' below do not collide with earlier ones.
    ''' </summary>
    Private Sub btnRescan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRescan.Click
        ListView1.Items.Clear()
        ListView1.Groups.Clear()
        ' Inside MainForm the name Smart binds to the tab page field SMART; this local takes it.
        Dim Smart As New Smart
        ' GetPhysicalDrives returns a count, so the bound is count minus one. With zero drives the
        ' bound is -1 and the loop body never runs.
        Dim ms As Integer = Smart.GetPhysicalDrives() - 1
        For i As Integer = 0 To ms
            ' Each drive index i gets its own group keyed "LW" & i, and the items for that drive
            ' attach to the group by looking it up with that same key.
            Select Case Smart.ReadSmart(Smart.Drives(i))
                Case Smart.ReadSmart_Results.RS_OK 'OK, NICHT AUSGEFÜLLT
                    ListView1.Groups.Add("LW" & i, Smart.Names(i) & "  (" & Smart.Drives(i) & ")")
                    ' On success the group is added first, so AddSmartToListView can attach that
                    ' drive's rows to it.
                    Smart.AddSmartToListView(ListView1, i)
                Case Smart.ReadSmart_Results.RS_NotCapable 'Die HDD ist nicht in der Lage, S.M.A.R.T zu benutzen
                    ListView1.Groups.Add("LW" & i, Smart.Names(i) & "  (" & Smart.Drives(i) & ")")
                    Dim lihdd As New ListViewItem
                    lihdd.Text = "S.M.A.R.T. not available"
                    lihdd.Group = ListView1.Groups("LW" & i)
                    ListView1.Items.Add(lihdd)
                Case Smart.ReadSmart_Results.RS_AccessDenied 'Zugriff verweigert
                    ListView1.Groups.Add("LW" & i, Smart.Names(i) & "  (" & Smart.Drives(i) & ")")
                    Dim lidenied = New ListViewItem
                    lidenied.Text = "Zugriff verweigert, Administratorrechte benötigt!"
                    lidenied.Group = ListView1.Groups("LW" & i)
                    ListView1.Items.Add(lidenied)
                ' A drive with no status gets no group and no row, so it is absent from the view.
                Case Smart.ReadSmart_Results.RS_NoStatusGiven 'Kein Status gefunden
                    Continue For
            End Select
        Next
        ' A width of -2 tells the list view to size each column automatically, so every rescan
        ' resizes the columns to fit.
        With ListView1
            For Each col As ColumnHeader In .Columns
                col.Width = -2
            Next
        End With

    End Sub

    ''' <summary>
    ''' Assigning a new comparer built with the clicked column index makes lvTasks sort again by
    ''' that column on every header click.
    ''' </summary>
    Private Sub ColumnClick(ByVal o As [Object], ByVal e As ColumnClickEventArgs) Handles lvTasks.ColumnClick
        lvTasks.ListViewItemSorter = New ListviewItemComparer(e.Column)
    End Sub

    ''' <summary>
    ''' Converts a WMI datetime string through the late-bound SWbemDateTime COM object. An empty
    ''' input returns Nothing instead of calling the object.
    ''' </summary>
    Private Function TranslateTime(ByVal wmiTime As String) As String
        Dim convertedTime As String

        If wmiTime <> "" Then
            Dim objWmiTime = CreateObject("WbemScripting.SWbemDateTime")
            objWmiTime.value = wmiTime
            ' GetVarDate returns a date, which is turned into a String by implicit conversion, so
            ' the text follows the current culture's date format.
            convertedTime = objWmiTime.GetVarDate()
        Else
            convertedTime = Nothing
        End If
        Return convertedTime
    End Function

    ''' <summary>
    ''' Queries Win32_Process on the named computer and adds one lvTasks row per process, then
    ''' returns "OK".
    ''' </summary>
    Public Function LocalWin32_Process(ByVal strComputer As String) As String
        Try

            ' ListView.Clear removes the columns as well as the items, so the header column is
            ' added again below on every call.
            lvTasks.Clear()
        Catch ex As Exception
        End Try
        ' Using WMI 
        Dim options As New ConnectionOptions()
        ' The scope path is \\<strComputer>\root\cimv2. The ConnectionOptions object above is
        ' created but never passed to the scope.
        Dim scope As New ManagementScope("\\" + strComputer + "\root\cimv2")
        ' Connect is outside any Try, so a connection failure propagates to the caller before the
        ' list is touched further.
        scope.Connect()
        ' Query collection of Win32_Process instances
        Dim query As New ObjectQuery("SELECT * FROM Win32_Process")
        Dim searcher As New ManagementObjectSearcher(scope, query)
        Dim collection As ManagementObjectCollection = searcher.Get()
        Dim CommandLine As String = String.Empty
        '              START: Creating ListView
        lvTasks.Columns.Add("Applications/Processes - click for more Information", 10, HorizontalAlignment.Left)
        lvTasks.BeginUpdate()
        Try
            ToolStripStatusLabel2.Text = ".... Updating. Please Wait"
        Catch ex As Exception

        End Try
        'Examine data by iterating over the collection
        For Each oItem As ManagementObject In collection
            ' cancelRun is checked before each process. Once it is true, the loop exits and the
            ' rows added so far stay in the list.
            If cancelRun = False Then
                Dim lvi As New ListViewItem
                lvi.Text = oItem("Name").ToString()
                ' Every field below adds exactly one subitem, either its value or "n.a.", so a
                ' given subitem index means the same property in every row.
                Try
                    lvi.SubItems.Add(TranslateTime(oItem("CreationDate").ToString()))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("Caption").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("ExecutablePath").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("ProcessId").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("Handle").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("Priority").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("Description").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("CSName").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("SessionId").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("HandleCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("ThreadCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try

                Try
                    lvi.SubItems.Add(oItem("CommandLine").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    ' The sizes are converted with CLng before MakeNiceSize. A null property
                    ' throws on ToString and the row shows "n.a." instead.
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("MaximumWorkingSetSize").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("MinimumWorkingSetSize").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("PageFileUsage").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("PageFaults").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("VirtualSize").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("WorkingSetSize").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("ReadOperationCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("WriteOperationCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("ReadTransferCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("WriteTransferCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("OtherOperationCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("OtherTransferCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("PrivatePageCount").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try

                Try
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("PeakPageFileUsage").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("PeakVirtualSize").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(MakeNiceSize(CLng(oItem("PeakWorkingSetSize").ToString())))
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    lvi.SubItems.Add(oItem("OSName").ToString())
                Catch ex As Exception
                    lvi.SubItems.Add("n.a.")
                End Try
                Try
                    ' A process without an ExecutablePath throws here. The empty Catch leaves the
                    ' row without an icon, and the row is still added.
                    Dim actIcon As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(oItem("ExecutablePath"))
                    ImageList1.Images.Add(actIcon)
                    ' The index is taken from the current image count, so it points at the image
                    ' just added even though ImageList1 is not cleared between calls.
                    lvi.ImageIndex = ImageList1.Images.Count - 1
                    ' The list keeps its own copy of the image.
                    actIcon.Dispose()
                    actIcon = Nothing
                Catch ex As Exception
                End Try
                lvTasks.Items.Add(lvi)

                ' Lets the message loop run between rows, which keeps the form responsive and lets
                ' other handlers change cancelRun during the scan.
                Application.DoEvents()

            Else
                Exit For
            End If
        Next
        ' column sizes don't work with BeginUpdate/EndUpdate
        For Each column As ColumnHeader In lvTasks.Columns
            column.Width = -2
        Next
        lvTasks.EndUpdate()
        Try
            ToolStripStatusLabel2.Text = "To kill a Process: Select and use rigth Mouse Button"
        Catch ex As Exception
        End Try

        Return "OK"

    End Function

    ''' <summary>
    ''' Shows the description, version and company of the given file in txtFileInfo, with tabs and a
    ''' line break as the layout.
    ''' </summary>
    Private Sub GetFileInfoFromProcess(ByVal Filepath As String)
        Dim Info As System.Diagnostics.FileVersionInfo
        Try
            ' GetVersionInfo throws for a missing file or an empty path, and the Catch then blanks
            ' the text box instead of leaving details from a previous file.
            Info = Diagnostics.FileVersionInfo.GetVersionInfo(Filepath)
            txtFileInfo.Text = "File: " & vbTab & vbTab & Info.FileDescription & vbTab & vbTab & "Version number: " & Info.FileVersion & vbNewLine & "Manufacturer:" & vbTab & Info.CompanyName
        Catch ex As Exception
            txtFileInfo.Text = ""
        End Try
    End Sub

End Class
