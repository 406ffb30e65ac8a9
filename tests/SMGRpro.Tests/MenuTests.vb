Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Drives MainForm's menu items by PerformClick or by calling their handlers, then checks the
''' effect on the form, the registry, the message boxes shown and the UpDater dialog. Forms that a
''' click opens are taken with OpenForm. AnswerMessageBoxes answers the boxes and yields what was
''' shown; each test here expects exactly one.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Registration writes its values under this key and its R subkey.
    ''' </summary>
    Private Const ProductKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO"

    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub AlwaysOnTopAndTabNavigation()
        Using f As MainForm = ShowMainForm()
            ' The form starts on top before the menu item is touched.
            Assert.True(f.TopMost)
            f.AlwaysOnTopToolStripMenuItem.Checked = True
            ' Checking an already checked item and then clearing it must still turn TopMost off.
            f.AlwaysOnTopToolStripMenuItem.Checked = False
            Assert.False(f.TopMost)
            f.AlwaysOnTopToolStripMenuItem.Checked = True
            Assert.True(f.TopMost)

            ' After the menu's own four items, one per tab under its trimmed caption; a caption of
            ' ten blanks gets none.
            Assert.Equal(f.TabControl1.TabPages.Cast(Of TabPage).Where(Function(p) p.Text <> "          ").Select(Function(p) Trim(p.Text)), f.FunktionenToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Skip(4).Select(Function(i) i.Text))
            Dim item As ToolStripItem = f.FunktionenToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = Trim(f.TabPage2.Text))
            ' Calls the drop-down handler directly with the args that a click on that item would
            ' raise.
            CallPrivate(f, "FunktionenToolStripMenuItem_DropDownItemClicked", f.FunktionenToolStripMenuItem, New ToolStripItemClickedEventArgs(item))
            Assert.Same(f.TabPage2, f.TabControl1.SelectedTab)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterProductWritesItsValuesForEitherChoice()
        Using f As New MainForm
            f.ToolStripRegister.PerformClick()
            Dim dialog As Firewallfrm = OpenForm(Of Firewallfrm)()
            dialog.RBOhneFirewall.Checked = True
            dialog.txtEML.Text = "user@mail.example"
            dialog.OK_Button.PerformClick()
            Assert.Equal(0, Registry.GetValue(ProductKey, "ApplianceUsed", Nothing))
            Assert.Equal(1, Registry.GetValue(ProductKey, "ApplianceSet", Nothing))
            Assert.Equal("user@mail.example", Registry.GetValue(ProductKey, "EML", Nothing))
            ' SMPT in the R subkey follows the firewall choice: 0 without the firewall, 1 with it.
            Assert.Equal(0, Registry.GetValue(ProductKey & "\R", "SMPT", Nothing))
            Assert.Equal(Application.ExecutablePath, Registry.GetValue(ProductKey & "\R", "ProgEx", Nothing))

            f.ToolStripRegister.PerformClick()
            dialog = OpenForm(Of Firewallfrm)()
            dialog.RBBMitFirewal.Checked = True
            dialog.OK_Button.PerformClick()
            Assert.Equal(1, Registry.GetValue(ProductKey, "ApplianceUsed", Nothing))
            Assert.Equal(1, Registry.GetValue(ProductKey & "\R", "SMPT", Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub StoreAndVersionsInfoShowTheirMessages()
        Using f As New MainForm
            Dim store As String = AnswerMessageBoxes(DialogResult.OK, Sub() f.StoreToolStripMenuItem.PerformClick()).Single
            Assert.Equal(Application.CommonAppDataPath, store)
            Assert.True(Directory.Exists(store))
            ' The folder ends in the product version, which holds no commit id.
            Assert.Equal("1.0.0.0", GetType(MainForm).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute).InformationalVersion)
            Dim versions As String = AnswerMessageBoxes(DialogResult.OK, Sub() f.VersionsInfoToolStripMenuItem.PerformClick()).Single
            Assert.Equal("Current Version: " & SMGRpro.My.Application.Info.Version.ToString, versions)
        End Using
    End Sub

    ''' <summary>
    ''' Points the UpdateURL setting at address, clicks the menu item and returns the status text of
    ''' the UpDater it opens, disposing that form.
    ''' </summary>
    Private Shared Function CheckForUpdates(ByVal f As MainForm, ByVal address As String) As String
        SMGRpro.My.Settings("UpdateURL") = address
        f.CheckForUpdatesToolStripMenuItem.PerformClick()
        Using updater As UpDater = OpenForm(Of UpDater)()
            Return updater.lblStatus.Text
        End Using
    End Function

    <Fact>
    Public Sub CheckForUpdatesComparesTheNewestVersionWithThisOne()
        Dim file As String = Path.Combine(Root, "version.txt")
        Using f As New MainForm
            ' A trailing line feed after the version must not stop it being read.
            IO.File.WriteAllText(file, "999.0.0.0" & vbLf)
            Assert.StartsWith("Version 999.0.0.0 is available.", CheckForUpdates(f, file))
            IO.File.WriteAllText(file, "0.0.1")
            ' A file URI is read as well as a plain path.
            Assert.StartsWith("You have the newest version", CheckForUpdates(f, New Uri(file).AbsoluteUri))
            ' A missing file gives a message in the status text, not an exception.
            Assert.Contains("could not be read", CheckForUpdates(f, Path.Combine(Root, "missing.txt")))
        End Using
    End Sub

End Class
