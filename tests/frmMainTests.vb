''' <summary>
''' Drives frmMain as the program creates it: its Private handlers are invoked by reflection.
''' </summary>
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' A new form per test, released in Dispose, so handler state never carries over between tests.
    ''' </summary>
    Private ReadOnly f As New frmMain()

    Public Sub New()
        ' The date picker has its text only once the window is shown.
        f.Show()
    End Sub

    ''' <summary>
    ''' When e is omitted the handler gets EventArgs.Empty, and the sender is always Nothing. If the
    ''' name is misspelt, GetMethod returns Nothing and the Invoke line throws.
    ''' </summary>
    Private Sub Raise(ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs the handler while a timer closes each message box it shows, and returns their messages
    ''' (msgbox_text is where Mono's message box form keeps its text).
    ''' </summary>
    Private Function Boxes(ByVal handler As String) As List(Of String)
        Dim shown As New List(Of String)
        ' A modal message box blocks Raise. This WinForms timer still ticks inside the box's own
        ' message loop, closing one box per tick and recording its text in order.
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms
                                        If box IsNot f Then
                                            shown.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                            box.Close()
                                            ' Leaving the loop after one Close avoids enumerating
                                            ' OpenForms after it has changed.
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Raise(handler)
        ' Stopping only after the handler returns means every box it raised has been closed.
        closer.Stop()
        Return shown
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    <Fact>
    Public Sub TickShowsTimeOfDayAndToday()
        Dim before As String = CStr(TimeOfDay)
        Raise("tmrTimer_Tick")
        ' The time is read before and after the tick, so crossing a second boundary during the
        ' call still passes.
        Assert.Contains(f.lblCurrentTime.Text, {before, CStr(TimeOfDay)})
        Assert.Equal(CStr(Today), f.lblCurrentDate.Text)
    End Sub

    <Fact>
    Public Sub LinksBringTheirPanelsToTheFront()
        ' Child index 0 is the front of the z-order, so each link click must move its group box
        ' there.
        Assert.Equal(0, f.Controls.GetChildIndex(f.grpAbout))
        Raise("lnkAlarm_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.Equal(0, f.Controls.GetChildIndex(f.grpAlarm))
        Raise("lnkStopwatch_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.Equal(0, f.Controls.GetChildIndex(f.grpStopwatch))
    End Sub

    <Fact>
    Public Sub AlarmArmsOnlyWithAFullTimeAndAVisualMessage()
        ' A one-digit hour is refused even though the time is otherwise valid. "01:30:00" passes
        ' the format check, and the empty message is then refused instead.
        f.txtAlarmTime.Text = "1:30:00"
        f.txtAlarmMessage.Text = "Wake up"
        Assert.Equal({"Please enter an alarm time in the format HH:MM:SS"}, Boxes("lblAlarmOn_Click"))
        Assert.Equal("Alarm Off", f.lblAlarmOn.Text)
        f.txtAlarmTime.Text = "01:30:00"
        f.txtAlarmMessage.Text = ""
        Assert.Equal({"You can't have a visual alarm without a message."}, Boxes("lblAlarmOn_Click"))
        Assert.Equal("Alarm Off", f.lblAlarmOn.Text)
        f.txtAlarmMessage.Text = "Wake up"
        Raise("lblAlarmOn_Click")
        Assert.Equal("Alarm On", f.lblAlarmOn.Text)
        Assert.Equal(Color.DarkGreen, f.lblAlarmOn.ForeColor)
        Raise("lblAlarmOn_Click")
        Assert.Equal("Alarm Off", f.lblAlarmOn.Text)
        Assert.Equal(Color.Maroon, f.lblAlarmOn.ForeColor)
    End Sub

    <Fact>
    Public Sub AlarmFiresOnItsDayOnceItsTimeIsPast()
        f.txtAlarmTime.Text = "23:59:59"
        f.txtAlarmMessage.Text = "Wake up"
        Raise("lblAlarmOn_Click")
        ' ko-KR shows the time as e.g. "오후 3:04:05", which sorts after any HH:MM:SS text.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Under ko-KR the time text sorts after "23:59:59". A text comparison would fire the alarm
        ' here, so the empty box list and the still-armed alarm show it did not.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Assert.Empty(Boxes("tmrTimer_Tick"))
        Assert.Equal(f.dtpDate.Text, f.lblCurrentDate.Text)
        Threading.Thread.CurrentThread.CurrentCulture = culture
        Assert.Equal("Alarm On", f.lblAlarmOn.Text)
        f.txtAlarmTime.Text = "00:00:00"
        ' 00:00:00 is already past, but the date is tomorrow, so the alarm stays on. Once the date
        ' is today, one tick shows the message once and disarms it.
        f.dtpDate.Value = Today.AddDays(1)
        Raise("tmrTimer_Tick")
        Assert.Equal("Alarm On", f.lblAlarmOn.Text)
        f.dtpDate.Value = Today
        Assert.Equal({"Wake up"}, Boxes("tmrTimer_Tick"))
        Assert.Equal("Alarm Off", f.lblAlarmOn.Text)
    End Sub

    <Fact>
    Public Sub AudibleAlarmPlaysAndSwitchesOff()
        f.chkAlarmVisual.Checked = False
        f.chkAlarmAudible.Checked = True
        f.txtAlarmTime.Text = "00:00:00"
        Raise("lblAlarmOn_Click")
        ' Raise is used rather than Boxes, so any message box here would block the test. The
        ' audible alarm must fire and disarm without one.
        Raise("tmrTimer_Tick")
        Assert.Equal("Alarm Off", f.lblAlarmOn.Text)
    End Sub

    <Fact>
    Public Sub StopwatchCountsWhileRunningAndResets()
        Raise("cmdStopwatch_Click")
        Assert.Equal("Stop", f.cmdStopwatch.Text)
        Assert.False(f.cmdReset.Enabled)
        ' Ticks are raised directly, so the count is exactly 2 regardless of the timer's interval.
        Raise("tmrStopwatch_Tick")
        Raise("tmrStopwatch_Tick")
        Assert.Equal("2", f.lblStopwatch.Text)
        Raise("cmdStopwatch_Click")
        Assert.Equal("Start", f.cmdStopwatch.Text)
        Assert.True(f.cmdReset.Enabled)
        ' Reset is only enabled while stopped, and it zeroes the count and disables itself again.
        Raise("cmdReset_Click")
        Assert.Equal("0", f.lblStopwatch.Text)
        Assert.False(f.cmdReset.Enabled)
    End Sub

End Class
