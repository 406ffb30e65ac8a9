''' <summary>
''' Drives MainForm's private event handlers through CallPrivate to test dragging, the window state
''' buttons, and the status bar's boot time and uptime. The drag test depends on call order: mouse
''' down records the grab point, each move then places the form from Cursor.Position, and mouse up
''' ends the drag. Boot time and uptime are checked against Environment.TickCount, the milliseconds
''' since startup.
''' </summary>
Public Class WindowTests

    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub DraggingMovesTheWindowHalfTransparentWhileTheLeftButtonIsDown()
        Using f As MainForm = ShowMainForm()
            ' Grabbed at 20,10 and dragged to 500,300, its corner goes to 480,290.
            CallPrivate(f, "OnMouseDown", f.TopBorder, New MouseEventArgs(MouseButtons.Left, 1, 20, 10, 0))
            Cursor.Position = New Point(500, 300)
            ' The move event's own 25,12 coordinates do not enter the result; the corner comes
            ' from the cursor position less the grab point.
            CallPrivate(f, "OnMouseMove", f.TopBorder, New MouseEventArgs(MouseButtons.Left, 0, 25, 12, 0))
            Assert.Equal(New Point(480, 290), f.Location)
            Assert.Equal(0.6, f.Opacity, 2)
            CallPrivate(f, "OnMouseUp", f.TopBorder, New MouseEventArgs(MouseButtons.Left, 1, 25, 12, 0))
            Assert.Equal(1.0, f.Opacity)
            ' After the button is let go, moving the mouse leaves the window where it is.
            Cursor.Position = New Point(600, 400)
            CallPrivate(f, "OnMouseMove", f.TopBorder, New MouseEventArgs(MouseButtons.None, 0, 25, 12, 0))
            Assert.Equal(New Point(480, 290), f.Location)
        End Using
    End Sub

    <Fact>
    Public Sub TheButtonsMaximizeRestoreAndMinimize()
        ' Not shown, the form keeps the state it is given (Xvfb has no window manager to apply it).
        Using f As New MainForm
            CallPrivate(f, "btnMax_Click", f.btnMax, EventArgs.Empty)
            Assert.Equal(FormWindowState.Maximized, f.WindowState)
            CallPrivate(f, "btnNormalState_Click", f.btnNormalState, EventArgs.Empty)
            Assert.Equal(FormWindowState.Normal, f.WindowState)
            CallPrivate(f, "btnMin_Click", f.btnMin, EventArgs.Empty)
            Assert.Equal(FormWindowState.Minimized, f.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub StatusBarShowsTheBootTime()
        Using f As MainForm = ShowMainForm()
            ' Boot time is the current time less the elapsed milliseconds. Five seconds either way
            ' allow for the label's precision and the delay since it was set.
            Dim boot As DateTime = DateTime.Now.AddMilliseconds(-Environment.TickCount)
            Assert.InRange(DateTime.Parse(f.lblBootTime.Text), boot.AddSeconds(-5), boot.AddSeconds(5))
        End Using
    End Sub

    <Fact>
    Public Sub UpTimeShowsDaysHoursMinutesSecondsAndMilliseconds()
        Using f As New MainForm
            Dim before As Integer = Environment.TickCount
            CallPrivate(f, "tmrSystemUpTime_Tick", f.tmrSystemUpTime, EventArgs.Empty)
            Dim parts() As String = f.lblUpTime.Text.Split(":"c)
            Assert.Equal(5, parts.Length)
            Assert.Equal(3, parts(4).Length)
            ' The five fields are days, hours, minutes, seconds and milliseconds, so
            ' "0:01:02:03:456" reads as 3723456 ms. That value must lie between the tick counts
            ' read before and after the timer tick.
            Dim shown As New TimeSpan(CInt(parts(0)), CInt(parts(1)), CInt(parts(2)), CInt(parts(3)), CInt(parts(4)))
            Assert.InRange(shown.TotalMilliseconds, CDbl(before), CDbl(Environment.TickCount))
        End Using
    End Sub

End Class
