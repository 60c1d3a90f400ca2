''' <summary>
''' One test for each calculator screen's job: the boxes filled and Compute pressed as a user does,
''' then the result labels read.
''' </summary>
<Collection("ui")>
Public Class ScreenTests

  <Fact>
  Public Sub TimeCalcsAddsHoursAndMinutesToA24HourTime()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmTimeConversion = CType(OpenScreen("Time Calcs and Conversion...", frmHome), frmTimeConversion)
    Try
      Run(Sub()
            frm.optEntry24Hour.Checked = True
            frm.optTo24Hour.Checked = True
            ' 1435 plus 2 h 40 min gives 1715, and optPlus supplies the sign.
            frm.txtHours.Text = "1435"
            frm.optPlus.Checked = True
            frm.txtChangeHours.Text = "2"
            frm.txtChangeMinutes.Text = "40"
            frm.butCalc.PerformClick()
            Assert.Equal("1715", frm.lblResultLocal.Text)

            ' 2:05 PM goes over to 24-hour entry as 1405, and 235 back as 02:35 AM.
            frm.optEntry12Hour.Checked = True
            ' Index 1 of cboAMPM is PM here, since 2:05 comes back as 1405.
            frm.txtHours.Text = "2" : frm.txtMinutes.Text = "5" : frm.cboAMPM.SelectedIndex = 1
            frm.optEntry24Hour.Checked = True
            Assert.Equal("1405", frm.txtHours.Text)
            ' A three-digit entry reads as hmm: 235 becomes 02 hours, 35 minutes, AM.
            frm.txtHours.Text = "235"
            frm.optEntry12Hour.Checked = True
            Assert.Equal({"02", "35", "AM"}, {frm.txtHours.Text, frm.txtMinutes.Text, frm.cboAMPM.Text})
            frm.optEntry24Hour.Checked = True
            ' 1275 has 75 minutes, which the range check refuses when Compute is pressed below.
            frm.txtHours.Text = "1275"
          End Sub)
      ' The message box is modal, so Answering's timer ticks inside the box's own message loop,
      ' records its text and closes it with OK.
      Assert.Equal({"A time must be entered in the range 0000-2359."}, Answering(Sub() frm.butCalc.PerformClick(), DialogResult.OK))
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub DistanceUnitsConvertsAStatuteMile()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmUnitConversion = CType(OpenScreen("Distance Units Conversion...", frmHome), frmUnitConversion)
    Try
      Run(Sub()
            frm.txtDistance.Text = "1"
            frm.cboFromUnits.SelectedItem = "SM"
            frm.butCalc.PerformClick()
            ' One statute mile is 1,760 yards and 5,280 feet. At 6 feet to the fathom, that is 880
            ' fathoms, and the labels use group separators.
            Assert.Equal({"1,760", "5,280", "880"}, {frm.lblYards.Text, frm.lblFeet.Text, frm.lblFathoms.Text})
            ' The samples are 1 SM, with SM already chosen.
            frm.mnuEdit_Samples.PerformClick()
            Assert.Equal("1,760", frm.lblYards.Text)
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub BearingAndDistanceBetweenTwoCoordinatesAcrossTheDateLine()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmTwoCoord = CType(OpenScreen("Brg/Dist between 2 Coords...", frmHome), frmTwoCoord)
    Try
      Run(Sub()
            ' The two points lie on either side of the 180th meridian, 175°30' E and 165°20' W,
            ' and the bearing of 046 expected below is the short way across it.
            frm.txtLatDeg1.Text = "05" : frm.txtLatMin1.Text = "30.000" : frm.cboLat1.SelectedItem = "S"
            frm.txtLonDeg1.Text = "175" : frm.txtLonMin1.Text = "30.000" : frm.cboLon1.SelectedItem = "E"
            frm.txtLatDeg2.Text = "12" : frm.txtLatMin2.Text = "45.500" : frm.cboLat2.SelectedItem = "N"
            frm.txtLonDeg2.Text = "165" : frm.txtLonMin2.Text = "20.000" : frm.cboLon2.SelectedItem = "W"
            frm.butCalc.PerformClick()
            Assert.Equal({"046", "1,583.0"}, {frm.lblBrg.Text, frm.lblDst.Text})
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub SetAndDriftFromTheSamplesIsPastedIntoCourseToSteer()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmSetDrift = CType(OpenScreen("Set and Drift...", frmHome), frmSetDrift)
    Try
      Run(Sub()
            frm.mnuEdit_Samples.PerformClick()
            frm.butCalc.PerformClick()
            Assert.Equal({"285", "2.0"}, {frm.lblSet.Text, frm.lblDrift.Text})
            frm.mnuEdit_CopySetDrift.PerformClick()
            ' CalcItem reads the Computations menu of the current screen, so Course to Steer is
            ' opened from Set and Drift while the copied values are held.
            CalcItem(frm, "Course to Steer...").PerformClick()
            ' Single fails unless exactly one Course to Steer form is open.
            Dim frmCts As frmCrsToSteer = Application.OpenForms.OfType(Of frmCrsToSteer).Single()
            frmCts.mnuEdit_PasteSetDrift.PerformClick()
            Assert.Equal({"285", "2.0"}, {frmCts.txtSet.Text, frmCts.txtDrift.Text})
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub CourseToSteerAllowsForTheCurrent()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmCrsToSteer = CType(OpenScreen("Course to Steer...", frmHome), frmCrsToSteer)
    Try
      Run(Sub()
            frm.txtCMG.Text = "045"
            frm.txtSpeed.Text = "6"
            frm.txtSet.Text = "310"
            frm.txtDrift.Text = "2.5"
            frm.butCalc.PerformClick()
            Assert.Equal({"070", "5.2"}, {frm.lblCTS.Text, frm.lblSMG.Text})
            ' A 1-knot speed with a 2.5-knot current setting 135 cannot make good 045, so Compute
            ' refuses with a message.
            frm.txtSpeed.Text = "1"
            frm.txtSet.Text = "135"
          End Sub)
      ' This message joins the field name and the text with vbCr alone, not vbCrLf.
      Assert.Equal({"Drift:" & vbCr & "The current is too strong for the planned speed to make good the desired course."},
                   Answering(Sub() frm.butCalc.PerformClick(), DialogResult.OK))
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub LatLonFromCoordBearingAndDistance()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmCoordBrgDist = CType(OpenScreen("Lat/Lon from Coord/Brg/Dist...", frmHome), frmCoordBrgDist)
    Try
      Run(Sub()
            frm.txtLatDeg1.Text = "50" : frm.txtLatMin1.Text = "00.000" : frm.cboLat1.SelectedItem = "N"
            frm.txtLonDeg1.Text = "005" : frm.txtLonMin1.Text = "00.000" : frm.cboLon1.SelectedItem = "W"
            frm.txtBearing.Text = "045"
            frm.txtDistance.Text = "120"
            frm.butCalc.PerformClick()
            ' 120 miles on 045 from 50° N 5° W, with hemisphere letters leading and minutes to
            ' three decimals.
            Assert.Equal({"N51°23.558", "W002°44.006"}, {frm.lblLat.Text, frm.lblLon.Text})
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub DistanceToHorizonAndFeatureInMixedUnits()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmDistHoriz = CType(OpenScreen("Distance to Horizon/Feature...", frmHome), frmDistHoriz)
    Try
      Run(Sub()
            ' Observer height is in feet and feature height in meters, so each is read with its
            ' own unit.
            frm.txtObsElev.Text = "9"
            frm.cboElevUnits.SelectedItem = "Feet"
            frm.txtFeatureHeight.Text = "25"
            frm.cboFeatureUnits.SelectedItem = "Meters"
            frm.butCalc.PerformClick()
            Assert.Equal({"3.51", "14.11"}, {frm.lblDistHor.Text, frm.lblDistFeature.Text})
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub DistanceAndSpeedSolvesForEither()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmDistSpeed = CType(OpenScreen("Distance and Speed...", frmHome), frmDistSpeed)
    Try
      Run(Sub()
            frm.optDistance.Checked = True
            frm.txtValue.Text = "6.5"
            frm.txtHours.Text = "2"
            frm.txtMinutes.Text = "30"
            frm.butCalc.PerformClick()
            ' 6.5 knots for 2.5 hours gives 16.25.
            Assert.Equal("16.25", frm.lblResults.Text)
            frm.optSpeed.Checked = True
            frm.txtValue.Text = "40"
            frm.txtHours.Text = "5"
            frm.txtMinutes.Text = "20"
            frm.butCalc.PerformClick()
            ' 40 miles in 5 h 20 min (5.333 h) gives 7.5 knots.
            Assert.Equal("7.5", frm.lblResults.Text)
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub CoordinateCopiedInLatLonConversionPastesIntoLatLonFromCoordBrgDist()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmLatLonConv = CType(OpenScreen("Lat/Lon Conversion...", frmHome), frmLatLonConv)
    Try
      Run(Sub()
            frm.optArea2.Checked = True
            ' The second entry area takes degrees and decimal minutes, with signs chosen as -/S
            ' and +/E.
            frm.txtLatDeg2.Text = "33" : frm.txtLatMin2.Text = "51.408" : frm.cboLat2.SelectedItem = "-/S"
            frm.txtLonDeg2.Text = "151" : frm.txtLonMin2.Text = "12.918" : frm.cboLon2.SelectedItem = "+/E"
            frm.mnuEdit_CopyCoord.PerformClick()
            CalcItem(frm, "Lat/Lon from Coord/Brg/Dist...").PerformClick()
            Dim frmCbd As frmCoordBrgDist = Application.OpenForms.OfType(Of frmCoordBrgDist).Single()
            frmCbd.mnuEdit_PasteCoord.PerformClick()
            ' The pasted coordinate comes back with hemisphere letters alone and minutes to five
            ' decimals.
            Assert.Equal({"S", "33", "51.40800", "E", "151", "12.91800"},
                         {frmCbd.cboLat1.Text, frmCbd.txtLatDeg1.Text, frmCbd.txtLatMin1.Text,
                          frmCbd.cboLon1.Text, frmCbd.txtLonDeg1.Text, frmCbd.txtLonMin1.Text})
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub BeaufortShowsTheForceTappedInTheTable()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmBeaufort = CType(OpenScreen("Beaufort Scale...", frmHome), frmBeaufort)
    Try
      ' A tap in row 4 (y 89 to 101), as the mouse's messages arrive.
      Run(Sub()
            ' &H201 and &H202 are the Windows left-button down and up messages. wParam 1 marks the
            ' left button, and lParam packs y 95 in its high word and x 100 in its low word.
            For Each iMsg As Integer In {&H201, &H202}
              Calls(frm, "WndProc", Message.Create(frm.Handle, iMsg, New IntPtr(1), New IntPtr((95 << 16) Or 100)))
            Next
            ' Update makes the form paint any invalidated area before the labels are read.
            frm.Update()
            Assert.Equal("Force 4", frm.lblForce.Text)
            Assert.Equal("Small waves, becoming larger; fairly frequent white horses.", frm.lblCharacteristic.Text)
          End Sub)
    Finally
      ' The Beaufort form is closed on its own before the home screen.
      Run(Sub() frm.Close())
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub AboutShowsNotRegisteredWithNoKeyStored()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmAbout = CType(OpenScreen("About...", frmHome), frmAbout)
    Try
      ' NewUser deleted the settings key and the trial file, so no serial is stored.
      Run(Sub() Assert.Equal("Serial Num: (Not registered)", frm.lblSerialNum.Text))
    Finally
      Run(Sub() frm.Close())
      Close(frmHome)
    End Try
  End Sub
End Class
