<Collection("ui")>
Public Class LatLonConvTests

  <Fact>
  Public Sub TypingIntoTheBottomGroupsDegreesRefreshesTheEditMenu()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmLatLonConv = CType(OpenScreen("Lat/Lon Conversion...", frmHome), frmLatLonConv)
    Try
      Run(Sub()
            frm.txtLatDeg2.Text = "1"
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
End Class
