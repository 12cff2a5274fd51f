Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Menu controlled, timer code "

    Private Sub tmrTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTimer.Tick

        'Put the time into the label every time the timer ticks
        lblCurrentTime.Text = TimeOfDay

        'Add the date to the label
        lblCurrentDate.Text = Today

        'Do the alarm if necesary
        DoAlarm()

    End Sub

#End Region

#Region " Alarm code "

    ''' <summary>
    ''' The alarm, stopwatch and about panels share one spot, so the front one is the one shown.
    ''' </summary>
    Private Sub lnkAlarm_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAlarm.LinkClicked
        'Bring the group panel to the top
        grpAlarm.BringToFront()

    End Sub

    Private Sub lblAlarmOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAlarmOn.Click
        If lblAlarmOn.Text = "Alarm On" Then
            lblAlarmOn.Text = "Alarm Off"
            lblAlarmOn.ForeColor = Color.Maroon
        Else
            ' Only the length is checked, e.g. "12:30:00" is 8 characters.
            If Not txtAlarmTime.Text.Length = 8 Then
                'Needs to be at the format HH:MM:SS
                MsgBox("Please enter an alarm time in the format HH:MM:SS", MsgBoxStyle.Information)
            ElseIf chkAlarmVisual.Checked = True And txtAlarmMessage.Text = "" Then
                ' Visual alarm selected but no message entered
                MsgBox("You can't have a visual alarm without a message.", MsgBoxStyle.Exclamation, "WonkoTimer.NET")
            Else
                lblAlarmOn.Text = "Alarm On"
                lblAlarmOn.ForeColor = Color.DarkGreen
            End If
        End If

    End Sub

    Private Sub DoAlarm()
        ' The label text is the alarm state, so "Alarm On" must match exactly everywhere.
        If Not lblAlarmOn.Text = "Alarm On" Then Exit Sub
        'Compare the dates to see if the alarm is set to today
        'If it is set to today then compare the times
        If dtpDate.Text = lblCurrentDate.Text Then
            ' Text comparison in the alarm's HH:MM:SS form, which follows time order whatever the
            ' culture shows, so it fires on the first tick at or after the alarm time.
            If TimeOfDay.ToString("HH:mm:ss", Globalization.CultureInfo.InvariantCulture) >= txtAlarmTime.Text Then
                ' Switch off before the sound and message so later ticks, including those during
                ' the modal box, don't fire it again.
                lblAlarmOn.Text = "Alarm Off"
                lblAlarmOn.ForeColor = Color.Maroon
                'Audible
                If chkAlarmAudible.Checked = True Then
                    cSFX.sndPlaySound(Application.StartupPath & "\DRUMROLL", cSFX.SND_ASYNC)
                End If
                If chkAlarmVisual.Checked = True Then
                    MsgBox(txtAlarmMessage.Text, MsgBoxStyle.SystemModal Or MsgBoxStyle.Exclamation, "WonkoTimer.NET")
                End If
            End If
        End If
    End Sub

#End Region

#Region " Stopwatch code "

    Private Sub lnkStopwatch_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkStopwatch.LinkClicked
        'Bring the group panel to the top
        grpStopwatch.BringToFront()

    End Sub

    Private Sub cmdStopwatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStopwatch.Click
        ' The button caption is the running state.
        If cmdStopwatch.Text = "Start" Then
            cmdStopwatch.Text = "Stop"
            ' Reset is locked while running so the count can't be cleared mid-run.
            cmdReset.Enabled = False
            tmrStopwatch.Enabled = True
        Else
            cmdStopwatch.Text = "Start"
            tmrStopwatch.Enabled = False
            cmdReset.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The label text is the only store of the count, so it must stay a whole number for CLng.
    ''' </summary>
    Private Sub tmrStopwatch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStopwatch.Tick
        'Add a millisecond every tick
        lblStopwatch.Text = (CLng(lblStopwatch.Text) + 1).ToString
    End Sub

    Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        'reset the counter to 0
        lblStopwatch.Text = 0
        cmdReset.Enabled = False
    End Sub

#End Region

End Class
