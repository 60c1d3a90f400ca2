Imports NauticalCalculator.DateTimePickerControl

<Collection("ui")>
Public Class RiseSetTests

  ''' <summary>
  ''' Allows two minutes either way on the hhmm part and needs the same suffix: for "2346-" against
  ''' "2345-", Minutes gives 1426 and 1425, and both suffixes are "-".
  ''' </summary>
  Private Shared Sub AssertTime(ByVal cExpected As String, ByVal cShown As String)
    Assert.True(Math.Abs(Minutes(cExpected) - Minutes(cShown)) <= 2, "expected " & cExpected & ", shown " & cShown)
    Assert.Equal(cExpected.Substring(4), cShown.Substring(4))
  End Sub

  ''' <summary>Sets the position, zone and date as a user does, then presses Compute.</summary>
  Private Shared Sub Compute(ByVal frm As frmRiseSet, ByVal cLat As String, ByVal cLon As String, ByVal iLonEW As Integer,
                             ByVal cZone As String, ByVal bGMT As Boolean, ByVal dtDate As Date)
    ' Minutes are always zero here, and the latitude combo always takes its first item.
    frm.txtLatDeg.Text = cLat : frm.txtLatMin.Text = "0" : frm.cboLatNS.SelectedIndex = 0
    frm.txtLonDeg.Text = cLon : frm.txtLonMin.Text = "0" : frm.cboLonEW.SelectedIndex = iLonEW
    frm.chkGMT.Checked = bGMT
    frm.chkDST.Checked = False
    frm.cboTimeZone.SelectedItem = cZone
    Field(Of DatePicker)(frm, "_ctlDatePicker").Value = dtDate
    frm.butCalc.PerformClick()
  End Sub

  <Fact>
  Public Sub SampleValuesGiveTheSunAndMoonTimesOfTheDay()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmRiseSet = CType(OpenScreen("Sun/Moon Rise/Set...", frmHome), frmRiseSet)
    Try
      Run(Sub()
            ' The zone and date are set before the samples are loaded, and the times below are for
            ' 21 Jun 2026 in zone -4.
            frm.chkGMT.Checked = False
            frm.cboTimeZone.SelectedItem = "-4 Atlantic Time"
            Field(Of DatePicker)(frm, "_ctlDatePicker").Value = New Date(2026, 6, 21)
            frm.mnuEdit_Samples.PerformClick()
            AssertTime("1219", frm.lblSunTransit.Text)
            AssertTime("0542", frm.lblSunRise.Text)
            AssertTime("1857", frm.lblSunSet.Text)
            AssertTime("0518", frm.lblStartCivil.Text)
            AssertTime("1921", frm.lblEndCivil.Text)
            AssertTime("0449", frm.lblStartNaut.Text)
            AssertTime("1950", frm.lblEndNaut.Text)
            AssertTime("0419", frm.lblStartAstro.Text)
            AssertTime("2020", frm.lblEndAstro.Text)
            Assert.Equal({"Set", "Rise", "Set", "Set"}, {frm.lblMoonCaption1.Text, frm.lblMoonCaption2.Text, frm.lblMoonCaption3.Text, frm.lblMoonCaption4.Text})
            ' The moon set shown with "-" (23:46) and with "+" (00:20) agrees with dPrevSet and
            ' dNextSet in the ephemeris test below, and "----" with its dDateSet of -1.
            AssertTime("2346-", frm.lblMoonRiseSet1.Text)
            AssertTime("1207", frm.lblMoonRiseSet2.Text)
            Assert.Equal("----", frm.lblMoonRiseSet3.Text)
            AssertTime("0020+", frm.lblMoonRiseSet4.Text)

            ' GMT, then DST in the zone.
            frm.chkGMT.Checked = True
            ' Setting Checked from code raises no Click, so the handler is called by reflection to
            ' recompute.
            Calls(frm, "chkGMT_Click", frm.chkGMT, EventArgs.Empty)
            ' GMT is local time plus 4 hours here: 1219 becomes 1619.
            AssertTime("1619", frm.lblSunTransit.Text)
            AssertTime("0942", frm.lblSunRise.Text)
            AssertTime("2257", frm.lblSunSet.Text)
            frm.chkGMT.Checked = False
            frm.chkDST.Checked = True
            ' With DST on, zone -4 acts as -3, one hour later than standard: 1219 becomes 1319.
            Calls(frm, "chkGMT_Click", frm.chkGMT, EventArgs.Empty)
            AssertTime("1319", frm.lblSunTransit.Text)
            AssertTime("0642", frm.lblSunRise.Text)

            ' The > button moves to the next day and recomputes: the moon that rose on the 21st
            ' sets after midnight, then rises later than the day before.
            frm.butNext.PerformClick()
            Assert.Equal(New Date(2026, 6, 22), Field(Of DatePicker)(frm, "_ctlDatePicker").Value.Date)
            Assert.Equal({"Set", "Rise"}, {frm.lblMoonCaption2.Text, frm.lblMoonCaption3.Text})
            ' DST is still on, so the set shown as 0020+ the day before now reads 0120.
            AssertTime("0120", frm.lblMoonRiseSet2.Text)
            AssertTime("1358", frm.lblMoonRiseSet3.Text)
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub PolarDaysShowUpOrDownAndNoonNearTheDateLineComesFromTheNextDay()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmRiseSet = CType(OpenScreen("Sun/Moon Rise/Set...", frmHome), frmRiseSet)
    Try
      Run(Sub()
            ' Lat 70 and lon 25 with iLonEW 1 and zone +1 on the June solstice: the labels expect
            ' Up and Bright instead of clock times.
            Compute(frm, "70", "25", 1, "+1 Paris", False, New Date(2026, 6, 21))
            Assert.Equal({"Up", "Up", "Bright", "Bright", "Bright"}, {frm.lblSunRise.Text, frm.lblSunSet.Text, frm.lblStartCivil.Text, frm.lblEndNaut.Text, frm.lblStartAstro.Text})
            Compute(frm, "70", "25", 1, "+1 Paris", False, New Date(2026, 12, 21))
            Assert.Equal({"Down", "Down"}, {frm.lblSunRise.Text, frm.lblSunSet.Text})
            ' Sunrise and sunset read Down in December, yet civil twilight still starts and
            ' astronomical twilight still ends at clock times.
            AssertTime("0914", frm.lblStartCivil.Text)
            AssertTime("1631", frm.lblEndAstro.Text)

            ' 179 E in zone -11: local noon of the 21st is 00:06 UT on the 22nd.
            Compute(frm, "0", "179", 1, "-11 Samoa", False, New Date(2026, 6, 21))
            ' 13:06 on the 21st in zone -11 is 00:06 UT on the 22nd.
            AssertTime("1306", frm.lblSunTransit.Text)
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub BadEntryShowsTheFormsMessage()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmRiseSet = CType(OpenScreen("Sun/Moon Rise/Set...", frmHome), frmRiseSet)
    Try
      ' Latitude 95 is out of range, and Answering presses OK on the box the form shows.
      Dim shown As List(Of String) = Answering(Sub()
                                                 frm.txtLatDeg.Text = "95"
                                                 frm.butCalc.PerformClick()
                                               End Sub, DialogResult.OK)
      Assert.Equal({"Lat Degrees: " & vbCrLf & "Value must be between 0 and 89."}, shown)
      Run(Sub() Assert.Equal("", frm.lblSunRise.Text))
    Finally
      Close(frmHome)
    End Try
  End Sub
End Class

''' <summary>
''' These tests call clsEphemeris directly on the test thread, with no form and no Run.
''' </summary>
Public Class EphemerisTests

  <Fact>
  Public Sub MarkersTellUpAllDayDownAllDayAndNoCrossing()
    Dim eph As New clsEphemeris With {.TimeZone = 1}
    Dim udtSummer As clsEphemeris.RiseSetTimes = eph.GetRiseSet(clsEphemeris.ReturnType.AstroTwilight, 70, 25, New Date(2026, 6, 21))
    ' Both values are -2 in the summer twilight case, all four are -3 in the winter sunrise case,
    ' and a day with no moon set reads -1.
    Assert.Equal({-2.0, -2.0}, {udtSummer.dDateRise, udtSummer.dDateSet})
    Dim udtWinter As clsEphemeris.RiseSetTimes = eph.GetRiseSet(clsEphemeris.ReturnType.SunRiseSet, 70, 25, New Date(2026, 12, 21))
    Assert.Equal({-3.0, -3.0, -3.0, -3.0}, {udtWinter.dDateRise, udtWinter.dDateSet, udtWinter.dPrevRise, udtWinter.dNextSet})

    ' The moon set of the 21st at the sample position falls after midnight, on the 22nd.
    eph.TimeZone = -4
    Dim udtMoon As clsEphemeris.RiseSetTimes = eph.GetRiseSet(clsEphemeris.ReturnType.MoonRiseSet, 18.48737, -64.40238, New Date(2026, 6, 21))
    Assert.Equal(-1.0, udtMoon.dDateSet)
    ' Hours are decimals: 12.08 to 12.16 is about 12:05 to 12:10, and 0.3 to 0.38 is 00:18 to
    ' 00:23, the windows the screen test checks as 1207 and 0020+.
    Assert.InRange(udtMoon.dDateRise, 12.08, 12.16)
    Assert.InRange(udtMoon.dNextSet, 0.3, 0.38)
    Assert.InRange(udtMoon.dPrevSet, 23.72, 23.8)
  End Sub

  <Fact>
  Public Sub ReturnUtcWinsOverZoneAndDstAddsAnHour()
    Dim dtDate As New Date(2026, 6, 21)
    Dim eph As New clsEphemeris With {.TimeZone = -4, .DST = True, .ReturnUTC = True}
    Dim dUTC As Double = eph.GetSolarNoon(-64.40238, dtDate)
    Dim udtUTC As clsEphemeris.RiseSetTimes = eph.GetRiseSet(clsEphemeris.ReturnType.SunRiseSet, 18.48737, -64.40238, dtDate)
    eph.ReturnUTC = False
    ' With TimeZone -4 and DST on, the offset is -3, so local noon is UTC noon minus 3 hours. With
    ' ReturnUTC on, both were ignored.
    Assert.Equal(dUTC - 3, eph.GetSolarNoon(-64.40238, dtDate), 6)
    Dim udtLocal As clsEphemeris.RiseSetTimes = eph.GetRiseSet(clsEphemeris.ReturnType.SunRiseSet, 18.48737, -64.40238, dtDate)
    Assert.Equal(udtUTC.dDateRise - 3, udtLocal.dDateRise, 2)
    eph.TimeZone = 5.5
    eph.DST = False
    ' A half-hour zone without DST shifts the result by exactly 5.5 hours.
    Assert.Equal(dUTC + 5.5, eph.GetSolarNoon(-64.40238, dtDate), 6)
  End Sub

  <Fact>
  Public Sub NewAndFullMoonsOfAMonthInDateOrder()
    Dim eph As New clsEphemeris
    Dim audtPhases(2) As clsEphemeris.Phase
    ' The array has three elements, and the count returned is how many were filled. In May 2026
    ' all three are filled: full on the 1st and 31st, new on the 16th.
    Assert.Equal(3, eph.GetNewFullMoon(New Date(2026, 5, 1), audtPhases))
    Assert.Equal({New Date(2026, 5, 1), New Date(2026, 5, 16), New Date(2026, 5, 31)}, audtPhases.Select(Function(p) p.dtDate))
    Assert.Equal({2, 0, 2}, audtPhases.Select(Function(p) p.iPhase))

    eph.SetMoonPhaseMonthYear = New Date(2026, 5, 1)
    ' Each day's value is checked against the phase dates found above: day 1 is a full moon and
    ' day 16 a new one.
    Assert.InRange(eph.GetMoonPhase(1), 175, 179)
    Assert.InRange(eph.GetMoonPhase(16), 353, 357)
    Assert.InRange(eph.GetMoonPhase(24), 101, 105)

    ' Years at both ends of the calendar still give a month's phases.
    Assert.InRange(eph.GetNewFullMoon(New Date(1, 1, 1), audtPhases), 1, 3)
    Assert.InRange(eph.GetNewFullMoon(New Date(9999, 12, 1), audtPhases), 1, 3)
  End Sub
End Class
