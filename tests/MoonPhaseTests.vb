''' <summary>
''' Opens the Moon Phase screen from the main menu as a new user and checks the new and full moons
''' it lists for a month, how the month and year buttons move the calendar, and that the screen
''' still paints after a caution or an error. Phases reads the form's private phase arrays by
''' reflection, and Paint runs the form's paint handler into an off-screen bitmap, so every step is
''' checked on the UI thread without drawing to the screen.
''' </summary>
<Collection("ui")>
Public Class MoonPhaseTests

  Private Shared Function Phases(ByVal frm As frmMoonPhase, ByVal cWhich As String) As String()
    ' cWhich picks the list: "Curr" reads m_audtCurrPhases and m_iCurrPhaseCount, and the count
    ' limits how much of the array is read.
    Dim audt() As clsEphemeris.Phase = Field(Of clsEphemeris.Phase())(frm, "m_audt" & cWhich & "Phases")
    Dim iCount As Integer = Field(Of Integer)(frm, "m_i" & cWhich & "PhaseCount")
    Return audt.Take(iCount).Select(Function(p) p.dtDate.ToString("dd MMM yyyy") & If(p.iPhase = 2, " full", " new")).ToArray()
  End Function

  ''' <summary>Paints the calendar as the screen does, into a bitmap.</summary>
  Private Shared Sub Paint(ByVal frm As frmMoonPhase)
    Using bmp As New Bitmap(frm.Width, frm.Height), g As Graphics = Graphics.FromImage(bmp)
      Calls(frm, "frmMoonPhase_Paint", frm, New PaintEventArgs(g, frm.ClientRectangle))
    End Using
  End Sub

  <Fact>
  Public Sub MonthShowsItsNewAndFullMoonsAndTheButtonsMoveTheCalendar()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmMoonPhase = CType(OpenScreen("Moon Phase...", frmHome), frmMoonPhase)
    Try
      Run(Sub()
            frm.txtYear.Text = "2026"
            ' Index 4 gives May here, since May 2026's phases are expected next.
            frm.cboMonth.SelectedIndex = 4
            Assert.Equal({"01 May 2026 full", "16 May 2026 new", "31 May 2026 full"}, Phases(frm, "Curr"))
            Paint(frm)

            frm.cboMonth.SelectedIndex = 1
            frm.butMonthPrev.PerformClick()
            Assert.Equal({"03 Jan 2026 full", "18 Jan 2026 new"}, Phases(frm, "Curr"))
            Assert.Equal("01 Feb 2026 full", Phases(frm, "Next")(0))
            ' Going back from January wraps to December of the year before, so the year box drops
            ' to 2025 and the next-month list becomes January 2026's.
            frm.butMonthPrev.PerformClick()
            Assert.Equal("Dec", frm.cboMonth.Text)
            Assert.Equal("2025", frm.txtYear.Text)
            Assert.Equal(Phases(frm, "Next"), {"03 Jan 2026 full", "18 Jan 2026 new"})
            Paint(frm)
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub

  <Fact>
  Public Sub YearOutsideTheTablesIsCautionedOnceAndStillDrawn()
    Dim frmHome As frmMain = Nothing
    Dim frm As frmMoonPhase = CType(OpenScreen("Moon Phase...", frmHome), frmMoonPhase)
    Try
      Run(Sub() frm.txtYear.Text = "1650")
      ' Two clicks move 1650 to 1652, yet the caution box is expected only once.
      Dim shown As List(Of String) = Answering(Sub()
                                                 frm.butYearNext.PerformClick()
                                                 frm.butYearNext.PerformClick()
                                               End Sub, DialogResult.OK)
      Assert.Equal({"Use dates before 1700 or beyond 2300 with caution."}, shown)
      Run(Sub()
            Assert.Equal("1652", frm.txtYear.Text)
            Assert.NotEmpty(Phases(frm, "Curr"))
            Paint(frm)
            frm.txtYear.Text = "-5"
          End Sub)
      shown = Answering(Sub() frm.butYearNext.PerformClick(), DialogResult.OK)
      Assert.Equal({"Year must be a positive numeric value."}, shown)
      Run(Sub() Paint(frm))
    Finally
      Close(frmHome)
    End Try
  End Sub
End Class
