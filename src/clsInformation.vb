Public Class clsInformation

    ''' <summary>
    ''' The time since the system started as days:hours:minutes:seconds:milliseconds, the fields of
    ''' the status bar's "--:--:--:--:--" placeholder.
    ''' </summary>
    Public ReadOnly Property OSUpTime() As String
        Get
            ' TickCount is milliseconds since system start, read unsigned as in MainForm.WindowsStartTime.
            Dim ts As TimeSpan = TimeSpan.FromMilliseconds(Environment.TickCount And &HFFFFFFFFL)
            Return String.Format("{0:00}:{1:00}:{2:00}:{3:00}:{4:000}", ts.Days, ts.Hours, ts.Minutes, ts.Seconds, ts.Milliseconds)
        End Get
    End Property

End Class
