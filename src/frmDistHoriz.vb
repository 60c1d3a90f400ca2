' The form works out how far the horizon is from an observer at a given elevation, and how far off
' a feature of a given height can be seen, with each height in one of two units. Heights come from
' two text boxes and units from two combo boxes; DoCalc checks them, applies a unit factor times
' the square root of each height, and writes both formatted results to labels. Typing clears the
' results, and choosing a unit runs the calculation again without any message box. m_bSuppress is
' shared by the sample loader, the unit handler and DoCalc, so values set in code neither
' calculate nor pop up errors. Option Compare Text makes the "Feet"/"Meters" string matches ignore
' case.
Option Compare Text

Public Class frmDistHoriz

    ''' <summary>
    ''' Holds the colour selection last applied to this form; Activated compares it with
    ''' g_iColourSelectionIndex so SetColours runs only when the global choice has changed since
    ''' then.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE
    ''' <summary>
    ''' When True, DoCalc shows no error box and unit changes do not start a calculation.
    ''' </summary>
    Private m_bSuppress As Boolean = False


    Private Sub frmDistHoriz_Load( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles MyBase.Load

        'Change the text at the top of the screen to a title
        Me.Text = g_cAPP_TITLE

    End Sub 'frmDistHoriz_Load


    Private Sub butCalc_Click( _
                ByVal sender As Object, _
                ByVal e As EventArgs) _
                Handles butCalc.Click


        ' The Boolean result is ignored here; on failure DoCalc has already shown the message and
        ' left both result labels empty.
        DoCalc()


    End Sub 'butCalc_Click

    ''' <summary>
    ''' Returns True only after both labels are written; every validation failure uses Err.Raise,
    ''' which surfaces as an exception in the Catch block, so it returns False with its message
    ''' shown unless suppressed.
    ''' </summary>
    Private Function DoCalc() As Boolean
        'Calculates Distance to Horizon

        DoCalc = False

        Dim sMessageObserverElevation As String = _
            "Observer Elevation requires a positive value."
        Dim sMessageFeatureHeight As String = _
            "Feature Height requires a positive value."

        'Set up number formatting
        Dim sFormat As String = "#,##0.##"
        'Setup variables
        Dim dDimnFactor, dElevation, dDistHoriz, dFeatureHeight, dDistFeature _
            As Double
        Dim sSelectedUnits As String

        Try

            ' Clearing before validation means any failure leaves empty labels rather than values
            ' from earlier input.
            ClearResults()

            'Store the data in variables 
            If Not IsNumeric(txtObsElev.Text) Then
                ' IsNumeric is checked before CDbl so bad text reports this message rather than a
                ' conversion error.
                Err.Raise(100, , sMessageObserverElevation)
            End If
            dElevation = CDbl(txtObsElev.Text)
            ' Zero is accepted and gives a distance of 0; negatives are refused, as Math.Sqrt of a
            ' negative returns NaN.
            If dElevation < 0 Then
                Err.Raise(100, , sMessageObserverElevation)
            End If
            If cboElevUnits.SelectedIndex = -1 Then
                Err.Raise(100, , "Elevation Units: " & vbNewLine & _
                    "A selection is required.")
            End If
            If Not IsNumeric(txtFeatureHeight.Text) Then
                Err.Raise(100, , sMessageFeatureHeight)
            End If
            dFeatureHeight = CDbl(txtFeatureHeight.Text)
            If dFeatureHeight < 0 Then
                Err.Raise(100, , sMessageFeatureHeight)
            End If
            If cboFeatureUnits.SelectedIndex = -1 Then
                Err.Raise(100, , "Feature Units: " & vbNewLine & _
                    "A selection is required.")
            End If

            'Calculate distance to horizon
            sSelectedUnits = cboElevUnits.Text
            ' If the text matches neither case, dDimnFactor keeps its Double default of 0 and the
            ' horizon distance comes out as 0.
            Select Case sSelectedUnits
                Case "Feet"
                    dDimnFactor = 1.17
                Case "Meters"
                    dDimnFactor = 2.12
            End Select 'sSelectedUnits

            ' Example: 10 Feet gives 1.17 * Sqrt(10) = 1.17 * 3.1623 = 3.6999, shown as "3.7".
            dDistHoriz = dDimnFactor * System.Math.Sqrt(dElevation)

            'Calculate distance to feature
            sSelectedUnits = cboFeatureUnits.Text
            ' If neither case matches, the factor chosen for the elevation units is reused for the
            ' feature.
            Select Case sSelectedUnits
                Case "Feet"
                    dDimnFactor = 1.17
                Case "Meters"
                    dDimnFactor = 2.12
            End Select 'sSelectedUnits

            ' The feature's own horizon range is added to the observer's; for example 424 Meters
            ' gives 2.12 * 20.5913 = 43.6536, plus 3.6999 = 47.3535, shown as "47.35".
            dDistFeature = (dDimnFactor * System.Math.Sqrt(dFeatureHeight)) _
                                + dDistHoriz

            'Display the converted data
            lblDistHor.Text = Format(dDistHoriz, sFormat)
            ' The format adds thousands separators and at most two decimals, dropping trailing
            ' zeros.
            lblDistFeature.Text = Format(dDistFeature, sFormat)

            DoCalc = True

        Catch ex As Exception

            'Display error message
            If Not m_bSuppress Then
                ' Me.Text holds the application title set in Load, so it serves as the caption.
                MessageBox.Show(ex.Message, Me.Text)
            End If

        End Try

    End Function

    Private Sub txtEntry_TextChanged( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles txtObsElev.TextChanged, txtFeatureHeight.TextChanged

        ' Any edit to a height clears the results so they never describe text that has since
        ' changed.
        ClearResults()

        'Enable and Disable Edit Menu Options
        SetEditMenus(Me, CType(sender, Control))

    End Sub

    Private Sub txtEntry_GotFocus( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles txtObsElev.GotFocus, txtFeatureHeight.GotFocus

        ' While g_bScreenChanging is set, focus changes leave the edit menus and inpSIP alone.
        If g_bScreenChanging Then Exit Sub

        'Enable and Disable Edit Menu Options
        SetEditMenus(Me, CType(sender, Control))

        ' inpSIP is enabled only while one of the height boxes has focus.
        inpSIP.Enabled = True

    End Sub

    Private Sub txtEntry_LostFocus(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles txtObsElev.LostFocus, txtFeatureHeight.LostFocus

        If g_bScreenChanging Then Exit Sub

        inpSIP.Enabled = False

    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit_Cut.Click

        ' Each edit item passes its action code to the shared DoEditMenus routine.
        DoEditMenus(g_iEDIT_CUT)
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit_Copy.Click

        DoEditMenus(g_iEDIT_COPY)
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit_Paste.Click

        DoEditMenus(g_iEDIT_PASTE)
    End Sub

    Private Sub mnuClear_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit_Clear.Click

        DoEditMenus(g_iEDIT_CLEAR)
    End Sub

    Private Sub mnuEdit_Samples_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit_Samples.Click

        ' Setting SelectedIndex below raises cboUnits_SelectedIndexChanged; m_bSuppress, set just
        ' above, stops it from calculating, so samples are only loaded, and the TextChanged events
        ' clear any old results.
        Dim iIndex As Integer

        'Load sample values
        m_bSuppress = True
        'Observer Elevation
        txtObsElev.Text = "10"
        iIndex = 0
        cboElevUnits.SelectedIndex = iIndex
        'Feature Height
        txtFeatureHeight.Text = "424"
        iIndex = 1
        cboFeatureUnits.SelectedIndex = iIndex
        ' Reset so later unit changes made by the user calculate again.
        m_bSuppress = False
        ' Focus moves to Calc so the user can run the loaded samples at once.
        butCalc.Focus()

    End Sub 'mnuEdit_Samples_Click


    ''' <summary>
    ''' Each Calcs menu item passes its form constant to GoToForm, which handles the switch of
    ''' screens.
    ''' </summary>
    Private Sub mnuCalcs_TimeConv_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_TimeConv.Click

        GoToForm(g_iFUNC_TIME_CONV)

    End Sub

    Private Sub mnuCalcs_DistConv_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_DistConv.Click

        GoToForm(g_iFUNC_DIST_CONV)

    End Sub

    Private Sub mnuCalcs_TwoCoords_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_TwoCoords.Click

        GoToForm(g_iFUNC_TWO_COORD)

    End Sub

    Private Sub mnuCalcs_SetDrift_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_SetDrift.Click

        GoToForm(g_iFUNC_SET_DRIFT)

    End Sub

    Private Sub mnuCalcs_CrsToSteer_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_CrsToSteer.Click

        GoToForm(g_iFUNC_CRS_TO_STEER)

    End Sub

    Private Sub mnuCalcs_CoordBrgDst_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_CoordBrgDst.Click

        GoToForm(g_iFUNC_COORD_BRG_DIST)

    End Sub

    Private Sub mnuCalcs_DistHoriz_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_DistHoriz.Click

        GoToForm(g_iFUNC_DIST_HORIZ)

    End Sub

    Private Sub mnuCalcs_DistSpeed_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_DistSpeed.Click

        GoToForm(g_iFUNC_DIST_SPEED)

    End Sub

    Private Sub mnuCalcs_EstTime_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_EstTime.Click

        GoToForm(g_iFUNC_ETE_ETA)

    End Sub

    Private Sub mnuCalcs_LatLonConv_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_LatLonConv.Click

        GoToForm(g_iFUNC_LATLON_CONV)

    End Sub

    Private Sub mnuCalcs_Timer_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_Timer.Click

        GoToForm(g_iFUNC_TIMER)

    End Sub

    Private Sub mnuCalcs_RiseSet_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_RiseSet.Click

        GoToForm(g_iFUNC_RISESET)

    End Sub

    Private Sub mnuCalcs_MoonPhase_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_MoonPhase.Click

        GoToForm(g_iFUNC_MOONPHASE)

    End Sub

    Private Sub mnuCalcs_Beaufort_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_Beaufort.Click

        GoToForm(g_iFUNC_BEAUFORT)

    End Sub

    Private Sub mnuCalcs_Home_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_Home.Click

        GoToForm(g_iFORM_MAIN)

    End Sub

    Private Sub mnuCalcs_About_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuCalcs_About.Click

        GoToForm(g_iFORM_ABOUT)

    End Sub


    ''' <summary>
    ''' Pens are made on each paint and disposed at the end of the handler.
    ''' </summary>
    Private Sub frmDistHoriz_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim PenForeGround As New Pen(g_clrColourForeGround)
        Dim PenButton As Pen

        With lblHeading
            'Draw shadow line under Heading label
            e.Graphics.DrawLine(PenForeGround, .Left, .Top + .Height, _
            .Left + .Width, .Top + .Height)
        End With

        'Draw box around controls
        PenButton = New Pen(g_clrColourButton)
        ' Borders are drawn only for non-default colour schemes; labels are skipped so only input
        ' controls and buttons are framed.
        If Not g_iColourSelectionIndex = g_iCOLOUR_DEFAULT Then

            For Each ctlControl As Control In Me.Controls
                If Not TypeOf ctlControl Is Label Then
                    With ctlControl
                        ' The rectangle sits one pixel outside the control on every side so it
                        ' does not draw over it.
                        e.Graphics.DrawRectangle(PenButton, (.Left - 1), _
                        (.Top - 1), (.Width + 1), (.Height + 1))
                    End With
                End If
            Next

        End If

        'Draw line under Distance to Horizon text box
        With lblDistHor
            ' The result labels are underlined in every scheme, so the fields show even when
            ' empty.
            e.Graphics.DrawLine(PenButton, .Left, .Top + .Height, _
            .Left + .Width, .Top + .Height)
        End With

        'Draw line under Distance to Feature text box
        With lblDistFeature
            e.Graphics.DrawLine(PenButton, .Left, .Top + .Height, _
            .Left + .Width, .Top + .Height)
        End With

        PenForeGround.Dispose()
        PenButton.Dispose()
    End Sub

    Private Sub frmDistHoriz_Activated( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles Me.Activated

        ' Colours are applied on activation rather than in Load, so changes made while another
        ' form was shown take effect here.
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            'Colours have changed
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If

        'Set the Help URL
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_DISTHORIZ)

    End Sub 'frmDistHoriz_Activated

    Private Sub cboUnits_SelectedIndexChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles cboElevUnits.SelectedIndexChanged, _
            cboFeatureUnits.SelectedIndexChanged
        'Triggers a calculation of distance to horizon

        If Not m_bSuppress Then
            ' Suppression during the recalculation keeps incomplete input from raising a message
            ' box when a unit is picked; it also stops this handler from running again.
            m_bSuppress = True

            'If the calc returns false (error encountered) then
            '   clear the results
            If Not DoCalc() Then ClearResults()

            m_bSuppress = False
        End If

    End Sub

    Private Sub mnuMenus_Popup( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit.Popup, mnuCalcs.Popup

        ' Both results are written and cleared together, so checking one label decides both copy
        ' items.
        mnuEdit_CopyDistHoriz.Enabled = _
            lblDistHor.Text <> ""

        mnuEdit_CopyDistFeature.Enabled = mnuEdit_CopyDistHoriz.Enabled

        ' Opening a menu turns inpSIP off, as focus leaves the text boxes.
        inpSIP.Enabled = False

    End Sub 'mnuMenus_Popup

    Private Sub ClearResults()
        lblDistHor.Text = ""
        lblDistFeature.Text = ""
    End Sub

    Private Sub mnuEdit_CopyDistHoriz_Click( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit_CopyDistHoriz.Click

        ' Copies the displayed text, so the value keeps its formatting and separators.
        ClipBoard = lblDistHor.Text

    End Sub 'mnuEdit_CopyDistHoriz_Click

    Private Sub mnuEdit_CopyDistFeature_Click( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles mnuEdit_CopyDistFeature.Click

        ClipBoard = lblDistFeature.Text

    End Sub 'mnuEdit_CopyDistFeature_Click

End Class 'frmDistHoriz
