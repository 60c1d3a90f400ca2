''' <summary>
''' Opens the Chronometer screen as a new user and drives its alarm and elapsed-time features
''' through the menus, calling the private one-second tick handler directly instead of waiting on
''' the timer. Each test first waits until the screen is the active form. In Finally, each test
''' clears the alarm or trip start through the menu, even when an assertion has failed.
''' </summary>
<Collection("ui")>
Public Class TimerTests

  <Fact>
  Public Sub DueAlarmSoundsShowsTheCancelMessageAndAKeyCancelsIt()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmTimer = CType(OpenScreen("Chronometer...", frmHome), frmTimer)
    Try
      ActiveAfterWait(frm)
      Run(Sub()
            frm.mnuEdit_Alarm_Set.PerformClick()
            Dim dtAlarm As Date = Now.ToUniversalTime.AddMinutes(2)
            Field(Of DateTimePickerControl.DatePicker)(frm, "_ctlDatePicker").Value = dtAlarm.Date
            frm.txtTime.Text = Format(dtAlarm, "HHmm")
            ' The Set button takes the focus as the user clicks it.
            frm.butAlarmSet.Focus()
            frm.butAlarmSet.PerformClick()
            Assert.NotEqual("", frm.lblAlarmTime.Text)
            Assert.False(frm.lblUseButMsg.Visible)

            ' The alarm comes due.
            frm.GetType().GetField("m_dtAlarmTime", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, Now.ToUniversalTime.AddSeconds(-1))
            For i As Integer = 1 To 4
              Calls(frm, "tmr1Sec_Tick", frm.tmr1Sec, EventArgs.Empty)
            Next
            Assert.True(frm.lblUseButMsg.Visible)
            Assert.Equal("Navigator button cancels alarm", frm.lblUseButMsg.Text)

            ' Return, as a key press arrives through the message loop, reaches the form even though
            ' the hidden Set button had the focus.
            SendKeys.Send("{ENTER}")
          End Sub)
      ' The pause gives the message loop time to deliver the key.
      Threading.Thread.Sleep(300)
      Run(Sub()
            Assert.False(frm.lblUseButMsg.Visible)
            Assert.False(frm.lblAlarm.Visible)
          End Sub)
    Finally
      Run(Sub() frm.mnuEdit_Alarm_Clear.PerformClick())
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub ElapsedTimeRunsFromTheTripStartAndStaysBlankWhileTheStartIsEdited()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmTimer = CType(OpenScreen("Chronometer...", frmHome), frmTimer)
    Try
      ActiveAfterWait(frm)
      Run(Sub()
            frm.mnuEdit_Elapsed_Reset.PerformClick()
            Calls(frm, "tmr1Sec_Tick", frm.tmr1Sec, EventArgs.Empty)
            Assert.NotEqual("", frm.lblElapsed.Text)
            frm.mnuEdit_Trip_Set.PerformClick()
            Calls(frm, "tmr1Sec_Tick", frm.tmr1Sec, EventArgs.Empty)
            Assert.Equal("", frm.lblElapsed.Text)

            Dim dtStart As Date = Now.ToUniversalTime.AddHours(-1)
            Field(Of DateTimePickerControl.DatePicker)(frm, "_ctlDatePicker").Value = dtStart.Date
            frm.txtTime.Text = Format(dtStart, "HHmm")
            frm.butTripSet.PerformClick()
            Calls(frm, "tmr1Sec_Tick", frm.tmr1Sec, EventArgs.Empty)
            ' The trip started one hour ago, so the label parses to about 3600 seconds, with a
            ' second of slack each way.
            Assert.InRange(TimeSpan.Parse(frm.lblElapsed.Text).TotalSeconds, 3599, 3601)
          End Sub)
    Finally
      Run(Sub() frm.mnuEdit_Trip_Clear.PerformClick())
      Close(frmHome)
    End Try
  End Sub
End Class
