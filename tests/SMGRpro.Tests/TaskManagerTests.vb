Imports System.IO

Public Class TaskManagerTests
    Implements IDisposable

    ' A process of the test's own to list, select, kill and change.
    Private ReadOnly child As Process = Process.Start("sleep", "300")

    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' xUnit disposes the class after each test, so a sleep still running is ended here; the
    ''' HasExited check skips a process that a test has already killed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not child.HasExited Then child.Kill()
    End Sub

    ''' <summary>
    ''' The child's row is found by its id in column 4, and Single fails if that row is missing or
    ''' repeated. DoEvents lets the selection update the detail panels before the caller checks
    ''' them.
    ''' </summary>
    Private Function SelectChild(ByVal f As MainForm) As ListViewItem
        Dim item As ListViewItem = f.lvTasks.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(4).Text = child.Id.ToString)
        item.Selected = True
        Application.DoEvents()
        Return item
    End Function

    <Fact>
    Public Sub ListsProcessesWithDetailsSortsAndShowsTheSelectedOne()
        Using f As MainForm = ShowMainForm()
            Dim item As ListViewItem = SelectChild(f)
            Assert.Equal("sleep", item.Text)
            ' Column 3 holds the full path, column 5 the id again, column 12 the command line and
            ' column 1 the start time.
            Assert.Equal("/usr/bin/sleep", item.SubItems(3).Text)
            Assert.Equal(child.Id.ToString, item.SubItems(5).Text)
            Assert.EndsWith("sleep 300", item.SubItems(12).Text)
            ' The start time comes through SWbemDateTime in local time, to the second.
            Assert.Equal(child.StartTime.ToString, item.SubItems(1).Text)

            Assert.Equal("sleep", f.lblPRC.Text)
            Assert.Equal("/usr/bin/sleep", f.llParentFolder.Text)
            Assert.NotNull(f.PictureBox1.Image)
            ' The property grid is expected to hold the Process object itself, which is compared
            ' by id.
            Assert.Equal(child.Id, CType(f.PGProcesses.SelectedObject, Process).Id)
            ' The folder link hands the program's folder to explorer.
            Dim explorer As String = RecordingProgram("explorer.exe")
            CallPrivate(f, "llParentFolder_LinkClicked", f.llParentFolder, Nothing)
            Assert.Equal("/usr/bin", RecordedArguments(explorer))

            ' Clicking the name column is expected to sort the rows by name in the current
            ' culture's order.
            CallPrivate(f, "ColumnClick", f.lvTasks, New ColumnClickEventArgs(0))
            Dim names As List(Of String) = f.lvTasks.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList
            Assert.Equal(names.OrderBy(Function(n) n, StringComparer.CurrentCulture), names)

            ' The list is emptied first, so the child's row can only come back through the
            ' refresh.
            f.lvTasks.Items.Clear()
            f.llrefresh.Links(0).Visited = False
            CallPrivate(f, "llrefresh_LinkClicked", f.llrefresh, Nothing)
            Assert.Contains(f.lvTasks.Items.Cast(Of ListViewItem), Function(i) i.SubItems(4).Text = child.Id.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub ModulesOfTheSelectedProcessShowInThePropertyGrid()
        Using f As MainForm = ShowMainForm()
            SelectChild(f)
            Dim modules As List(Of String) = f.lstModules.Items.Cast(Of String).ToList
            Assert.NotEmpty(modules)
            ' Every module entry carries the "(Module)" prefix and four spaces; selecting the last
            ' one must put its ProcessModule into the second property grid, matched by name.
            Assert.All(modules, Sub(m) Assert.StartsWith("(Module)    ", m))
            f.lstModules.SelectedIndex = modules.Count - 1
            Dim shown As ProcessModule = Assert.IsAssignableFrom(Of ProcessModule)(f.propertyGrid1.SelectedObject)
            Assert.Equal(modules.Last, "(Module)    " & shown.ModuleName)
        End Using
    End Sub

    <Fact>
    Public Sub KillTheSelectedProcessOnlyWhenConfirmed()
        ' This second sleep is killed from outside the form while its row stays selected, to test
        ' a kill that fails.
        Dim gone As Process = Process.Start("sleep", "300")
        Using f As MainForm = ShowMainForm()
            SelectChild(f)
            ' Answering No must leave the child running, and answering Yes must show the question
            ' followed by a notice and remove the child's row.
            Dim texts As List(Of String) = AnswerMessageBoxes(DialogResult.No, Sub() f.KillSelectedProcessToolStripMenuItem.PerformClick())
            Assert.Equal({"Are you sure to kill sleep?"}, texts)
            Assert.False(child.HasExited)

            texts = AnswerMessageBoxes(DialogResult.Yes, Sub() f.KillSelectedProcessToolStripMenuItem.PerformClick())
            Assert.Equal({"Are you sure to kill sleep?", "sleep killed"}, texts)
            Assert.True(child.WaitForExit(5000))
            Assert.DoesNotContain(f.lvTasks.Items.Cast(Of ListViewItem), Function(i) i.SubItems(4).Text = child.Id.ToString)

            ' A process that ended meanwhile cannot be killed: the error shows and its row stays.
            Dim row As ListViewItem = f.lvTasks.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(4).Text = gone.Id.ToString)
            row.Selected = True
            Application.DoEvents()
            gone.Kill()
            gone.WaitForExit()
            ' Yes on a process that is already gone must show two boxes, the second naming its id,
            ' and must keep the row.
            texts = AnswerMessageBoxes(DialogResult.Yes, Sub() f.KillSelectedProcessToolStripMenuItem.PerformClick())
            Assert.Equal(2, texts.Count)
            Assert.Contains(gone.Id.ToString, texts(1))
            Assert.Contains(row, f.lvTasks.Items.Cast(Of ListViewItem))
        End Using
    End Sub

    <Fact>
    Public Sub PriorityOfTheSelectedProcessChanges()
        Using f As MainForm = ShowMainForm()
            SelectChild(f)
            f.BelowNormalToolStripMenuItem.PerformClick()
            ' Refresh discards the values the Process object has cached, so PriorityClass is read
            ' again after each menu click.
            child.Refresh()
            Assert.Equal(ProcessPriorityClass.BelowNormal, child.PriorityClass)
            f.IdleToolStripMenuItem.PerformClick()
            child.Refresh()
            Assert.Equal(ProcessPriorityClass.Idle, child.PriorityClass)
            f.NormalToolStripMenuItem.PerformClick()
            child.Refresh()
            Assert.Equal(ProcessPriorityClass.Normal, child.PriorityClass)
        End Using
    End Sub

    <Fact>
    Public Sub WMIKillLocalEndsTheProcessWithThatIdAndNoOther()
        Using f As New MainForm
            ' A quote in the id stays inside the WQL string and matches no process.
            Assert.True(f.WMIKillLocal(child.Id & "' OR Handle <> '"))
            ' The child still running after half a second shows that the quoted id matched
            ' nothing; the plain id must then end it within five seconds, and both calls return
            ' True.
            Assert.False(child.WaitForExit(500))
            Assert.True(f.WMIKillLocal(child.Id.ToString))
            Assert.True(child.WaitForExit(5000))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheListToANewFileThenAppendsToTheRememberedOne()
        ' The file is removed first, so the first export must create it.
        Dim csv As String = Path.Combine(Root, "tasks.csv")
        File.Delete(csv)
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.TabPage5)
            f.cbAppend.Checked = False
            ' With cbAppend cleared and its handler run, the export asks for a file, and
            ' AnswerFileDialog types the path into the save dialog and presses its button.
            CallPrivate(f, "cbAppend_Click", f.cbAppend, EventArgs.Empty)
            AnswerFileDialog(csv, Sub() CallPrivate(f, "llExport_LinkClicked", f.llExport, Nothing))
            Dim lines As String() = File.ReadAllLines(csv)
            Assert.Equal("Applications/Processes - click for more Information;", lines(0))
            Assert.Equal("", lines(1))
            ' Besides the header, each listed process must give one line ending in ";", and a line
            ' of 60 dashes closes the block.
            Assert.Equal(f.lvTasks.Items.Count, lines.Count(Function(l) l.EndsWith(";") AndAlso l <> lines(0)))
            Assert.Equal(New String("-"c, 60), lines.Last)
            Assert.Equal(csv, SMGRpro.My.Settings.csvFILE)
            Assert.Equal(csv, f.llCSVFile.Text)

            ' Appending asks for no file and keeps the setting.
            f.cbAppend.Checked = True
            CallPrivate(f, "cbAppend_Click", f.cbAppend, EventArgs.Empty)
            Assert.True(SMGRpro.My.Settings.cbAppend)
            CallPrivate(f, "llExport_LinkClicked", f.llExport, Nothing)
            ' With append on, the export writes the same block again into the remembered file, so
            ' the line count doubles.
            Assert.Equal(2 * lines.Length, File.ReadAllLines(csv).Length)
        End Using
    End Sub

End Class
