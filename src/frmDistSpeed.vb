' Solves for either distance or speed from one entered value and a duration given in hours and
' minutes. The radio buttons pick which quantity is solved and relabel the two captions. The
' calculate button validates the three text boxes, converts the duration to minutes and writes the
' formatted answer into the results label. Any edit or change of choice empties that label, and
' the copy-result menu item is enabled only while the label holds text. Activation reapplies
' colours only when the shared colour index has changed, and painting draws underlines and
' optional borders around buttons and text boxes.
Option Compare Text

Public Class frmDistSpeed

    ''' <summary>
    ''' Holds the colour index last applied by the Activated handler; starting at g_iCOLOUR_NONE
    ''' makes the first activation apply colours unless the shared index also equals that value.
    ''' </summary>
    Dim m_iCurrentColourIndex As Int32 = g_iCOLOUR_NONE    'So that we can tell if the colour has changed

    Private Sub frmDistSpeed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put these here in case we change the value (heading or text values) in the designer
        Me.Text = g_cAPP_TITLE
        ' CheckedChanged fires only on a real change, so this sets the captions only if the
        ' designer left optDistance unchecked.
        optDistance.Checked = True

    End Sub
    Private Sub optChoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDistance.CheckedChanged, optSpeed.CheckedChanged
        'Adjust the label and values units according to the radio button selected.
        'e.g. label for speed is "Speed:" if the user wants to solve for distance.

        'Clear any previous values
        lblResults.Text = ""

        ' When solving for distance the entered value is a speed, so caption1 names the input and
        ' caption2 names the result; the speed branch swaps them. The menu popup reuses caption2
        ' for the copy-result item's text.
        If optDistance.Checked Then
            lblCaption1.Text = "Speed:"
            lblCaption2.Text = "Distance:"
        ElseIf optSpeed.Checked Then
            lblCaption1.Text = "Distance:"
            lblCaption2.Text = "Speed:"
        End If

    End Sub

    Private Sub txtEntry_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHours.TextChanged, txtMinutes.TextChanged, txtValue.TextChanged 'Do this when the user changes ANY of the values. This is so that no matter what happens, the previous calculations are erased.
        lblResults.Text = "" 'Clear any previous values
    End Sub

    Private Sub butCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalc.Click

        Dim sMustBePositive As String = " must be a positive numeric value."
        Dim sBoxToCalculate As String

        Dim dblHours As Double, dblMinutes As Double, dblTotMinutes As Double
        Dim dblValue As Double, dblResult As Double

        Try
            lblResults.Text = "" 'Clear any previous values

            ' Names the input box, not the result, for use in the validation messages below.
            sBoxToCalculate = IIf(optDistance.Checked, "Speed", "Distance")

            ' Err.Raise throws, so validation stops at the first bad field and control jumps to
            ' the Catch. The check is less than zero, so a value of zero passes despite the
            ' wording.
            If Not IsNumeric(txtValue.Text) Then Err.Raise(100, , sBoxToCalculate & sMustBePositive)
            dblValue = CDbl(txtValue.Text)
            If dblValue < 0 Then Err.Raise(100, , sBoxToCalculate & sMustBePositive)

            ' An empty hours or minutes box is allowed and leaves that Double at its default of 0.
            If txtHours.Text <> "" Then
                If Not IsNumeric(txtHours.Text) Then Err.Raise(100, , "Hours" & sMustBePositive)
                dblHours = CDbl(txtHours.Text)
                If dblHours < 0 Then Err.Raise(100, , "Hours" & sMustBePositive)
            End If

            If txtMinutes.Text <> "" Then
                If Not IsNumeric(txtMinutes.Text) Then Err.Raise(100, , "Minutes" & sMustBePositive)
                dblMinutes = CDbl(txtMinutes.Text)
                If dblMinutes < 0 Then Err.Raise(100, , "Minutes" & sMustBePositive)
            End If

            ' Requires a non-zero total duration, which keeps the speed formula below from
            ' dividing by zero.
            If dblHours = 0 And dblMinutes = 0 Then Err.Raise(100, , "Duration must have an hours or minutes value.")

            'All is there.. lets do it
            dblTotMinutes = dblMinutes + dblHours * 60

            If optDistance.Checked Then
                ' Worked with the sample values: speed 6.0 over 13 h 20 min gives 800 minutes, so
                ' 6 × 800 / 60 = 80.
                dblResult = dblValue * dblTotMinutes / 60
            ElseIf optSpeed.Checked Then
                ' Worked with the sample values: distance 80 over 800 minutes gives 60 × 80 / 800
                ' = 6, the inverse of the distance case.
                dblResult = 60 * dblValue / dblTotMinutes
            End If

            ' Shows thousands separators and one or two decimals, e.g. 1234.567 becomes "1,234.57"
            ' and 80 becomes "80.0".
            lblResults.Text = Format(dblResult, "#,##0.0#")
        Catch ex As Exception
            ' Raised validation errors and conversion failures both land here, so the results
            ' label stays empty after an error.
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Cut.Click
        ' Cuts the selected text in the control and puts it on the Clipboard.
        DoEditMenus(g_iEDIT_CUT)
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Copy.Click
        ' Copies the selected text in the control and puts it on the Clipboard.
        DoEditMenus(g_iEDIT_COPY)
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Paste.Click
        ' Inserts the contents from the Clipboard.
        DoEditMenus(g_iEDIT_PASTE)
    End Sub

    Private Sub mnuClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Clear.Click
        DoEditMenus(g_iEDIT_CLEAR)
    End Sub

    Private Sub mnuEdit_Samples_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click
        'Just to make it quicker!
        If optDistance.Checked Then
            ' The samples make each mode reproduce the other's input: speed 6.0 over 13:20 gives
            ' 80, and distance 80 over 13:20 gives 6.0. Setting these texts also fires
            ' txtEntry_TextChanged, clearing any shown result.
            txtValue.Text = "6.0"
        ElseIf optSpeed.Checked Then
            txtValue.Text = "80"
        End If

        txtHours.Text = "13"
        txtMinutes.Text = "20"
    End Sub

    Private Sub mnuCalcs_TimeConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_TimeConv.Click
        ' Each calculator menu item passes its own constant to GoToForm, including the item for
        ' this form.
        GoToForm(g_iFUNC_TIME_CONV)
    End Sub

    Private Sub mnuCalcs_DistConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistConv.Click
        GoToForm(g_iFUNC_DIST_CONV)
    End Sub

    Private Sub mnuCalcs_TwoCoords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_TwoCoords.Click
        GoToForm(g_iFUNC_TWO_COORD)
    End Sub

    Private Sub mnuCalcs_SetDrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_SetDrift.Click
        GoToForm(g_iFUNC_SET_DRIFT)
    End Sub
    Private Sub mnuCalcs_CrsToSteer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_CrsToSteer.Click
        GoToForm(g_iFUNC_CRS_TO_STEER)
    End Sub
    Private Sub mnuCalcs_CoordBrgDst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_CoordBrgDst.Click
        GoToForm(g_iFUNC_COORD_BRG_DIST)
    End Sub
    Private Sub mnuCalcs_DistHoriz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistHoriz.Click
        GoToForm(g_iFUNC_DIST_HORIZ)
    End Sub
    Private Sub mnuCalcs_DistSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistSpeed.Click
        GoToForm(g_iFUNC_DIST_SPEED)
    End Sub
    Private Sub mnuCalcs_EstTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_EstTime.Click
        GoToForm(g_iFUNC_ETE_ETA)
    End Sub
    Private Sub mnuCalcs_LatLonConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_LatLonConv.Click
        GoToForm(g_iFUNC_LATLON_CONV)
    End Sub

    Private Sub mnuCalcs_Timer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_Timer.Click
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
    Private Sub mnuCalcs_Home_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_Home.Click
        GoToForm(g_iFORM_MAIN)
    End Sub

    Private Sub mnuCalcs_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_About.Click
        GoToForm(g_iFORM_ABOUT)
    End Sub

    Private Sub frmDistSpeed_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        'To do the heading line and tbxBox lines
        Dim pPen As New Pen(g_clrColourForeGround)
        With lblHeading
            ' Underlines the heading label along its bottom edge in the foreground colour.
            e.Graphics.DrawLine(pPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        pPen.Dispose()
        ' The first pen is disposed before the variable is reused, so only one pen is held at a
        ' time.
        pPen = New Pen(g_clrColourButton)
        ' Borders are drawn only for non-default colour schemes, one pixel outside each button and
        ' text box on the form.
        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            Dim Ctl As Windows.Forms.Control
            For Each Ctl In Me.Controls
                If TypeOf Ctl Is Button Or TypeOf Ctl Is TextBox Then
                    With Ctl
                        e.Graphics.DrawRectangle(pPen, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                    End With
                End If
            Next
        End If
        With lblResults
            ' The results underline uses the button colour whatever scheme is selected.
            e.Graphics.DrawLine(pPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        pPen.Dispose()
    End Sub
    Private Sub frmDistSpeed_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            ' Runs only when the shared index differs from the last one applied, so repeat
            ' activations skip the colour pass.
            SetColours(Me)
        End If
        ' The help target is reset on every activation so help always points at this calculator
        ' while it is active.
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_DISTSPEED)
    End Sub
    Private Sub txtEntry_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHours.GotFocus, txtMinutes.GotFocus, txtValue.GotFocus
        ' While g_bScreenChanging is set, focus changes leave the edit menus and inpSIP as they
        ' are.
        If Not g_bScreenChanging Then
            SetEditMenus(Me, sender)   'Sets the cut/copy/paste menus
            inpSIP.Enabled = True
        End If

    End Sub

    Private Sub txtEntry_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHours.LostFocus, txtMinutes.LostFocus, txtValue.LostFocus
        If Not g_bScreenChanging Then
            inpSIP.Enabled = False
        End If
    End Sub
    Private Sub mnuMenu_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup, mnuEdit.Popup
        ' Drops the last character of caption2 (its colon), e.g. "Distance:" gives "Copy Result
        ' Distance".
        mnuEdit_CopyResult.Text = "Copy Result " & lblCaption2.Text.Substring(0, lblCaption2.Text.Length - 1)
        ' Copying is offered only when a calculation has produced text that no edit has since
        ' cleared.
        mnuEdit_CopyResult.Enabled = IIf(lblResults.Text = "", False, True)
        ' inpSIP is turned off whenever either menu opens.
        inpSIP.Enabled = False
    End Sub

    Private Sub mnuEdit_CopyResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyResult.Click
        ' Copies the formatted text, separators included, not the raw Double.
        ClipBoard = lblResults.Text
    End Sub
End Class
