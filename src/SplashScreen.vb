Imports System.ServiceProcess

Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Disabling and stopping the timer before the form goes away keeps any later Tick from
    ''' appending to the label; an exception raised here is swallowed.
    ''' </summary>
    Private Sub SplashScreen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Timer1.Enabled = False
            Timer1.Stop()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Both branches set the same fixed title, so the assembly title never changes what is
        ' shown.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = "Advanced Task- and StartUp-Manager"
        Else
            ApplicationTitle.Text = "Advanced Task- and StartUp-Manager"
        End If

        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        Copyright.Text = My.Application.Info.Copyright
        Try
            ' The bars start growing only after the labels are filled.
            Timer1.Enabled = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try

            ' With the 500 ms interval, the label holds one bar plus two per second, e.g. 11 bars
            ' after 5 seconds.
            lblAction.Text &= "|"
        Catch ex As Exception
        End Try

    End Sub

End Class
