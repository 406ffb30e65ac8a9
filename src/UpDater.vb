Imports System.Net

''' <summary>
''' Reads the newest version number from the update address in My.Settings.UpdateURL and tells
''' whether it is newer than this program's version.
''' </summary>
Public Class UpDater

    Private Sub UpDater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim newest As Version
        Try
            Using client As New WebClient
                newest = New Version(client.DownloadString(My.Settings.UpdateURL).Trim)
            End Using
        Catch ex As Exception
            lblStatus.Text = "The update address " & My.Settings.UpdateURL & " could not be read:" & vbCrLf & ex.Message
            Return
        End Try
        If newest > My.Application.Info.Version Then
            lblStatus.Text = "Version " & newest.ToString & " is available. You have version " & My.Application.Info.Version.ToString & "."
        Else
            lblStatus.Text = "You have the newest version " & My.Application.Info.Version.ToString & "."
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
