Imports Microsoft.Win32

Public Class StartupEntriesTests

    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Maps each entry's name in column 0 to its check box in column 1 and skips the grid's blank
    ''' new row; ToDictionary throws if two rows have the same name.
    ''' </summary>
    Private Shared Function Grid(ByVal dgv As DataGridView) As Dictionary(Of String, Boolean)
        Return dgv.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToDictionary(Function(r) CStr(r.Cells(0).Value), Function(r) CBool(r.Cells(1).Value))
    End Function

    <Fact>
    Public Sub AllUsersGridDisableAllRestoreAllAndSwitchOneEntry()
        ' SetRun empties the Run key first, so each test starts with only the pairs it names, each
        ' given as a name followed by its command.
        SetRun(Registry.LocalMachine, "Tray", "C:\Tray\tray.exe -min", "Printer", "rundll32 printui.dll,Start", "Old", "rem C:\Old\old.exe")
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.TabPage1)
            ' Old starts unchecked because its command begins with "rem ", and the mix of active
            ' and inactive entries enables both buttons.
            Assert.Equal(New Dictionary(Of String, Boolean) From {{"Tray", True}, {"Printer", True}, {"Old", False}}, Grid(f.dgvLM))
            Assert.True(f.btnDisableLM.Enabled)
            Assert.True(f.btnRestoreLM.Enabled)

            ' After disabling all entries, only restore stays enabled, and after restoring all,
            ' only disable stays enabled.
            f.btnDisableLM.PerformClick()
            Assert.Equal("rem C:\Tray\tray.exe -min", RunValue(Registry.LocalMachine, "Tray"))
            ' An entry already disabled gets no second prefix.
            Assert.Equal("rem C:\Old\old.exe", RunValue(Registry.LocalMachine, "Old"))
            Assert.All(Grid(f.dgvLM).Values, Sub(active) Assert.False(active))
            Assert.False(f.btnDisableLM.Enabled)
            Assert.True(f.btnRestoreLM.Enabled)

            ' Restore strips the prefix from every entry, including Old, which was already
            ' disabled before the form opened.
            f.btnRestoreLM.PerformClick()
            Assert.Equal("C:\Tray\tray.exe -min", RunValue(Registry.LocalMachine, "Tray"))
            Assert.Equal("C:\Old\old.exe", RunValue(Registry.LocalMachine, "Old"))
            Assert.All(Grid(f.dgvLM).Values, Sub(active) Assert.True(active))
            Assert.True(f.btnDisableLM.Enabled)
            Assert.False(f.btnRestoreLM.Enabled)

            ' The check box of one entry: cleared disables it, set enables it again.
            Dim row As Integer = f.dgvLM.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "Printer").Index
            ' ClickCell sends real mouse messages so the grid handles the check box as it would a
            ' user's click; the first click clears Printer's box and prefixes its command with
            ' "rem ".
            ClickCell(f.dgvLM, row, 1)
            Assert.Equal("rem rundll32 printui.dll,Start", RunValue(Registry.LocalMachine, "Printer"))
            ' The remove button now takes the entry by its name.
            Assert.Equal("Printer", GetPrivate(f, "RLM"))
            Assert.True(f.btnRestoreLM.Enabled)
            ' The second click on the same cell sets the box again and removes the prefix, so
            ' restore goes off because no entry is inactive.
            ClickCell(f.dgvLM, row, 1)
            Assert.Equal("rundll32 printui.dll,Start", RunValue(Registry.LocalMachine, "Printer"))
            Assert.False(f.btnRestoreLM.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CurrentUserGridDisableAllRestoreAllAndSwitchOneEntry()
        ' Backup is stored with the prefix, so restoring all must leave only the bare script path.
        SetRun(Registry.CurrentUser, "Notes", "C:\Notes\notes.exe", "Backup", "rem C:\Tools\backup.vbs")
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.TabPage2)
            Assert.Equal(New Dictionary(Of String, Boolean) From {{"Notes", True}, {"Backup", False}}, Grid(f.dgvCU))

            f.btnDisableCU.PerformClick()
            Assert.Equal("rem C:\Notes\notes.exe", RunValue(Registry.CurrentUser, "Notes"))
            Assert.False(f.btnDisableCU.Enabled)
            f.btnRestoreCU.PerformClick()
            Assert.Equal("C:\Tools\backup.vbs", RunValue(Registry.CurrentUser, "Backup"))
            Assert.Equal(New Dictionary(Of String, Boolean) From {{"Notes", True}, {"Backup", True}}, Grid(f.dgvCU))
            Assert.False(f.btnRestoreCU.Enabled)

            Dim row As Integer = f.dgvCU.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "Notes").Index
            ClickCell(f.dgvCU, row, 1)
            Assert.Equal("rem C:\Notes\notes.exe", RunValue(Registry.CurrentUser, "Notes"))
            ClickCell(f.dgvCU, row, 1)
            Assert.Equal("C:\Notes\notes.exe", RunValue(Registry.CurrentUser, "Notes"))
        End Using
    End Sub

    <Fact>
    Public Sub AddAndRemoveAnEntryForAllUsersAndTheCurrentUser()
        SetRun(Registry.LocalMachine, "Keep", "C:\Keep\keep.exe")
        SetRun(Registry.CurrentUser, "Keep", "C:\Keep\keep.exe")
        ' This form is never shown, so its Load handler does not run; the add and remove methods
        ' are called by reflection with a name and a command line.
        Using f As New MainForm
            CallPrivate(f, "AddCurrentKeyLM", "Added", "/opt/added/added.exe")
            CallPrivate(f, "AddCurrentKeyCU", "Mine", "/opt/mine/mine.sh")
            Assert.Equal("/opt/added/added.exe", RunValue(Registry.LocalMachine, "Added"))
            Assert.Equal("/opt/mine/mine.sh", RunValue(Registry.CurrentUser, "Mine"))
            CallPrivate(f, "RemoveCurrentKeyLM", "Added")
            CallPrivate(f, "RemoveCurrentKeyCU", "Mine")
            ' RunValue returns Nothing for an absent value because CStr of Nothing is Nothing.
            Assert.Null(RunValue(Registry.LocalMachine, "Added"))
            Assert.Null(RunValue(Registry.CurrentUser, "Mine"))

            ' A value that cannot be written fails the add, so the program does not restart.
            Registry.LocalMachine.DeleteSubKeyTree(RunKey)
            Try
                Assert.ThrowsAny(Of Exception)(Sub() CallPrivate(f, "AddCurrentKeyLM", "Added", "/opt/added/added.exe"))
            Finally
                Registry.LocalMachine.CreateSubKey(RunKey).Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyRunKeyLeavesItsGridEmpty()
        SetRun(Registry.LocalMachine, "Tray", "C:\Tray\tray.exe")
        ' SetRun with no pairs just empties the key.
        SetRun(Registry.CurrentUser)
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.TabPage1)
            Assert.Empty(Grid(f.dgvCU))
            ' Disabling all machine entries must leave the empty current-user grid untouched.
            f.btnDisableLM.PerformClick()
            Assert.Equal("rem C:\Tray\tray.exe", RunValue(Registry.LocalMachine, "Tray"))
            Assert.Equal(New Dictionary(Of String, Boolean) From {{"Tray", False}}, Grid(f.dgvLM))
            Assert.Empty(Grid(f.dgvCU))
        End Using
    End Sub

    <Fact>
    Public Sub AnEntryIsActiveAsProgramOrScriptWithoutRemOrAsRundll32()
        ' RUNDLL32 in capitals, an upper-case .EXE and a wscript line count as active, while a
        ' .bat path and an upper-case REM count as inactive.
        SetRun(Registry.LocalMachine, "Exe", "C:\A\a.EXE", "Script", "wscript C:\A\b.vbs", "Dll", "RUNDLL32 x.dll,Go", "Batch", "C:\A\c.bat", "Upper", "REM C:\A\d.exe")
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.TabPage1)
            Assert.Equal(New Dictionary(Of String, Boolean) From {{"Exe", True}, {"Script", True}, {"Dll", True}, {"Batch", False}, {"Upper", False}}, Grid(f.dgvLM))
            ' Reading ignores the case of "rem", restoring all does not.
            Assert.True(f.btnRestoreLM.Enabled)
            f.btnRestoreLM.PerformClick()
            Assert.Equal("REM C:\A\d.exe", RunValue(Registry.LocalMachine, "Upper"))
            ' A value missing from the registry is not written when its box is switched.
            Dim row As Integer = f.dgvLM.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "Exe").Index
            ' SetRun replaces every value, so Exe is gone from the registry while its row stays;
            ' switching its box must not create the value again.
            SetRun(Registry.LocalMachine, "Batch", "C:\A\c.bat")
            ClickCell(f.dgvLM, row, 1)
            Assert.Null(RunValue(Registry.LocalMachine, "Exe"))
        End Using
    End Sub

End Class
