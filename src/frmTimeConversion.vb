' A time-of-day calculator form that reads a start time, adds or subtracts an optional
' hours-and-minutes change, and shows the result as local time and as UTC. The start time is typed
' either as hours, minutes and an AM/PM choice, or as one four-digit 24-hour number in the hours
' box. optEntry_CheckedChanged switches between the two layouts and rewrites any time already
' typed. DoCalc validates the inputs, builds a DateTime on today's date and formats both results.
' Every edit to an input calls ClearResults, and the copy menu items are enabled only while a
' result is showing.
Option Compare Text

Public Class frmTimeConversion

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Holds the colour selection last applied to this form. Activated calls SetColours only when
    ''' the global selection differs from this value, so starting at g_iCOLOUR_NONE makes the first
    ''' activation apply colours unless the global selection is also g_iCOLOUR_NONE.
    ''' </summary>
    Private m_iCurrentColourIndex As Int32 = g_iCOLOUR_NONE 'Set to -1 so that it will be sure to refresh when form loads.

    Private Sub frmTimeConversion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_cAPP_TITLE
        'Dimension the controls on forms since CE 3 will help squares things
        txtHours.Height = cboAMPM.Height
        txtMinutes.Height = cboAMPM.Height

        'Set initial values
        optEntry24Hour.Checked = True
        ' Index 0 is AM and index 1 is PM, as the entry-mode conversion and the samples assume.
        cboAMPM.SelectedIndex = 0
    End Sub

    Private Sub mnuClearAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_ClearAll.Click
        'Clear out al values
        txtHours.Text = ""
        txtMinutes.Text = ""
        txtChangeHours.Text = ""
        txtChangeMinutes.Text = ""
        ClearResults()
        txtHours.Focus()
    End Sub

    Private Sub mnuEdit_Samples_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click
        'Set values.
        optEntry12Hour.Checked = True
        txtHours.Text = "12"
        txtMinutes.Text = "50"
        cboAMPM.SelectedIndex = 1
        txtChangeHours.Text = "1"
        txtChangeMinutes.Text = "25"
        ClearResults()
        butCalc.Focus()
    End Sub

#Region " Navigate to other Forms.... "

    ''' <summary>
    ''' Each Calcs menu item only passes its function or form constant to GoToForm, which does the
    ''' switching.
    ''' </summary>
    Private Sub mnuCalcs_TimeConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_TimeConv.Click
        GoToForm(g_iFUNC_TIME_CONV)
    End Sub
    Private Sub mnuCalcs_DistConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistConv.Click
        GoToForm(g_iFUNC_DIST_CONV)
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
    Private Sub mnuCalcs_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_About.Click
        GoToForm(g_iFORM_ABOUT)
    End Sub

#End Region
    ''' <summary>
    ''' Underlines the heading in the foreground colour, then uses the button colour to box the
    ''' input controls and underline both result labels.
    ''' </summary>
    Private Sub frmTimeConversion_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        With e
            Dim pn As New Pen(g_clrColourForeGround)
            Dim ctl As Windows.Forms.Control
            'Draw a line on title
            With lblHeading
                e.Graphics.DrawLine(pn, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
            End With

            ' The first pen is disposed before the variable is pointed at the second pen, so
            ' neither one is left undisposed.
            pn.Dispose()
            'Draw boxes around controls (if not monochrome)
            pn = New Pen(g_clrColourButton)
            If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
                For Each ctl In Me.Controls
                    ' Select Case True runs only the first case that is true, so labels and panels
                    ' are skipped even when visible, and any other control is boxed only if it is
                    ' visible.
                    Select Case True
                        Case TypeOf ctl Is Label : 'Do Nothing 
                        Case TypeOf ctl Is Panel : 'Do Nothing 
                        Case ctl.Visible
                            With ctl
                                ' The rectangle runs from one pixel left and above the control to
                                ' its right and bottom edge, giving a one-pixel frame just outside
                                ' its bounds.
                                e.Graphics.DrawRectangle(pn, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                            End With
                    End Select
                Next
            End If

            'Draw Lines Under results
            With lblResultLocal
                ' These underlines are drawn in every colour scheme, including the default one
                ' where the boxes are skipped.
                e.Graphics.DrawLine(pn, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
            End With
            With lblResultUTC
                e.Graphics.DrawLine(pn, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
            End With
            pn.Dispose()
        End With
    End Sub

    Private Sub frmTimeConversion_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If
        ' The help topic is set on every activation, so the time calculation topic is used
        ' whenever this form comes to the front.
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_TIMECALC)
    End Sub

    ''' <summary>
    ''' Handles both entry options, so one switch can raise it twice. cboAMPM.Visible records which
    ''' layout is showing, and each branch acts only when the layout differs, so the typed time is
    ''' converted once.
    ''' </summary>
    Private Sub optEntry_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEntry12Hour.CheckedChanged, optEntry24Hour.CheckedChanged

        If optEntry12Hour.Checked Then
            'Change from 24 hour  to 12 hour entry
            If cboAMPM.Visible = False Then
                'Check if entered value needs to be split and changed to 12 hour.
                If Len(txtHours.Text) >= 3 Then
                    ' A three- or four-digit 24-hour entry is split. For example, "1435" becomes
                    ' "2" and "35" PM, "235" becomes "02" and "35" AM, and "0005" becomes "12" and
                    ' "05" AM.
                    If IsNumeric(txtHours.Text) Then
                        txtHours.Text = txtHours.Text.PadLeft(4, "0"c)
                        ' The minutes must be read from characters 3-4 before the hours text is
                        ' cut down to its first two characters.
                        txtMinutes.Text = Mid(txtHours.Text, 3, 2)
                        txtHours.Text = Mid(txtHours.Text, 1, 2)
                        If CDbl(txtHours.Text) >= 12 Then
                            cboAMPM.SelectedIndex = 1 'PM
                            If CDbl(txtHours.Text) > 12 Then
                                ' For example, "14" becomes "2". A result of exactly 12 is kept
                                ' and only marked PM.
                                txtHours.Text = (CDbl(txtHours.Text) - 12).ToString
                            End If
                        Else
                            cboAMPM.SelectedIndex = 0 'AM 
                            If CDbl(txtHours.Text) = 0 Then
                                txtHours.Text = "12"
                            End If
                        End If
                    End If
                End If
                'Show the combo Box.
                txtHours.Width = 21
                txtHours.MaxLength = 2
                cboAMPM.Visible = True
                'Repaint the form to show changes in positions of controls
                Me.Invalidate()
            End If
        Else
            'Change from 12 hour to 24 hour entry
            If cboAMPM.Visible Then
                'Check if entered value needs to be combined as 24 hour.
                If IsNumeric(txtHours.Text) And IsNumeric(txtMinutes.Text) Then
                    ' One-digit minutes are padded, so 2:05 PM gives "1405", not "145".
                    txtMinutes.Text = txtMinutes.Text.PadLeft(2, "0"c)
                    ' PM adds 12 except at 12 PM, so 2 becomes 14 and 12 stays 12. At 12 AM the
                    ' hours become "00" for midnight.
                    If cboAMPM.SelectedIndex = 1 Then 'PM
                        If txtHours.Text <> "12" Then
                            txtHours.Text = (CDbl(txtHours.Text) + 12).ToString
                        End If
                    Else
                        If txtHours.Text = "12" Then
                            txtHours.Text = "00"
                        End If

                    End If
                End If
                'Combine time text and display
                txtHours.Text = txtHours.Text + txtMinutes.Text
            End If
            'Hide the combo Box.
            txtHours.Width = txtMinutes.Left - txtHours.Left + txtMinutes.Width
            txtHours.MaxLength = 4
            cboAMPM.Visible = False
            'Repaint the form to show changes in positions of controls
            Me.Invalidate()
        End If

    End Sub

    Private Sub butCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCalc.Click
        DoCalc()
    End Sub

    ''' <summary>
    ''' Each Err.Raise becomes an exception caught at the end, so the first failed check shows its
    ''' message and stops the calculation with the results left blank.
    ''' </summary>
    Private Sub DoCalc()

        Dim iOptionalChange As Double
        Dim dteResult As DateTime

        Try
            ' Clearing first means a failed validation never leaves an older result on show.
            ClearResults()
            'Check entered valid
            'Time Initial
            'Hours
            If optEntry24Hour.Checked Then
                If txtHours.Text <> "" Then
                    If IsNumeric(txtHours.Text) Then
                        Select Case CDbl(txtHours.Text)
                            Case 0 To 2359
                                ' The last two digits are the minutes, so 1275 or 12.5 is no time.
                                If CDbl(txtHours.Text) Mod 100 > 59 Or CDbl(txtHours.Text) <> Fix(CDbl(txtHours.Text)) Then
                                    Err.Raise(100, , "A time must be entered in the range 0000-2359.")
                                End If
                            Case Else
                                Err.Raise(100, , "A time must be entered in the range 0000-2359.")
                        End Select
                    Else
                        Err.Raise(100, , "Time must be entered as a numerical value.")
                    End If
                Else
                    Err.Raise(100, , "A time must be entered.")
                End If
            Else
                'Time Initial
                'Hours
                If txtHours.Text <> "" Then
                    If IsNumeric(txtHours.Text) Then
                        Select Case CDbl(txtHours.Text)
                            ' An empty Case body means the value is accepted; only values outside
                            ' 1-12 raise an error.
                            Case 1 To 12
                            Case Else
                                Err.Raise(100, , "Hours must be entered in the range 1-12.")
                        End Select
                    Else
                        Err.Raise(100, , "Hours must be entered as a numerical value.")
                    End If
                Else
                    Err.Raise(100, , "Hours must be entered.")
                End If

                'Minutes
                If txtMinutes.Text <> "" Then
                    If IsNumeric(txtMinutes.Text) Then
                        Select Case CDbl(txtMinutes.Text)
                            Case 0 To 59
                            Case Else
                                Err.Raise(100, , "Minutes must be entered in the range 0-59.")
                        End Select
                    Else
                        Err.Raise(100, , "Minutes must be entered as a numerical value.")
                    End If
                Else
                    Err.Raise(100, , "Minutes must be entered.")
                End If
            End If

            'Time change
            'Hours
            If txtChangeHours.Text <> "" Then
                If IsNumeric(txtChangeHours.Text) Then
                    Select Case CDbl(txtChangeHours.Text)
                        ' Both change fields are optional; an empty box skips its check and adds
                        ' nothing. Minutes up to 99 are allowed, so 90 adds 1 hour 30.
                        Case 0 To 24
                        Case Else
                            Err.Raise(100, , "Optional hours must be entered in the range 0-24.")
                    End Select
                Else
                    Err.Raise(100, , "Optional hours must be entered as a numerical value.")
                End If
            End If

            'Minutes
            If txtChangeMinutes.Text <> "" Then
                If IsNumeric(txtChangeMinutes.Text) Then
                    Select Case CDbl(txtChangeMinutes.Text)
                        Case 0 To 99
                        Case Else
                            Err.Raise(100, , "Optional minutes value must be entered in the range 0-99.")
                    End Select
                Else
                    Err.Raise(100, , "Optional minutes must be entered as a numerical value.")
                End If
            End If

            'Get today's date
            dteResult = Now.Date

            'Add time components.
            If optEntry12Hour.Checked Then
                'If scrolled time from user is 12.xx I found ok to not add 12.
                If CInt(txtHours.Text) <> 12 Then
                    dteResult = dteResult.AddHours(CDbl(txtHours.Text))
                End If
                dteResult = dteResult.AddMinutes(CDbl(txtMinutes.Text))
                'Check for PM and increase by 12 if so...
                If cboAMPM.Text = "PM" Then
                    dteResult = dteResult.AddHours(12)
                End If
            Else
                ' The hundreds are the hours and the rest is the minutes. For example, 1435 gives
                ' Fix(14.35) = 14 hours, then 35 minutes.
                dteResult = dteResult.AddHours(Fix(CDbl(txtHours.Text) / 100))
                dteResult = dteResult.AddMinutes(CDbl(txtHours.Text) Mod 100)
            End If

            'Add optional change.
            If txtChangeHours.Text <> "" Then
                ' CInt rounds any fraction in the change. The minus option negates both the hours
                ' and the minutes parts.
                iOptionalChange = CInt(txtChangeHours.Text)
                If optMinus.Checked Then
                    iOptionalChange = -iOptionalChange
                End If
                ' Only the time of day is shown, so going past midnight wraps. For example, 2300
                ' plus 2 hours shows 0100.
                dteResult = dteResult.AddHours(iOptionalChange)
            End If

            If txtChangeMinutes.Text <> "" Then
                iOptionalChange = CInt(txtChangeMinutes.Text)
                If optMinus.Checked Then
                    iOptionalChange = -iOptionalChange
                End If
                dteResult = dteResult.AddMinutes(iOptionalChange)
            End If

            'Show result
            If optTo12Hour.Checked Then
                ' For example, 14:15 shows "2:15 PM" in 12-hour format and "1415" in 24-hour
                ' format. The AM/PM text follows the current culture.
                lblResultLocal.Text = Format(dteResult, "h:mm tt")
                lblResultUTC.Text = Format(dteResult.ToUniversalTime, "h:mm tt")
            Else
                lblResultLocal.Text = Format(dteResult, "HHmm")
                lblResultUTC.Text = Format(dteResult.ToUniversalTime, "HHmm")
            End If


        Catch ex As Exception
            ' The form's caption is used as the message box title.
            MessageBox.Show(ex.Message, Text)
        End Try
    End Sub

    Private Sub optToHour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTo12Hour.Click, optTo24Hour.Click
        'Only work out button is not in use.
        'If it is in use assume an update is required.
        If butCalc.Enabled Then
            ' This recalculates the result in the newly chosen format. If the inputs are not
            ' valid, the error message appears again.
            DoCalc()
        End If
    End Sub

    Private Sub txtControls_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChangeMinutes.GotFocus, txtChangeHours.GotFocus, txtHours.GotFocus, txtMinutes.GotFocus
        ' inpSIP is enabled only while one of the four text boxes has focus. No change is made
        ' while g_bScreenChanging is set.
        If g_bScreenChanging = False Then
            inpSIP.Enabled = True
        End If
    End Sub

    Private Sub txtControls_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChangeMinutes.LostFocus, txtChangeHours.LostFocus, txtHours.LostFocus, txtMinutes.LostFocus
        If g_bScreenChanging = False Then
            inpSIP.Enabled = False
        End If
    End Sub

    Private Sub mnuCalcs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup, mnuCalcs.Popup
        'Only activate copy if results are available.
        mnuEdit_Local.Enabled = IIf(lblResultLocal.Text = "", False, True)
        mnuEdit_Zulu.Enabled = mnuEdit_Local.Enabled
        'Turn off SIP when menu used.
        inpSIP.Enabled = False

    End Sub

    ''' <summary>
    ''' This also fires when the entry-mode switch rewrites the boxes, so a layout change clears any
    ''' result.
    ''' </summary>
    Private Sub txtChangeMinutes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChangeMinutes.TextChanged, txtChangeHours.TextChanged, txtHours.TextChanged, txtMinutes.TextChanged
        'If values changed clear results
        ClearResults()
    End Sub
    ''' <summary>
    ''' Holds the last AM/PM text seen, so results are cleared only when the choice really changes
    ''' and not on every selection event.
    ''' </summary>
    Private m_sCboAMPM As String
    Private Sub cboAMPM_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAMPM.SelectedValueChanged

        If m_sCboAMPM <> cboAMPM.Text Then
            'If values changed clear results
            ClearResults()
            m_sCboAMPM = cboAMPM.Text
        End If

    End Sub

    Private Sub optMinus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMinus.CheckedChanged
        'If values changed clear results
        ClearResults()
    End Sub

    ''' <summary>
    ''' An empty local result is the signal mnuCalcs_Popup uses to disable the copy items.
    ''' </summary>
    Private Sub ClearResults()
        lblResultLocal.Text = ""
        lblResultUTC.Text = ""
    End Sub

    Private Sub mnuEdit_Local_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Local.Click
        ' Copies the local result exactly as shown, in whichever 12- or 24-hour format was chosen.
        modCommon.ClipBoard = lblResultLocal.Text
    End Sub

    Private Sub mnuEdit_Zulu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Zulu.Click
        ' Copies the UTC result exactly as shown.
        modCommon.ClipBoard = lblResultUTC.Text
    End Sub


End Class
