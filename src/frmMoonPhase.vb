Imports System.Drawing
Imports System.Reflection
Imports HelpEx

Public Class frmMoonPhase

#Region "Constants"
	''' <summary>
	''' The grid starts just below the selector row, which runs from 26 to 47. CheckYear also uses
	''' this value as the top of its repaint area.
	''' </summary>
	Const m_iTOP As Integer = 51		' Top of Month/Year selector
#End Region

#Region "Module-level Variables"
	''' <summary>
	''' Starting at -1 means the first Activated always applies the colours.
	''' </summary>
	Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE	' Pick up change of colour settings
	''' <summary>
	''' This stays True until Load has set both month and year, so setting the combo index there
	''' does not compute phases with an empty year.
	''' </summary>
	Private m_bSuppress As Boolean = True			' TRUE = Stop processing of events
	Private m_bYearError As Boolean = False 		' Year not numeric 
	Private m_bWarningMsgShown As Boolean = False	' If warning about year is shown
	''' <summary>
	''' These hold up to three phases each (indexes 0 to 2). The counts below say how many entries
	''' GetNewFullMoon filled.
	''' </summary>
	Private m_audtPrevPhases(2) As clsEphemeris.Phase
	Private m_audtCurrPhases(2) As clsEphemeris.Phase
	Private m_audtNextPhases(2) As clsEphemeris.Phase
	Private m_iPrevPhaseCount As Integer
	Private m_iCurrPhaseCount As Integer
	Private m_iNextPhaseCount As Integer
#End Region

#Region "Form Methods"
	Private Sub frmMoonPhase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Set the title of the screen
		Me.Text = g_cAPP_TITLE

		' Set the control height
        Dim iControlHeight As Integer = cboMonth.Height
        ' The buttons and year box match the combo height so the selector row lines up.
        butMonthPrev.Height = iControlHeight
        butMonthNext.Height = iControlHeight
        butYearPrev.Height = iControlHeight
        butYearNext.Height = iControlHeight
        txtYear.Height = iControlHeight

        ' Set combo to current month
		cboMonth.SelectedIndex = Date.Today.Month - 1

		' Write year
		txtYear.Text = Date.Today.Year.ToString

		' Enable events
		m_bSuppress = False

		' Show the phases
		ShowPhases()
	End Sub

	Private Sub frmMoonPhase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		' Check if the colours changed (or if the form is initialising)
		If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
			m_iCurrentColourIndex = g_iColourSelectionIndex
			SetColours(Me)
		End If

        ' Display help
        SetHelp(g_cHELP_FNAME & g_cHELP_MOONPHASE)
    End Sub

#End Region

#Region "Paint the Calendar"
	Private Sub frmMoonPhase_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

#Region "Set Colours and Draw Memu"
		' Draw a line at the bottom of the heading
		Dim pn As Pen = New Pen(g_clrColourForeGround)
		With lblHeading
			e.Graphics.DrawLine(pn, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
		End With

		' Draw colour borders under buttons
		pn = New Pen(g_clrColourButton)
		' Index 0 draws no button borders.
		If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
			Dim iCount As Double
			For iCount = 1 To 6
                With CType(Choose(iCount, butMonthPrev, cboMonth, butMonthNext, _
                                    butYearPrev, txtYear, butYearNext), Control)
                    ' The border sits one pixel outside each control.
                    e.Graphics.DrawRectangle(pn, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                End With
			Next
		End If
#End Region

		' Exit if there is a year error
		If m_bYearError Then Exit Sub

		Dim sText As String
		Dim fnt As Font
		Dim sb As SolidBrush

#Region "Set Dimensions for Grid"
		' Set dimensions of grid
		Dim iCellWidth As Integer = 33				' Width of each cell in calendar
		Dim iCellHeight As Integer = iCellWidth		' Height of each cell - Makes it square
		' This centres seven cells plus the closing line. Example: a width of 240 gives (240 -
		' 232) / 2 = 4.
		Dim iLeft As Integer = (Me.Width - ((iCellWidth * 7) + 1)) / 2	' Left of calendar
		Dim iTop As Integer = m_iTOP				' Top of calendar
		' This equals iLeft + 7 * 33. With a width of 240 it is 235.
		Dim iRight As Integer = Me.Width - iLeft - 1	' Right of calendar
#End Region

#Region "Draw Calendar"
		' Write out the three letter day headings
		fnt = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
		sb = New SolidBrush(g_clrColourForeGround)

		Dim iRow As Integer, iCol As Integer
		Dim iTopMargin As Integer, iLeftMargin As Integer
		With e.Graphics
			For iCol = 0 To 6
				' Get the day of the week
				sText = Choose(iCol + 1, "Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat")

				' Centre the text
				Dim sf As SizeF = .MeasureString(sText, fnt)

				' Print out the heading
				iLeftMargin = iLeft + (iCol * iCellWidth)
				iTopMargin = iTop
				.DrawString(sText, fnt, sb, iLeftMargin + ((iCellWidth - sf.Width) / 2), iTopMargin)
			Next iCol
		End With

		' Adjust for heading boundary size
		iTop += 15
		Dim iBottom As Integer = iTop + (iCellHeight * 6)	 ' Bottom of calendar

		' Draw the grid
		With e.Graphics
			' Seven horizontal lines bound six rows, and the eight vertical lines below bound
			' seven columns.
			For iRow = 0 To 6
				iTopMargin = iTop + (iRow * iCellHeight)
				.DrawLine(pn, iLeft, iTopMargin, iRight, iTopMargin)
			Next iRow
			For iCol = 0 To 7
				iLeftMargin = iLeft + (iCol * iCellWidth)
				.DrawLine(pn, iLeftMargin, iTop, iLeftMargin, iBottom)
			Next
		End With
#End Region

#Region "Draw Phases"
		' Get the first day on the calendar
		Dim dtCurrent As Date = CDate("1-" & cboMonth.Text & "-" & txtYear.Text)
		' DayOfWeek is 0 for Sunday, so the grid starts on the Sunday on or before the 1st.
		' Example: if the 1st is a Wednesday (3), the grid starts 3 days earlier.
		If dtCurrent.DayOfWeek <> 0 Then dtCurrent = dtCurrent.AddDays(-dtCurrent.DayOfWeek)

		' Get the first and last days of this month
		Dim dtFirst As Date = CDate("01-" & cboMonth.Text & "-" & txtYear.Text)
		' One month on, less a day, gives the month's last day. Example: 1 Feb 2024 gives 1 Mar,
		' then 29 Feb.
		Dim dtEnd As Date = dtFirst.AddMonths(1)
		dtEnd = dtEnd.AddDays(-1)

		' Dataset for this month
		Dim bHaveModBar As Boolean = False
		Dim bPrevMonth As Boolean = False
		Dim bThisMonth As Boolean = False
		Dim bHaveNewMoon As Boolean = False
		Dim bNextMonth As Boolean = False
		Dim bHaveFullMoon As Boolean = False
		Dim eph As New clsEphemeris
		Dim iNewFullMoonCounter As Integer = 0
		' A Date of Nothing is 1 Jan 0001, so the first cell always triggers the month setting
		' above.
		Dim dtOldMonth As Date = Nothing
		Dim bPhaseDrawn As Boolean = False
		For iRow = 0 To 5
			iTopMargin = iTop + (iRow * iCellHeight) + 1

			' Get days in the week
			For iCol = 0 To 6
				iLeftMargin = iLeft + (iCol * iCellWidth) + 1

				' Get the image for the day
				If dtOldMonth.Month <> dtCurrent.Month _
				  Or dtOldMonth.Year <> dtCurrent.Year Then
					' GetMoonPhase takes only a day number, so the month and year are set first.
					' The grid spans up to three months, so this is reset whenever the month
					' changes.
					eph.SetMoonPhaseMonthYear = dtCurrent
					dtOldMonth = dtCurrent
				End If
				Dim iMoonPhase As Integer = eph.GetMoonPhase(dtCurrent.Day)
				Dim sImage As String
				' Each image covers 12 degrees of phase angle, centred on the number in its name.
				' Both ends of the circle, 0 to 6 and 355 to 360, use the new-moon image.
				Select Case iMoonPhase
					Case 0 To 6, 355 To 360
						sImage = "m000.gif"
					Case 7 To 18
						sImage = "m012.gif"
					Case 19 To 30
						sImage = "m024.gif"
					Case 31 To 42
						sImage = "m036.gif"
					Case 43 To 54
						sImage = "m048.gif"
					Case 55 To 66
						sImage = "m060.gif"
					Case 67 To 78
						sImage = "m072.gif"
					Case 79 To 90
						sImage = "m084.gif"
					Case 91 To 102
						sImage = "m096.gif"
					Case 103 To 114
						sImage = "m108.gif"
					Case 115 To 126
						sImage = "m120.gif"
					Case 127 To 138
						sImage = "m132.gif"
					Case 139 To 150
						sImage = "m144.gif"
					Case 151 To 162
						sImage = "m156.gif"
					Case 163 To 174
						sImage = "m168.gif"
					Case 175 To 186
						sImage = "m180.gif"
					Case 187 To 198
						sImage = "m192.gif"
					Case 199 To 210
						sImage = "m204.gif"
					Case 211 To 222
						sImage = "m216.gif"
					Case 223 To 234
						sImage = "m228.gif"
					Case 235 To 246
						sImage = "m240.gif"
					Case 247 To 258
						sImage = "m252.gif"
					Case 259 To 270
						sImage = "m264.gif"
					Case 271 To 282
						sImage = "m276.gif"
					Case 283 To 294
						sImage = "m288.gif"
					Case 295 To 306
						sImage = "m300.gif"
					Case 307 To 318
						sImage = "m312.gif"
					Case 319 To 330
						sImage = "m324.gif"
					Case 331 To 342
						sImage = "m336.gif"
					Case 343 To 354
						sImage = "m348.gif"
				End Select

				' Get the image
				Dim bm As Bitmap
				' Images are read as embedded resources named with the application name, a dot and
				' the file name.
				Dim manifestStream As System.IO.Stream = _
				  [Assembly].GetExecutingAssembly().GetManifestResourceStream( _
				  g_cApp_Name & "." & sImage)
				bm = New Bitmap(manifestStream)

				' Display the image 
				e.Graphics.DrawImage(bm, iLeftMargin, iTopMargin)
				bm.Dispose()
				manifestStream.Dispose()

				' Set font and colour to display this day
				If dtCurrent < dtFirst Then
					If Not (bPrevMonth) Then
						fnt = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
						sb = New SolidBrush(g_clrColourButton)
						bPrevMonth = True
						bThisMonth = False
						bNextMonth = False
					End If
				ElseIf dtCurrent > dtEnd Then
					If Not (bNextMonth) Then
						fnt = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
						sb = New SolidBrush(g_clrColourButton)
						bPrevMonth = False
						bThisMonth = False
						bNextMonth = True
					End If
				Else
					If Not (bThisMonth) Then
						fnt = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
						sb = New SolidBrush(Color.White)
						bPrevMonth = False
						bThisMonth = True
						bNextMonth = False
					End If
				End If

				' Write the number of the day
				e.Graphics.DrawString(dtCurrent.Day.ToString, fnt, sb, iLeftMargin + 1, iTopMargin)

				' Draw the phases after setting the colour
				If bPrevMonth Then
					If Not (bHaveModBar) Then
						' This compares against the last phase of the previous month only. Once a
						' day after it is reached, bHaveModBar stops further checks.
						If m_audtPrevPhases(m_iPrevPhaseCount - 1).dtDate < dtCurrent Then
							' If this day is past the last phase of the previous month then
							' mark the start of the phases
							bHaveModBar = True
						ElseIf m_audtPrevPhases(m_iPrevPhaseCount - 1).dtDate = dtCurrent Then
							' If this day is the day of the phase then
							'		mark the start of the phases, and
							'		draw the last phase of the previous month
							If m_audtPrevPhases(m_iPrevPhaseCount - 1).iPhase = 2 Then
								' Only use blue moon if there are three phases
								If m_iPrevPhaseCount = 3 Then
									sText = "Blue"
									sb = New SolidBrush(Color.Blue)
									pn = New Pen(Color.DeepSkyBlue)
								Else
									sText = "Full"
									sb = New SolidBrush(Color.Black)
									pn = New Pen(Color.Yellow)
								End If
							Else
								sText = "New"
								sb = New SolidBrush(Color.White)
								pn = New Pen(Color.LightGreen)
							End If
							' Clearing the flag makes the next day recreate the small day-number
							' font and brush, which the phase label below has just replaced. The
							' same applies where the flag is cleared after a current-month,
							' next-month or Today label.
							bPrevMonth = False
							bHaveModBar = True
							bPhaseDrawn = True
						End If
					End If
				ElseIf bThisMonth Then
					' The counter walks the current month's phases in array order, so they must be
					' in ascending date order.
					If iNewFullMoonCounter < m_iCurrPhaseCount Then
						If m_audtCurrPhases(iNewFullMoonCounter).dtDate = dtCurrent Then
							If m_audtCurrPhases(iNewFullMoonCounter).iPhase = 2 Then
								' Only use for blue moon if it is the third phase
								If iNewFullMoonCounter = 2 Then
									sText = "Blue"
									sb = New SolidBrush(Color.Blue)
									pn = New Pen(Color.DeepSkyBlue)
								Else
									sText = "Full"
									sb = New SolidBrush(Color.Black)
									pn = New Pen(Color.Yellow)
								End If
							Else
								sText = "New"
								sb = New SolidBrush(Color.White)
								pn = New Pen(Color.LightGreen)
							End If
							bPhaseDrawn = True
							iNewFullMoonCounter += 1
							bThisMonth = False
						End If
					End If
				ElseIf bNextMonth Then
					If Not (bHaveFullMoon) Then
						' Only the first phase of the next month is marked. Any later ones are
						' ignored.
						If m_audtNextPhases(0).dtDate < dtCurrent Then
							bHaveFullMoon = True
						ElseIf m_audtNextPhases(0).dtDate = dtCurrent Then
							If m_audtNextPhases(0).iPhase = 2 Then
								sText = "Full"
								sb = New SolidBrush(Color.Black)
								pn = New Pen(Color.Yellow)
							Else
								sText = "New"
								sb = New SolidBrush(Color.White)
								pn = New Pen(Color.LightGreen)
							End If
							bNextMonth = False
							bHaveFullMoon = True
							bPhaseDrawn = True
						End If
					End If
				End If

				' Add the descriptor for phases
				If bPhaseDrawn Then
					fnt = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
					With e.Graphics
						Dim sf As SizeF = .MeasureString(sText, fnt)
						' This centres the label in the cell. Example: text 20 wide in a 33 cell
						' starts 6.5 pixels in.
						.DrawString(sText, fnt, sb, iLeftMargin + ((iCellWidth - sf.Width) / 2), iTopMargin + ((iCellWidth - sf.Height) / 2))
						' The outer and inner rectangles together give a two-pixel border.
						.DrawRectangle(pn, iLeftMargin - 1, iTopMargin - 1, iCellWidth, iCellWidth)
						.DrawRectangle(pn, iLeftMargin, iTopMargin, iCellWidth - 2, iCellWidth - 2)
					End With
				End If

				' Write the bar for today's date
				If dtCurrent = Date.Today Then
					pn = New Pen(Color.Tomato)
					e.Graphics.DrawRectangle(pn, iLeftMargin - 1, iTopMargin - 1, iCellWidth, iCellWidth)
					' The Today text is written only when no phase label occupies the cell. The
					' Tomato border is drawn either way.
					If Not (bPhaseDrawn) Then
						sText = "Today"
						fnt = New Font("Microsoft Sans Serif", 7, FontStyle.Bold)
						sb = New SolidBrush(Color.OrangeRed)
						Dim sf As SizeF = e.Graphics.MeasureString(sText, fnt)
						e.Graphics.DrawString(sText, fnt, sb, iLeftMargin + ((iCellWidth - sf.Width) / 2), iTopMargin + ((iCellWidth - sf.Height) / 2))
						bPrevMonth = False
						bThisMonth = False
						bNextMonth = False
					End If
				End If

				' Flag
				bPhaseDrawn = False

				' Goto next day of month
				dtCurrent = dtCurrent.AddDays(1)
			Next iCol
		Next iRow

		' Put away the ephemeris
		eph = Nothing
#End Region

	End Sub
#End Region

#Region "Change Months"
	Private Sub butMonthPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMonthPrev.Click
		' Stop non-numeric values in year field
		CheckYear()
		If m_bYearError Then Exit Sub

		' Set the month backwards
		Dim iMonth As Integer = cboMonth.SelectedIndex - 1

		' If month is all the way back go to December of previous year
		If iMonth < 0 Then
			' Suppress re-calc 
			iMonth = 11
			' This stops the combo change from drawing December of the old year. ChangeYear then
			' redraws once with the new year.
			m_bSuppress = True
			cboMonth.SelectedIndex = iMonth
			m_bSuppress = False

			' Change year
			ChangeYear(-1)
		Else
			' Re-assign month
			cboMonth.SelectedIndex = iMonth
		End If
	End Sub

	Private Sub butMonthNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMonthNext.Click
		' Stop non-numeric values in year field
		CheckYear()
		If m_bYearError Then Exit Sub

		' Set the month forwards
		Dim iMonth As Integer = cboMonth.SelectedIndex + 1

		' If month is all the way forward go to January of next year
		If iMonth > 11 Then
			' Suppress re-calc 
			iMonth = 0
			m_bSuppress = True
			cboMonth.SelectedIndex = iMonth
			m_bSuppress = False

			' Change year
			ChangeYear(1)
		Else
			' Re-assign month
			cboMonth.SelectedIndex = iMonth
		End If
	End Sub
#End Region

#Region "Change Years"
	Private Sub butYearPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butYearPrev.Click
		ChangeYear(-1)
	End Sub

	Private Sub butYearNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butYearNext.Click
		ChangeYear(1)
	End Sub
#End Region

#Region "Chande Year Routine"
	Private Sub ChangeYear(ByVal iValue As Integer)
		' Stop non-numeric values in year field
		CheckYear()
		If m_bYearError Then Exit Sub

		' Increment the year
		Dim iYear As Integer = CInt(txtYear.Text) + iValue
		txtYear.Text = iYear.ToString

		' Display calendar
		ShowPhases()
	End Sub
#End Region

#Region "Show Phases"
	Private Sub ShowPhases()
		' This hides the soft input panel before the calendar is redrawn.
		inpSIP.Enabled = False

		' Report and exit if there is a year error
		If m_bYearError Then
			' With the error flag set, CheckYear shows the message and invalidates the grid area.
			' Paint then exits before drawing the grid, leaving it blank.
			CheckYear()
			Exit Sub
		End If

		' Exit if suppressed
		If m_bSuppress Then Exit Sub

		' Create the ephemeris
		Dim eph As New clsEphemeris

		' Get new and full moons for this month, previous month and next month
		Dim dtMonth As Date = CDate("1-" & cboMonth.Text & "-" & txtYear.Text)
		' The current month is fetched first. Then the date steps back one month for the previous
		' month and forward two for the next.
		m_iCurrPhaseCount = eph.GetNewFullMoon(dtMonth, m_audtCurrPhases)
		dtMonth = dtMonth.AddMonths(-1)
		m_iPrevPhaseCount = eph.GetNewFullMoon(dtMonth, m_audtPrevPhases)
		dtMonth = dtMonth.AddMonths(2)
		m_iNextPhaseCount = eph.GetNewFullMoon(dtMonth, m_audtNextPhases)

		' Put away the ephermeris
		eph = Nothing

		' Redraw the page with the phases
		Me.Invalidate()
	End Sub
#End Region

#Region "Change Calendar"
	Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
		' Show the phases for the month
		If Not (m_bSuppress) Then
			ShowPhases()
		End If
	End Sub
#End Region

#Region "Handle Menu Option to Refresh Screen"
	Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
		' Check the year and recalculate the phases
		m_bSuppress = True
		inpSIP.Enabled = False
		CheckYear()
		m_bSuppress = False
		If Not (m_bYearError) Then
			ShowPhases()
		End If
	End Sub
#End Region

#Region "Handle Main Menu Options"
	Private Sub mnuCalcs_TimeConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_TimeConv.Click
		GoToForm(g_iFUNC_TIME_CONV)
	End Sub
	Private Sub mnuCalcs_DistConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistConv.Click
		GoToForm(g_iFUNC_DIST_CONV)
	End Sub
	Private Sub mnuCalc_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		GoToForm(g_iFORM_ABOUT)
	End Sub
	Private Sub mnuCalcs_TwoCoords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_TwoCoords.Click
		GoToForm(g_iFUNC_TWO_COORD)
	End Sub
	Private Sub mnuCalcs_SetDrift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_SetDrift.Click
		GoToForm(g_iFUNC_SET_DRIFT)
	End Sub
	Private Sub mnuCalcs_CrsToSteer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_CrsToSteer.Click
		GoToForm(g_iFUNC_CRS_TO_STEER)
	End Sub
	Private Sub mnuCalcs_CoordBrgDst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_CoordBrgDst.Click
		GoToForm(g_iFUNC_COORD_BRG_DIST)
	End Sub
	Private Sub mnuCalcs_DistHoriz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistHoriz.Click
		GoToForm(g_iFUNC_DIST_HORIZ)
	End Sub
	Private Sub mnuCalcs_DistSpeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistSpeed.Click
		GoToForm(g_iFUNC_DIST_SPEED)
	End Sub
	Private Sub mnuCalcs_EstTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_EstTime.Click
		GoToForm(g_iFUNC_ETE_ETA)
	End Sub
	Private Sub mnuCalcs_LatLonConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_LatLonConv.Click
		GoToForm(g_iFUNC_LATLON_CONV)
	End Sub
	Private Sub mnuCalcs_Timer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_Timer.Click
		GoToForm(g_iFUNC_TIMER)
	End Sub
	Private Sub mnuCalcs_RiseSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_RiseSet.Click
		GoToForm(g_iFUNC_RISESET)
	End Sub
	Private Sub mnuCalcs_Beaufort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_Beaufort.Click
		GoToForm(g_iFUNC_BEAUFORT)
	End Sub
	Private Sub mnuCalcs_Home_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_Home.Click
		GoToForm(g_iFORM_MAIN)
	End Sub
	Private Sub mnuCalcs_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_About.Click
		GoToForm(g_iFORM_ABOUT)
	End Sub
#End Region

#Region "Check the Year"
	Private Sub CheckYear()
		If m_bYearError Then
			MessageBox.Show("Year must be a positive numeric value.", g_cAPP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
			' The region starts at m_iTOP so only the calendar is repainted and the selector row
			' is left alone.
			Dim rect As New System.Drawing.Rectangle(0, m_iTOP, Me.Width, Me.Height - m_iTOP)
			Me.Invalidate(rect)
		Else
			Dim iYear As Integer = CInt(txtYear.Text)
			If iYear < 1700 Or iYear > 2300 Then
				' The range warning shows once, and again only after a year back inside 1700 to
				' 2300 clears the flag.
				If Not (m_bWarningMsgShown) Then
					MessageBox.Show("Use dates before 1700 or beyond 2300 with caution.", g_cAPP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
					m_bWarningMsgShown = True
				End If
			Else
				m_bWarningMsgShown = False
			End If
		End If
	End Sub

	Private Sub txtYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.TextChanged
		' Only a numeric year from 1 to 9999 clears the error. Paint and the navigation handlers all
		' check this flag.
		m_bYearError = Not (IsNumeric(txtYear.Text)) OrElse CDbl(txtYear.Text) < 1 OrElse CDbl(txtYear.Text) > 9999
	End Sub

	Private Sub txtYear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.GotFocus
		inpSIP.Enabled = True
	End Sub

	Private Sub txtYear_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.LostFocus
		If Not (m_bSuppress) Then
			inpSIP.Enabled = False

			' Check the year
			CheckYear()
		End If
	End Sub

	Private Sub mnuCalcs_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
		inpSIP.Enabled = False
	End Sub
#End Region

End Class
