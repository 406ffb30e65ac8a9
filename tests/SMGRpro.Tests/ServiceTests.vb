''' <summary>
''' Drives the two service tabs of MainForm. One tab lists services by display name with their
''' status and buttons to stop, start, pause and resume. The other lists them by service name with a
''' colour-coded start type and links that change it. Each test shows a tab, refreshes it through
''' its link handler and finds rows by their text. A start type changed in one tab is expected to
''' govern the other, so a disabled service cannot be started in the service manager.
''' </summary>
Public Class ServiceTests

    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Single throws unless exactly one row has this text, so a service that is missing or listed
    ''' twice fails here.
    ''' </summary>
    Private Shared Function Row(ByVal list As ListView, ByVal text As String) As ListViewItem
        Return list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = text)
    End Function

    <Fact>
    Public Sub StopStartPauseAndResumeShowTheNewStatus()
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.TabPage4)
            ' Refreshing lists each service once in both service tabs.
            CallPrivate(f, "LinkLabel2_LinkClicked", f.LinkLabel2, Nothing)
            Assert.Equal(6, f.ListViewStarttype.Items.Count)
            Assert.Equal({"Print Spooler", "Remote Registry", "Server", "Themes", "Windows Time", "Windows Update"}, f.lvServices.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n))
            Dim spooler As ListViewItem = Row(f.lvServices, "Print Spooler")
            spooler.Selected = True
            ' The buttons follow the selected service's status: the running Print Spooler enables
            ' stop but neither start nor pause.
            Assert.True(f.cmdStop.Enabled)
            Assert.False(f.cmdStart.Enabled)
            Assert.False(f.cmdPause.Enabled)

            CallPrivate(f, "cmdStop_Click", f.cmdStop, EventArgs.Empty)
            Assert.Equal("Stopped", spooler.SubItems(1).Text)
            Assert.True(f.cmdStart.Enabled)
            CallPrivate(f, "cmdStart_Click", f.cmdStart, EventArgs.Empty)
            Assert.Equal("Running", spooler.SubItems(1).Text)
            ' The spooler does not accept pause.
            Dim texts As List(Of String) = AnswerMessageBoxes(DialogResult.OK, Sub() CallPrivate(f, "cmdPause_Click", f.cmdPause, EventArgs.Empty))
            Assert.Contains("Cannot pause", texts.Single)
            Assert.Equal("Running", spooler.SubItems(1).Text)

            Dim server As ListViewItem = Row(f.lvServices, "Server")
            server.Selected = True
            CallPrivate(f, "cmdPause_Click", f.cmdPause, EventArgs.Empty)
            Assert.Equal("Paused", server.SubItems(1).Text)
            Assert.True(f.cmdResume.Enabled)
            CallPrivate(f, "cmdResume_Click", f.cmdResume, EventArgs.Empty)
            Assert.Equal("Running", server.SubItems(1).Text)

            ' Clicking the status column is expected to sort by status, putting a Running row
            ' first and a Stopped row last.
            CallPrivate(f, "ServiceColumnClicks", f.lvServices, New ColumnClickEventArgs(1))
            Assert.Equal("Running", f.lvServices.Items(0).SubItems(1).Text)
            Assert.Equal("Stopped", f.lvServices.Items(f.lvServices.Items.Count - 1).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartTypesAreReadAndChanged()
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.TabPage3)
            CallPrivate(f, "LinkLabel3_LinkClicked", f.LinkLabel3, Nothing)
            Dim time As ListViewItem = Row(f.ListViewStarttype, "W32Time")
            ' Column 3 holds the start type, shown in green for Manual and in red for Disabled.
            Assert.Equal("Manual", time.SubItems(3).Text)
            Assert.Equal(Color.Green, time.SubItems(3).ForeColor)
            Assert.Equal("Auto", Row(f.ListViewStarttype, "Spooler").SubItems(3).Text)

            time.Selected = True
            Dim texts As List(Of String) = AnswerMessageBoxes(DialogResult.OK, Sub() CallPrivate(f, "llDisabled_LinkClicked", f.llDisabled, Nothing))
            Assert.Equal({"Der Dienst wurde deaktiviert"}, texts)
            ' After the reload, the same item object must show the new start type with still four
            ' columns, so the rows are updated in place.
            CallPrivate(f, "LinkLabel3_LinkClicked", f.LinkLabel3, Nothing)
            Assert.Equal("Disabled", time.SubItems(3).Text)
            Assert.Equal(Color.Red, time.SubItems(3).ForeColor)
            Assert.Equal(4, time.SubItems.Count)

            ' A disabled service cannot be started in the service manager.
            ShowTab(f, f.TabPage4)
            Row(f.lvServices, "Windows Time").Selected = True
            Assert.Contains("Cannot start", AnswerMessageBoxes(DialogResult.OK, Sub() CallPrivate(f, "cmdStart_Click", f.cmdStart, EventArgs.Empty)).Single)

            ShowTab(f, f.TabPage3)
            CallPrivate(f, "LinkLabel3_LinkClicked", f.LinkLabel3, Nothing)
            Row(f.ListViewStarttype, "W32Time").Selected = True
            AnswerMessageBoxes(DialogResult.OK, Sub() CallPrivate(f, "llAuto_LinkClicked", f.llAuto, Nothing))
            CallPrivate(f, "LinkLabel3_LinkClicked", f.LinkLabel3, Nothing)
            Assert.Equal("Auto", Row(f.ListViewStarttype, "W32Time").SubItems(3).Text)
        End Using
    End Sub

End Class
