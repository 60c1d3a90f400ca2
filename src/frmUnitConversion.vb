' Converts a non-negative distance in one unit into nautical miles, statute miles, meters, yards,
' feet, fathoms and leagues, and shows each result in its own label. DoCalc does the work and runs
' when the Calc button is pressed, when the units combo changes while the text is numeric, and
' from the Samples menu; editing the distance text clears the results. Other handlers pass edit
' commands to DoEditMenus, open other forms through GoToForm, copy four of the results to
' modCommon.ClipBoard, and paint underlines and borders in the shared colours. Option Compare Text
' makes the Select Case on unit names ignore case.
Option Compare Text
Option Explicit On 

Partial Public Class frmUnitConversion

    ''' <summary>
    ''' Holds the colour selection last applied to this form. Activated compares it with the shared
    ''' selection, so colours are reapplied only when that selection has changed since the last
    ''' activation.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmUnitConversion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_cAPP_TITLE
    End Sub

    Private Sub butCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCalc.Click
        DoCalc()
    End Sub

    ''' <summary>
    ''' Validation failures go through Err.Raise into the Catch block, so the user gets one message
    ''' box and the result labels keep their previous contents. The heading uses "equals" only when
    ''' the entry is exactly 1, for example "1 SM equals:" but "2.5 NM equal:".
    ''' </summary>
    Private Sub DoCalc()
        Const cg_strInvalidDistance As String = "Distance must be a positive numeric value."
        ' Adds group separators and up to seven decimals, dropping trailing zeros. For example,
        ' 1234.5 formats as "1,234.5", and anything below 0.00000005 shows as "0".
        Const cg_strCalcFormat As String = "#,##0.#######"

        Dim dblFathoms As Double
        Dim dblFeet As Double
        Dim dblLeagues As Double
        Dim dblMeters As Double
        Dim dblNM As Double
        Dim dblSM As Double
        Dim dblEntry As Double
        Dim dblYards As Double
        Try
            ' The IsNumeric check comes before CDbl, so non-numeric text yields this message
            ' instead of a conversion exception. Zero passes the negative check that follows.
            If Not IsNumeric(txtDistance.Text) Then Err.Raise(100, , cg_strInvalidDistance)

            dblEntry = CDbl(txtDistance.Text)
            If dblEntry < 0 Then Err.Raise(100, , cg_strInvalidDistance)
            ' -1 means no unit is chosen. If the combo text matches none of the cases below, every
            ' result stays at its default of 0.
            If Me.cboFromUnits.SelectedIndex = -1 Then Err.Raise(100, , "From Units must be selected.")
            Select Case Me.cboFromUnits.Text
                Case "NM"
                    dblNM = dblEntry
                    'conversion factors
                    dblSM = dblEntry * g_dFACTOR_SM / g_dFACTOR_NM
                    dblMeters = dblEntry * g_dFACTOR_METERS / g_dFACTOR_NM
                    dblYards = dblEntry * g_dFACTOR_YARDS / g_dFACTOR_NM
                    dblFeet = dblEntry * g_dFACTOR_FEET / g_dFACTOR_NM
                    dblFathoms = dblEntry * g_dFACTOR_FATHOMS / g_dFACTOR_NM
                    dblLeagues = dblEntry * g_dFACTOR_LEAGUES / g_dFACTOR_NM
                Case "SM"
                    'conversion factors
                    dblNM = dblEntry * g_dFACTOR_NM / g_dFACTOR_SM
                    dblSM = dblEntry
                    dblMeters = dblEntry * g_dFACTOR_METERS / g_dFACTOR_SM
                    ' Statute miles convert to yards, feet and fathoms with the exact integer
                    ' ratios 1760, 5280 and 880. For example, 2 SM gives 3520 yards, 10560 feet
                    ' and 1760 fathoms.
                    dblYards = dblEntry * 1760
                    dblFeet = dblEntry * 5280
                    dblFathoms = dblEntry * 880
                    dblLeagues = dblEntry * g_dFACTOR_LEAGUES / g_dFACTOR_SM
                Case "Meters"
                    'conversion factors
                    dblNM = dblEntry * g_dFACTOR_NM / g_dFACTOR_METERS
                    dblSM = dblEntry * g_dFACTOR_SM / g_dFACTOR_METERS
                    dblMeters = dblEntry
                    dblYards = dblEntry * g_dFACTOR_YARDS / g_dFACTOR_METERS
                    dblFeet = dblEntry * g_dFACTOR_FEET / g_dFACTOR_METERS
                    dblFathoms = dblEntry * g_dFACTOR_FATHOMS / g_dFACTOR_METERS
                    dblLeagues = dblEntry * g_dFACTOR_LEAGUES / g_dFACTOR_METERS
                Case "Yards"
                    'conversion factors
                    dblNM = dblEntry * g_dFACTOR_NM / g_dFACTOR_YARDS
                    ' The yard ratios are the same exact figures: 1760 yards per SM, 3 feet and
                    ' half a fathom per yard. For example, 10 yards gives 30 feet and 5 fathoms.
                    dblSM = dblEntry / 1760
                    dblMeters = dblEntry * g_dFACTOR_METERS / g_dFACTOR_YARDS
                    dblYards = dblEntry
                    dblFeet = dblEntry * 3
                    dblFathoms = dblEntry / 2
                    dblLeagues = dblEntry * g_dFACTOR_LEAGUES / g_dFACTOR_YARDS
                Case "Feet"
                    'conversion factors
                    dblNM = dblEntry * g_dFACTOR_NM / g_dFACTOR_FEET
                    ' One fathom is 6 feet and one yard is 3 feet, so 12 feet gives 4 yards and 2
                    ' fathoms.
                    dblSM = dblEntry / 5280
                    dblMeters = dblEntry * g_dFACTOR_METERS / g_dFACTOR_FEET
                    dblYards = dblEntry / 3
                    dblFeet = dblEntry
                    dblFathoms = dblEntry / 6
                    dblLeagues = dblEntry * g_dFACTOR_LEAGUES / g_dFACTOR_FEET
                Case "Fathoms"
                    'conversion factors
                    dblNM = dblEntry * g_dFACTOR_NM / g_dFACTOR_FATHOMS
                    ' One fathom is 2 yards and 6 feet, and there are 880 fathoms in an SM.
                    dblSM = dblEntry / 880
                    dblMeters = dblEntry * g_dFACTOR_METERS / g_dFACTOR_FATHOMS
                    dblYards = dblEntry * 2
                    dblFeet = dblEntry * 6
                    dblFathoms = dblEntry
                    dblLeagues = dblEntry * g_dFACTOR_LEAGUES / g_dFACTOR_FATHOMS
                ' Leagues have no integer shortcut, so every other unit is derived from the factor
                ' ratios.
                Case "Leagues"
                    dblNM = dblEntry * g_dFACTOR_NM / g_dFACTOR_LEAGUES
                    dblSM = dblEntry * g_dFACTOR_SM / g_dFACTOR_LEAGUES
                    dblMeters = dblEntry * g_dFACTOR_METERS / g_dFACTOR_LEAGUES
                    dblYards = dblEntry * g_dFACTOR_YARDS / g_dFACTOR_LEAGUES
                    dblFeet = dblEntry * g_dFACTOR_FEET / g_dFACTOR_LEAGUES
                    dblFathoms = dblEntry * g_dFACTOR_FATHOMS / g_dFACTOR_LEAGUES
                    dblLeagues = dblEntry
            End Select
            'results
            lblValType.Text = Format(dblEntry, cg_strCalcFormat) & " " & cboFromUnits.Text & " equal" & IIf(dblEntry = 1, "s", "") & ":"
            lblNM.Text = Format(dblNM, cg_strCalcFormat)
            lblSM.Text = Format(dblSM, cg_strCalcFormat)
            lblMeters.Text = Format(dblMeters, cg_strCalcFormat)
            lblYards.Text = Format(dblYards, cg_strCalcFormat)
            lblFeet.Text = Format(dblFeet, cg_strCalcFormat)
            lblFathoms.Text = Format(dblFathoms, cg_strCalcFormat)
            lblLeagues.Text = Format(dblLeagues, cg_strCalcFormat)

        Catch ex As Exception
            ' The form caption, set to the application title on Load, is used as the message box
            ' title.
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing here means results never stand beside edited text that they no longer match. The
    ''' Samples menu also passes through here when it changes the text.
    ''' </summary>
    Private Sub txtDistance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistance.TextChanged
        ClearResults()
        SetEditMenus(Me, CType(sender, Control))
    End Sub

    Private Sub txtDistance_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistance.GotFocus
        ' While the shared g_bScreenChanging flag is set, focus changes leave inpSIP and the edit
        ' menus untouched. Otherwise inpSIP is on only while the distance box has focus.
        If g_bScreenChanging = False Then
            SetEditMenus(Me, CType(sender, Control))
            inpSIP.Enabled = True
        End If
    End Sub

    Private Sub txtDistance_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistance.LostFocus
        If g_bScreenChanging = False Then
            inpSIP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each edit menu item hands its operation constant to DoEditMenus.
    ''' </summary>
    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Cut.Click
        DoEditMenus(g_iEDIT_CUT)
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Copy.Click
        DoEditMenus(g_iEDIT_COPY)
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Paste.Click
        DoEditMenus(g_iEDIT_PASTE)
    End Sub

    Private Sub mnuClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Clear.Click
        DoEditMenus(g_iEDIT_CLEAR)
    End Sub

    Private Sub mnuEdit_Samples_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click
        ' Results are cleared explicitly because setting the text to "1" raises no TextChanged
        ' event when the text is already "1".
        ClearResults()
        txtDistance.Text = "1"
        ' Index 1 is "SM" in the combo's item order. The text is set first so that the
        ' SelectedIndexChanged handler sees numeric text and runs the conversion. An index already
        ' at 1 raises no change, so the conversion is run here.
        If cboFromUnits.SelectedIndex = 1 Then DoCalc()
        cboFromUnits.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Empties the heading and all seven result labels together. mnuMenu_Popup relies on lblNM
    ''' being empty exactly when no results are shown.
    ''' </summary>
    Private Sub ClearResults()
        lblValType.Text = ""
        lblNM.Text = ""
        lblSM.Text = ""
        lblMeters.Text = ""
        lblYards.Text = ""
        lblFeet.Text = ""
        lblFathoms.Text = ""
        lblLeagues.Text = ""
    End Sub

    ''' <summary>
    ''' Each Calcs menu item opens another screen by passing its constant to GoToForm.
    ''' </summary>
    Private Sub mnuCalcs_TimeConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_TimeConv.Click
        GoToForm(g_iFUNC_TIME_CONV)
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

    Private Sub mnuCalcs_RiseSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_RiseSet.Click
        GoToForm(g_iFUNC_RISESET)
    End Sub


    Private Sub mnuCalcs_MoonPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_MoonPhase.Click
        GoToForm(g_iFUNC_MOONPHASE)
    End Sub


    Private Sub mnuCalcs_Beaufort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_Beaufort.Click
        GoToForm(g_iFUNC_BEAUFORT)
    End Sub

    Private Sub mnuCalcs_Home_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_Home.Click
        GoToForm(g_iFORM_MAIN)
    End Sub

    Private Sub mnuCalcs_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_About.Click
        GoToForm(g_iFORM_ABOUT)
    End Sub

    Private Sub frmUnitConv_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The heading is underlined with the foreground colour. The pen is disposed before being
        ' replaced, so each pen is released within the paint pass.
        Dim drawPen As New Pen(modCommon.g_clrColourForeGround)
        With lblHeading
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        drawPen.Dispose()
        drawPen = New Pen(modCommon.g_clrColourButton)
        ' Input borders appear only for a non-default colour scheme. Each rectangle starts one
        ' pixel left of and above the control and is one pixel wider and taller, so it lies one
        ' pixel outside the control on every side. For example, Left 10 and Width 100 give
        ' vertical edges at x 9 and 110.
        If modCommon.g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            With txtDistance
                e.Graphics.DrawRectangle(drawPen, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
            End With
            With cboFromUnits
                e.Graphics.DrawRectangle(drawPen, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
            End With
            With butCalc
                e.Graphics.DrawRectangle(drawPen, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
            End With
        End If
        ' The result labels are underlined in the button colour whatever the colour scheme.
        With lblNM
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblSM
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblMeters
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblYards
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblFeet
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblFathoms
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblLeagues
            e.Graphics.DrawLine(drawPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        drawPen.Dispose()
    End Sub

    Private Sub frmUnitConversion_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' SetColours runs only when the shared selection differs from the one stored in
        ' m_iCurrentColourIndex, which avoids restyling on every activation.
        If m_iCurrentColourIndex <> modCommon.g_iColourSelectionIndex Then
            m_iCurrentColourIndex = modCommon.g_iColourSelectionIndex
            SetColours(Me)
        End If
        'ensure that the right help file is loaded
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_UNITCONV)
    End Sub

    Private Sub cboFromUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFromUnits.SelectedIndexChanged
        ' Negative numeric text still reaches DoCalc and produces its message. Non-numeric text is
        ' ignored silently here.
        If IsNumeric(txtDistance.Text) Then DoCalc()
    End Sub

    ''' <summary>
    ''' Both menus share this handler. Checking lblNM alone is enough because DoCalc fills all the
    ''' labels and ClearResults empties them all. Only four of the seven units have copy items.
    ''' </summary>
    Private Sub mnuMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup, mnuCalcs.Popup
        mnuEdit_CopyNM.Enabled = lblNM.Text <> ""
        mnuEdit_CopySM.Enabled = mnuEdit_CopyNM.Enabled
        mnuEdit_CopyMeters.Enabled = mnuEdit_CopyNM.Enabled
        mnuEdit_CopyFeet.Enabled = mnuEdit_CopyNM.Enabled
        Me.inpSIP.Enabled = False
    End Sub

    Private Sub mnuEdit_CopyNM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyNM.Click
        ' The copied value is the formatted label text, group separators included, for example
        ' "1,234.5".
        modCommon.ClipBoard = lblNM.Text
    End Sub

    Private Sub mnuEdit_CopySM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopySM.Click
        modCommon.ClipBoard = lblSM.Text
    End Sub

    Private Sub mnuEdit_CopyMeters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyMeters.Click
        modCommon.ClipBoard = lblMeters.Text
    End Sub

    Private Sub mnuEdit_CopyFeet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyFeet.Click
        modCommon.ClipBoard = lblFeet.Text
    End Sub

End Class
