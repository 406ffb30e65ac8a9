' Drags the borderless window, runs its title-bar buttons, shows uptime, and reads or toggles
' autostart entries under the Run keys of the current user and the local machine. An entry is
' disabled by prefixing its registry value with "rem " and re-enabled by stripping that prefix.
' The read routines rebuild the StartUpCU and StartUpPLM lists with an active flag per entry, the
' check routines report whether any entry is in a given state, and the disable routines rewrite
' the values. All of them share the regShell field, which each opens and closes before returning.
Imports Microsoft.Win32
Imports System.Management
Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Media
Imports SMGRpro.MainForm
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Mouse Control"
    ''' <summary>
    ''' Stores the pressed button and the cursor offset inside the form, which OnMouseMove needs to
    ''' keep that offset fixed while dragging.
    ''' </summary>
    Private Sub OnMouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, TopBorder.MouseDown
        Try
            MouseButton = e.Button
            Me.Update()
            CurrentPosition.X = e.X
            CurrentPosition.Y = e.Y
        Catch ex As Exception
        End Try

    End Sub

    Private Sub OnMouseMove(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove, TopBorder.MouseMove
        Try
            Select Case MouseButton
                Case Windows.Forms.MouseButtons.Left ' Zieht Form
                    ' The form turns semi-transparent only while being dragged; OnMouseUp sets it
                    ' back to opaque.
                    Me.Opacity = 0.6
                    ' Subtracting the stored offset keeps the grab point under the cursor, e.g.
                    ' pressed at (40,10) with the cursor now at screen (500,300) puts the form at
                    ' Left 460, Top 290.
                    Me.Top = Windows.Forms.Cursor.Position.Y - Me.CurrentPosition.Y
                    Me.Left = Windows.Forms.Cursor.Position.X - Me.CurrentPosition.X
                    Me.Update() 'Form aktuallisieren

                Case Windows.Forms.MouseButtons.None
                    Me.Update()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnMouseUp(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp, TopBorder.MouseUp
        Try
            Me.Opacity = 1
        Catch ex As Exception
        End Try
        ' Resetting the button ends the drag, so later moves with no button held no longer shift
        ' the form.
        MouseButton = Windows.Forms.MouseButtons.None
    End Sub

#End Region

#Region "FormButtons"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' End stops the process at once, so no code of this form runs after it.
            GC.Collect()
            End

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMax.Click
        Try

            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMin.Click
        Try
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNormalState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNormalState.Click
        Try
            Me.WindowState = FormWindowState.Normal
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try
            ' Opens the address with the system's default handler; any failure to launch it is
            ' swallowed.
            Process.Start("http://www.toolvendor.example")
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub tmrSystemUpTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSystemUpTime.Tick
        Try
            lblUpTime.Text = osinfo.OSUpTime
        Catch ex As Exception
            ' If reading OSUpTime throws, the label shows a dashed placeholder instead of stale
            ' text.
            lblUpTime.Text = "--:--:--:--:--"
        End Try
    End Sub
    Private Function WindowsStartTime() As DateTime
        WindowsStartTime = New DateTime
        Try
            Dim dt As DateTime = DateTime.Now
            ' TickCount is milliseconds since system start. For example, 3,600,000 gives a start
            ' time one hour before now. Read unsigned, it counts up to 49.7 days instead of turning
            ' negative after 24.9.
            Dim ts As TimeSpan = TimeSpan.FromMilliseconds(Environment.TickCount And &HFFFFFFFFL)
            ' Boot time is the current time minus the elapsed span.
            WindowsStartTime = dt - ts
            Return WindowsStartTime
        Catch ex As Exception
            ' On failure the start time equals now, which amounts to zero uptime.
            WindowsStartTime = DateTime.Now
            Return WindowsStartTime
        End Try
    End Function


    ' ----------- StartUps stoppen

    Private Sub readStartUpCurrentUser()
        ' The list is cleared first so that repeated reads do not add duplicate entries.
        StartUpCU.Clear()
        regShell = regKeyCU.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", False)
        For Each StartName As String In regShell.GetValueNames
            ' Skips the key's unnamed default value.
            If StartName <> "" Then
                Dim s As New MainForm.CUStartupPrograms
                Dim startPath As String = regShell.GetValue(StartName)
                ' path holds the value name and ExePath the command line stored under it.
                s.path = StartName
                s.ExePath = startPath
                Dim startValue As String = regShell.GetValue(StartName)
                startValue = startValue.ToLower
                ' And binds tighter than Or, so this reads as (contains ".exe" and not
                ' rem-prefixed) or starts with "rundll32". For example, "rem c:\a.exe" is inactive
                ' and "rundll32 x.dll,Run" is active.
                If startValue.ToLower.Contains(".exe") And Not Strings.Left(startValue, 3).ToLower = "rem" Or Strings.Left(startValue, 8) = "rundll32" Then
                    s.active = True
                Else
                    If startValue.ToLower.Contains(".vbs") And Not Strings.Left(startValue, 3).ToLower = "rem" Or Strings.Left(startValue, 8) = "rundll32" Then
                        s.active = True
                    Else
                        ' A rem-prefixed entry counts as disabled by this tool and enables the
                        ' restore button. Values with neither extension and no prefix, such as
                        ' "c:\tools\run.cmd", are inactive without enabling it.
                        If Strings.Left(startValue, 3).ToLower = "rem" Then
                            btnRestoreCU.Enabled = True
                            s.active = False
                        Else
                            s.active = False
                        End If
                    End If
                End If
                StartUpCU.Add(s)
            End If
        Next
        regShell.Close()
    End Sub

    ''' <summary>
    ''' Same classification as readStartUpCurrentUser, but over the local-machine Run key, filling
    ''' StartUpPLM and enabling btnRestoreLM.
    ''' </summary>
    Private Sub readStartUpLocalMachine()
        StartUpPLM.Clear()
        regShell = regKeyLM.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", False)
        For Each StartName As String In regShell.GetValueNames
            If StartName <> "" Then
                Dim startPath As String = regShell.GetValue(StartName)
                Dim s As New MainForm.LMStartupPrograms
                s.path = StartName
                s.ExePath = startPath
                Dim startValue As String = regShell.GetValue(StartName)
                startValue = startValue.ToLower
                If startValue.ToLower.Contains(".exe") And Not Strings.Left(startValue, 3).ToLower = "rem" Or Strings.Left(startValue, 8) = "rundll32" Then
                    s.active = True
                Else
                    If startValue.ToLower.Contains(".vbs") And Not Strings.Left(startValue, 3).ToLower = "rem" Or Strings.Left(startValue, 8) = "rundll32" Then
                        s.active = True
                    Else
                        If Strings.Left(startValue, 3).ToLower = "rem" Then
                            btnRestoreLM.Enabled = True
                            s.active = False
                        Else
                            s.active = False
                        End If
                    End If

                End If

                StartUpPLM.Add(s)
            End If

        Next
        regShell.Close()
    End Sub

    ''' <summary>
    ''' Returns True at the first entry in the requested state. With restore True it asks whether
    ''' any entry is rem-prefixed; with False, whether any is still unprefixed. For the values "rem
    ''' a.exe" and "b.exe", both calls return True. An empty key returns False. The restore button
    ''' is disabled first; only readStartUpLocalMachine turns it back on.
    ''' </summary>
    Private Function checkRegistryLocalMachine(ByVal restore As Boolean) As Boolean
        btnRestoreLM.Enabled = False
        regShell = regKeyLM.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", False)
        For Each StartName As String In regShell.GetValueNames
            If StartName <> "" Then
                Dim startValue As String = regShell.GetValue(StartName)
                startValue = startValue.ToLower
                If restore = True Then
                    If Strings.Left(startValue, 3) = "rem" Then
                        ' regShell is shared, so it is closed before the early return as well.
                        regShell.Close()
                        Return True
                    End If
                Else
                    If Not Strings.Left(startValue, 3) = "rem" Then
                        regShell.Close()
                        Return True
                    End If
                End If
            End If
        Next
        regShell.Close()
        Return False
    End Function

    ''' <summary>
    ''' Current-user counterpart of checkRegistryLocalMachine, clearing btnRestoreCU instead.
    ''' </summary>
    Private Function checkRegistryCurrentUser(ByVal restore As Boolean) As Boolean
        btnRestoreCU.Enabled = False
        regShell = regKeyCU.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", False)
        For Each StartName As String In regShell.GetValueNames
            If StartName <> "" Then
                Dim startValue As String = regShell.GetValue(StartName)
                startValue = startValue.ToLower
                If restore = True Then
                    If Strings.Left(startValue, 3) = "rem" Then
                        regShell.Close()
                        Return True
                    End If
                Else
                    If Not Strings.Left(startValue, 3) = "rem" Then
                        regShell.Close()
                        Return True
                    End If
                End If


            End If

        Next
        regShell.Close()
        Return False
    End Function

    Private Sub disableLocalMachine(ByVal disable As Boolean)
        ' Opened writable because values are rewritten in place.
        regShell = regKeyLM.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        For Each StartName As String In regShell.GetValueNames
            If StartName <> "" Then
                Dim startValue As String = regShell.GetValue(StartName)
                If disable = True Then
                    ' Disabling adds "rem " only to unprefixed values, so repeated calls do not
                    ' stack prefixes. This test uses the value as stored, not lowercased, unlike
                    ' the read and check routines.
                    If Not Strings.Left(startValue, 3) = "rem" Then regShell.SetValue(StartName, "rem " & startValue)
                Else
                    If Strings.Left(startValue, 3) = "rem" Then
                        ' Drops the three prefix letters and trims, which removes the space added
                        ' when disabling, e.g. "rem C:\a.exe" becomes "C:\a.exe".
                        regShell.SetValue(StartName, Strings.Right(startValue, startValue.Length - 3).Trim)
                    End If
                End If

            End If

        Next
        regShell.Close()
    End Sub

    Private Sub disableCurrentUser(ByVal disable As Boolean)
        ' Current-user counterpart of disableLocalMachine, with the same prefix rules.
        regShell = regKeyCU.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        For Each StartName As String In regShell.GetValueNames
            If StartName <> "" Then
                Dim startValue As String = regShell.GetValue(StartName)
                If disable = True Then
                    If Not Strings.Left(startValue, 3) = "rem" Then regShell.SetValue(StartName, "rem " & startValue)
                Else
                    If Strings.Left(startValue, 3) = "rem" Then
                        regShell.SetValue(StartName, Strings.Right(startValue, startValue.Length - 3).Trim)
                    End If
                End If

            End If

        Next
        regShell.Close()
    End Sub

End Class
