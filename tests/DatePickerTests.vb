Imports NauticalCalculator.DateTimePickerControl

''' <summary>
''' Every class in the "ui" collection shares one xUnit collection, so these tests run one after
''' another and never drive the forms at the same time.
''' </summary>
<Collection("ui")>
Public Class DatePickerTests

  ''' <summary>
  ''' Opens the picker's calendar as a click on its arrow does, moves it a day on with the Right key
  ''' as a key press arrives, then closes it as a click on that day does.
  ''' </summary>
  Private Shared Sub PickNextDay(ByVal frm As Form, ByVal picker As DatePicker)
    ' SendKeys types into whichever window is active, so the form has to be in front before the
    ' calendar opens.
    ActiveAfterWait(frm)
    ' When the calendar opens and DropDown fires, DatePicker sets m_bDroppedDown, so its later
    ' OnGotFocus raises CloseUp.
    Run(Sub() Calls(picker, "DropDownMonthCalendar"))
    ' Each pause lets the message loop handle the step just queued before the next one starts.
    Threading.Thread.Sleep(200)
    Run(Sub() SendKeys.Send("{RIGHT}"))
    Threading.Thread.Sleep(200)
    ' As the calendar closes, the picker takes the focus back, and DatePicker's OnGotFocus turns
    ' that into a CloseUp.
    Run(Sub() Calls(picker, "HideMonthCalendar"))
    Threading.Thread.Sleep(200)
  End Sub

  <Fact>
  Public Sub EtaCountsFromMidnightOfThePickedDate()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmETEETA = CType(OpenScreen("ETE and ETA...", frmHome), frmETEETA)
    Try
      Dim picker As DatePicker = Field(Of DatePicker)(frm, "_ctlDatePicker")
      ' DatePicker's constructor starts Value at Date.Today, so the expected value is the next day
      ' at 00:00 with no time of day.
      Dim dtPicked As Date = picker.Value.Date.AddDays(1)
      PickNextDay(frm, picker)
      Run(Sub()
            ' This compares the whole Value, time included, so it passes only if picking a day
            ' kept the value at midnight.
            Assert.Equal(dtPicked, picker.Value)
            frm.txtDistance.Text = "45"
            frm.txtSpeed.Text = "6"
            frm.txtTime.Text = "2130"
            frm.butCalc.PerformClick()
            ' 45 at 6 takes 7.5 hours, which shows as 7 hours, 30 minutes.
            Assert.Equal("7 hours, 30 minutes", frm.lblETE.Text)
            ' 2130 plus 7:30 is 0500, past midnight, so the ETA falls on the day after the picked
            ' one and is written dd-MMM-yyyy.
            Assert.Equal(Format(dtPicked.AddDays(1), "dd-MMM-yyyy") & ", 0500", frm.lblETA.Text)
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub RiseSetChecksItsEntriesAgainOnceTheCalendarHasClosed()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmRiseSet = CType(OpenScreen("Sun/Moon Rise/Set...", frmHome), frmRiseSet)
    Try
      Run(Sub() frm.txtLatDeg.Text = "10")
      PickNextDay(frm, Field(Of DatePicker)(frm, "_ctlDatePicker"))
      Dim shown As List(Of String) = Answering(Sub()
                                                 frm.txtLatDeg.Text = "95"
                                                 frm.butCalc.PerformClick()
                                               End Sub, DialogResult.OK)
      ' 95 is outside 0 to 89, so the only message is the latitude one, even though the calendar
      ' has been open and closed.
      Assert.Equal({"Lat Degrees: " & vbCrLf & "Value must be between 0 and 89."}, shown)
    Finally
      ' A valid latitude goes back in before the screens are closed.
      Run(Sub() frm.txtLatDeg.Text = "10")
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub DateShowsInTheColourSchemesColours()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmETEETA = CType(OpenScreen("ETE and ETA...", frmHome), frmETEETA)
    Try
      ' Home, a dark scheme, then the screen again, as a user chooses them.
      Run(Sub()
            CalcItem(frm, "Home...").PerformClick()
            frmHome.Activate()
          End Sub)
      ActiveAfterWait(frmHome)
      Run(Sub()
            ' The WB scheme is expected to give the picker a black BackColor.
            frmHome.mnuSettings_Color_WB.PerformClick()
            CalcItem(frmHome, "ETE and ETA...").PerformClick()
          End Sub)
      ActiveAfterWait(frm)
      Run(Sub()
            Dim picker As DatePicker = Field(Of DatePicker)(frm, "_ctlDatePicker")
            Assert.Equal(Color.Black, picker.BackColor)
            Using bmp As New Bitmap(picker.Width, picker.Height)
              picker.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
              Dim colours As New List(Of Integer)
              ' Only the date area is scanned, along the middle row: OnPaint fills the client
              ' width less the arrow's scroll-bar width, inset by 2. For a 100-pixel picker with a
              ' 17-pixel bar, that is x 2 to 80, and the scan covers 3 to 80.
              For x As Integer = 3 To picker.Width - SystemInformation.VerticalScrollBarWidth - 3
                colours.Add(bmp.GetPixel(x, picker.Height \ 2).ToArgb())
              Next
              ' A black first pixel shows that OnPaint filled over the window colour the base
              ' picker paints.
              Assert.Equal(Color.Black.ToArgb(), colours(0))
              ' At least one bright pixel shows the text was drawn in the scheme's light
              ' ForeColor.
              Assert.Contains(colours, Function(c) Color.FromArgb(c).GetBrightness() > 0.5)
            End Using
            ' The scheme is kept in the registry from one start to the next, so the default BW
            ' goes back for later tests.
            frmHome.mnuSettings_Color_BW.PerformClick()
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub
End Class
