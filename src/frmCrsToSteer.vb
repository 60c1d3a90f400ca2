' Calculates the course to steer and the speed made good, given a desired course over the ground,
' a planned boat speed and the set and drift of a current, and shows both results on this form.
' The four entry boxes feed butCalc_Click, which validates them, solves the current triangle and
' writes the formatted results into lblCTS and lblSMG. Any edit to an entry box clears both
' results, so a shown answer always matches the current inputs. The form shares global state with
' the rest of the program: g_bScreenChanging mutes the entry handlers, g_iColourSelectionIndex
' drives recolouring on activation, and g_setdriftClipboard supplies set and drift values for
' pasting.
Option Compare Text
Option Explicit On

Imports System.Math


' Determine course to steer and speed made good.
'
Public Class frmCrsToSteer

    ''' <summary>
    ''' Holds the colour scheme last applied to this form; it starts at g_iCOLOUR_NONE so that the
    ''' first activation can compare it with g_iColourSelectionIndex and apply colours.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE           'Used to track current colours on screen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmCrsToSteer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption set here is also the title of the error message boxes shown by
        ' butCalc_Click.
        Me.Text = g_cAPP_TITLE
    End Sub

    ''' <summary>
    ''' Draws on the form surface behind the controls. The heading underline uses the foreground
    ''' colour, and the boxes and result underlines use the button colour. Each pen is disposed once
    ''' its drawing is done.
    ''' </summary>
    Private Sub frmCrsToSteer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        '/// Drawing lines

        Dim objPen As New Pen(g_clrColourForeGround)
        With Me.lblHeading
            e.Graphics.DrawLine(objPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        objPen.Dispose()
        '/// Drawing boxes round edit controls
        objPen = New Pen(g_clrColourButton)
        ' Boxes are only drawn when a non-default scheme is selected. Each box is offset one pixel
        ' outward, so only its outline shows around the non-label control that covers the rest of
        ' it.
        If (g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT) Then      'if not default colours
            Dim objCtrl As System.Windows.Forms.Control
            For Each objCtrl In Me.Controls
                If Not TypeOf (objCtrl) Is Label Then
                    With objCtrl
                        e.Graphics.DrawRectangle(objPen, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                    End With
                End If
            Next
        End If

        With Me.lblCTS
            e.Graphics.DrawLine(objPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        'bottom line
        With Me.lblSMG
            e.Graphics.DrawLine(objPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        objPen.Dispose()
    End Sub

#Region "Menu Event Handlers"

    ''' <summary>
    ''' Each calculator menu handler only passes a fixed form identifier to GoToForm, and a new menu
    ''' entry follows the same pattern.
    ''' </summary>
    Private Sub mnuCalcs_TimeConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_TimeConv.Click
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

    ''' <summary>
    ''' The standard edit commands pass an operation code to DoEditMenus instead of acting on a
    ''' textbox here.
    ''' </summary>
    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Cut.Click
        DoEditMenus(g_iEDIT_CUT)
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Copy.Click
        DoEditMenus(g_iEDIT_COPY)
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Paste.Click
        DoEditMenus(g_iEDIT_PASTE)
    End Sub

    Private Sub mnuClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Clear.Click
        DoEditMenus(g_iEDIT_CLEAR)
    End Sub

#End Region

#Region "Textbox Events Handler"
    Private Sub txtEntry_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtCMG.TextChanged, txtSpeed.TextChanged, txtSet.TextChanged, txtDrift.TextChanged
        ' Blanking both results keeps a stale answer from showing beside changed inputs. It also
        ' disables the copy-result menu items, because Menu_EditPopup enables them only when
        ' lblCTS has text.
        If Not g_bScreenChanging Then
            'When text is changed in an edit control, set the edit menus accordingly.
            Me.lblCTS.Text = ""
            Me.lblSMG.Text = ""
            SetEditMenus(Me, sender)
        End If
    End Sub

    Private Sub txtEntry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtCMG.GotFocus, txtSpeed.GotFocus, txtSet.GotFocus, txtDrift.GotFocus
        ' The input panel stays enabled only while an entry box has focus, and LostFocus and both
        ' menu popups turn it off again.
        If Not g_bScreenChanging Then
            SetEditMenus(Me, sender)
            inpSIP.Enabled = True
        End If
    End Sub

    Private Sub txtEntry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtCMG.LostFocus, txtSpeed.LostFocus, txtSet.LostFocus, txtDrift.LostFocus
        If Not g_bScreenChanging Then
            inpSIP.Enabled = False
        End If
    End Sub

    Private Sub mnuEdit_Samples_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click
        ' Setting these texts fires txtEntry_TextChanged, so any earlier result is cleared. Focus
        ' then moves to the calculate button, ready for one press.
        Me.txtCMG.Text = "108"
        Me.txtSpeed.Text = "6.0"
        Me.txtSet.Text = "285"
        Me.txtDrift.Text = "2.0"
        butCalc.Focus()
    End Sub
#End Region

    Private Sub frmCrsToSteer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Colours are reapplied only when the global scheme has changed since this form last
        ' showed. The help topic is set on every activation, so it follows whichever form is
        ' active.
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_CRSTOSTEER)
    End Sub

    Private Sub Menu_CalcsPopup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
        inpSIP.Enabled = False           'hide Software Input Panel if open
    End Sub

    Private Sub Menu_EditPopup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        mnuEdit_PasteSetDrift.Enabled = g_setdriftClipboard.bValid      'is there a set and drift clipboard?
        mnuEdit_CopyCTS.Enabled = lblCTS.Text <> ""
        ' Both results are written and cleared together, so the SMG item can mirror the CTS item's
        ' state.
        mnuEdit_CopySMG.Enabled = mnuEdit_CopyCTS.Enabled
        inpSIP.Enabled = False           'hide Software Input Panel if open

    End Sub

    Private Sub butCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalc.Click
        Dim dCTS, dDrift, dSet, dSMG As Double                          'dCTS - course to steer
        Dim dSpeed As Double
        Dim dTemp1, dTemp2, dCMG As Double
        ' Every validation failure uses Err.Raise, which throws inside this Try, so the Catch
        ' shows its description and leaves both result labels unchanged.
        Try
            'test input CMG,Speed,Set,Drift for valid values
            If IsNumeric(txtCMG.Text) Then                    'CMG in the range 0 to 359
                dCMG = CDbl(txtCMG.Text)
                ' Fractional courses such as 359.5 pass, because only values at or above 360 are
                ' rejected.
                If dCMG < 0 Or dCMG >= 360 Then
                    Err.Raise(100, , "Desired Course:" & vbCr & "Value must be in the range 0 to 359.")
                End If
            Else                                           'there is no value in the course textbox
                Err.Raise(100, , "Desired Course:" & vbCr & "A value must be entered.")
            End If
            If IsNumeric(txtSpeed.Text) Then
                dSpeed = CDbl(txtSpeed.Text)  'Speed must be a value > 0
            End If
            ' If the speed text is not numeric, dSpeed keeps its default of zero and fails here.
            ' This check also guards the division by dSpeed below.
            If dSpeed <= 0 Then                                             'there is no valid value in the speed textbox
                Err.Raise(100, , "Planned Speed:" & vbCr & "A value greater than 0 must be entered.")
            End If
            If IsNumeric(txtSet.Text) Then
                dSet = CDbl(txtSet.Text)                    'Set is in the range 0 to 359
                If dSet < 0 Or dSet >= 360 Then
                    Err.Raise(100, , "Set:" & vbCr & "Value must be in the range 0 to 359.")
                End If
            Else                                           'there is no value in the set textbox
                Err.Raise(100, , "Set:" & vbCr & "A value must be entered.")
            End If
            If IsNumeric(txtDrift.Text) Then
                ' Drift has no range check, so a negative drift is accepted as input.
                dDrift = CDbl(txtDrift.Text)                'drift maybe any positive/negative value
            Else                                           'no value was entered into the drift textbox
                Err.Raise(100, , "Drift:" & vbCr & "A value must be entered.")
            End If

            ' Dividing the sine by the factor and multiplying by it again in the next two steps
            ' cancel out, so the value tested below is drift/speed times the sine of the angle
            ' between set and desired course.
            dTemp1 = System.Math.Sin((dSet - dCMG) * g_dDEGREES_TO_RADIANS_FACTOR) / g_dDEGREES_TO_RADIANS_FACTOR
            dTemp2 = dDrift / dSpeed * dTemp1
            ' Past 1 the current across the course is faster than the boat, and no course holds it.
            If System.Math.Abs(dTemp2 * g_dDEGREES_TO_RADIANS_FACTOR) > 1 Then
                Err.Raise(100, , "Drift:" & vbCr & "The current is too strong for the planned speed to make good the desired course.")
            End If
            ' The heading is turned away from the desired course by the angle whose sine is that
            ' ratio, which cancels the cross-track part of the current. With the factor converting
            ' degrees to radians, the sample inputs give set minus course = 177, sin = 0.0523,
            ' times 2/6 = 0.0174, about 1.0 degree, so CTS = 108 - 1.0 = 107.0.
            dCTS = dCMG - System.Math.Asin(dTemp2 * g_dDEGREES_TO_RADIANS_FACTOR) / g_dDEGREES_TO_RADIANS_FACTOR
            dTemp1 = dSpeed * System.Math.Cos((dCTS - dCMG) * g_dDEGREES_TO_RADIANS_FACTOR)
            dTemp2 = dDrift * System.Math.Cos((dSet - dCMG) * g_dDEGREES_TO_RADIANS_FACTOR)
            ' The speed made good is the along-track boat speed plus the along-track current. For
            ' the sample inputs that is 6 × cos(1.0°) = 5.999 plus 2 × cos(177°) = -1.997, giving
            ' 4.0.
            dSMG = dTemp1 + dTemp2
            'Keep the course in the range 0 to 359.
            If dCTS < 0 Then dCTS = dCTS + 360
            If dCTS >= 360 Then dCTS = dCTS - 360
            'Now convert to format and display.
            lblCTS.Text = Format(dCTS, "000")
            lblSMG.Text = Format(dSMG, "#0.0")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub mnuEdit_PasteSetDrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_PasteSetDrift.Click
        'See if there is anything in the setdrift Clipboard.
        'if so, paste it into the current form.
        txtSet.Text = Format(g_setdriftClipboard.dSet, "000")
        txtDrift.Text = Format(g_setdriftClipboard.dDrift, "#0.0")
    End Sub

    ''' <summary>
    ''' The copied text is the formatted label, such as "107", not the unrounded course.
    ''' </summary>
    Private Sub mnuEdit_CopyCTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyCTS.Click
        'copy output to Clipboard
        ClipBoard = lblCTS.Text
    End Sub

    Private Sub mnuEdit_CopySMG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopySMG.Click
        'copy output to Clipboard
        ClipBoard = lblSMG.Text
    End Sub

End Class
