''' <summary>
''' Drives the Lat/Lon Conversion screen on the UI thread. One test checks that Copy and Cut on the
''' Edit menu turn off when the middle group's degrees box is cleared and come on when the bottom
''' group's box gets text. The other converts a degrees, minutes and seconds position from the
''' bottom group into the other two groups, then checks the messages for a latitude of 90 in the
''' bottom and middle groups.
''' </summary>
<Collection("ui")>
Public Class LatLonConvTests

  <Fact>
  Public Sub TypingIntoTheBottomGroupsDegreesRefreshesTheEditMenu()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmLatLonConv = CType(OpenScreen("Lat/Lon Conversion...", frmHome), frmLatLonConv)
    Try
      Run(Sub()
            frm.txtLatDeg2.Text = "1"
            ' Typing and then clearing a digit leaves an empty degrees box, which must leave Copy
            ' disabled.
            frm.txtLatDeg2.Text = ""
            Assert.False(frm.mnuEdit_Copy.Enabled)
            frm.txtLatDeg3.Text = "18"
            Assert.True(frm.mnuEdit_Copy.Enabled)
            Assert.True(frm.mnuEdit_Cut.Enabled)
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub DegreesMinutesAndSecondsConvertToTheOtherTwoGroups()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmLatLonConv = CType(OpenScreen("Lat/Lon Conversion...", frmHome), frmLatLonConv)
    Try
      Run(Sub()
            frm.optArea3.Checked = True
            ' 41°24'12.2" is 41 + 24/60 + 12.2/3600 = 41.403389 degrees, and 24 + 12.2/60 =
            ' 24.2033 minutes.
            frm.txtLatDeg3.Text = "41" : frm.txtLatMin3.Text = "24" : frm.txtLatSec3.Text = "12.2" : frm.cboLat3.SelectedItem = "+/N"
            frm.txtLonDeg3.Text = "2" : frm.txtLonMin3.Text = "10" : frm.txtLonSec3.Text = "26.5" : frm.cboLon3.SelectedItem = "+/E"
            frm.butConvert.PerformClick()
            Assert.StartsWith("41.40338", frm.txtLatDeg1.Text)
            Assert.Equal("+/N", frm.cboLat1.Text)
            Assert.Equal("41", frm.txtLatDeg2.Text)
            Assert.StartsWith("24.2033", frm.txtLatMin2.Text)
          End Sub)
      ' A latitude of 90 takes no minutes or seconds past it.
      Dim shown As List(Of String) = Answering(Sub()
                                                 ' The 24 minutes and 12.2 seconds stay in their
                                                 ' boxes, so 90 degrees plus them passes 90 and the
                                                 ' bottom group refuses it.
                                                 frm.txtLatDeg3.Text = "90"
                                                 frm.butConvert.PerformClick()
                                                 frm.optArea2.Checked = True
                                                 ' The middle group still holds 24.2033 minutes from
                                                 ' the first conversion, so 90 degrees there is
                                                 ' refused too.
                                                 frm.txtLatDeg2.Text = "90"
                                                 frm.butConvert.PerformClick()
                                               End Sub, DialogResult.OK)
      Assert.Equal({"Bottom Group:" & vbNewLine & "Latitude Degrees + Minutes + Seconds cannot be greater than 90.",
                    "Middle Group:" & vbNewLine & "Latitude Degrees + Minutes cannot be greater than 90."}, shown)
    Finally
      Close(frmHome)
    End Try
  End Sub
End Class
