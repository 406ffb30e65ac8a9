Imports System
Imports System.Windows.Forms
Imports Microsoft.Win32


Public Class Firewallfrm
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set to OK before any registry write, so the caller sees OK even when the
        ' writes below fail.
        Me.DialogResult = DialogResult.OK
        Dim AppEx As String = String.Empty
        Try
            ' If the path cannot be read, AppEx stays empty and an empty ProgEx is stored.
            AppEx = Application.ExecutablePath
        Catch ex As Exception

        End Try

        ' A failing write skips the remaining writes without a message, and the form still closes.
        Try

            ' Both branches set ApplianceSet to 1, while ApplianceUsed and SMPT carry the choice:
            ' 1 for this option and 0 for the other.
            If RBBMitFirewal.Checked = True Then
                Dim setAP As Integer = 1
                ' This branch does not write EML, so an address stored earlier stays in the
                ' registry.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO", "ApplianceUsed", setAP)
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO", "ApplianceSet", setAP)

                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO\R", "SMPT", setAP, Microsoft.Win32.RegistryValueKind.DWord)
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO\R", "ProgEx", AppEx, Microsoft.Win32.RegistryValueKind.String)

            Else
                Dim EMLAD As String = String.Empty
                ' An empty address field is stored as the text n.a., so this branch always writes
                ' EML with a value.
                If txtEML.Text <> "" Then
                    EMLAD = txtEML.Text
                Else
                    EMLAD = "n.a."
                End If

                Dim setAP As Integer = 0
                Dim ApplSET As Integer = 1
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO", "ApplianceUsed", setAP, Microsoft.Win32.RegistryValueKind.DWord)
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO", "ApplianceSet", ApplSET)
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO", "EML", EMLAD, Microsoft.Win32.RegistryValueKind.String)

                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO\R", "SMPT", setAP, Microsoft.Win32.RegistryValueKind.DWord)
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO\SMgrPRO\R", "ProgEx", AppEx, Microsoft.Win32.RegistryValueKind.String)
            End If
        Catch ex As Exception
        Finally
            My.Computer.Registry.LocalMachine.Close()
        End Try

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel writes nothing to the registry.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Try
            ' Opens the link with the system's default handler, and a failure to start it is shown
            ' in an error box.
            System.Diagnostics.Process.Start("http://www.vendor.example/info/warum_registrieren.htm")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
