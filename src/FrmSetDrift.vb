' Computes the set (direction) and drift (speed) of a current from a deduced-reckoning position,
' an actual position and the elapsed time between them. DoCalc validates both coordinate blocks
' and the time fields, passes the raw text to CalcDistanceAndCourseFromTwoLatLon, and shows the
' course as set and the distance per hour as drift. Focus handlers record which coordinate block
' is active in m_bCoordSet1 and m_bCoordSet2. The coordinate Cut, Copy, Paste and Clear menu items
' use those flags to choose which block moves to or from the shared g_coordClipboard. m_bSuppress
' is raised around changes made by code, so combobox index changes neither trigger DoCalc nor show
' its error boxes.
Option Compare Text
Option Explicit On 

Imports System.Math

Public Class frmSetDrift
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Colour scheme last applied to this form; Activated calls SetColours only when the global
    ''' selection differs from this value.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE

    ''' <summary>
    ''' While True, DoCalc shows no message box on failure and combobox selection changes do not
    ''' start a recalculation; code that fills controls sets it first and resets it afterwards.
    ''' </summary>
    Private m_bSuppress As Boolean = False
    ''' <summary>
    ''' Which coordinate block last had focus; the focus handlers set at most one of the two flags,
    ''' and both are False when a time field has focus, so the coordinate edit commands then do
    ''' nothing.
    ''' </summary>
    Private m_bCoordSet1 As Boolean = False
    Private m_bCoordSet2 As Boolean = False

    ''' <summary>
    ''' Sets the caption and sizes the degree and minute text boxes to the height of the N/S and E/W
    ''' comboboxes beside them.
    ''' </summary>
    Private Sub frmSetDrift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Change the caption
        Me.Text = g_cAPP_TITLE

        'Match the text box heights to the comboboxes
        txtLatDeg1.Height = cboLat1.Height
        txtLatMin1.Height = cboLat1.Height
        txtLonDeg1.Height = cboLon1.Height
        txtLonMin1.Height = cboLon1.Height

        txtLatDeg2.Height = cboLat2.Height
        txtLatMin2.Height = cboLat2.Height
        txtLonDeg2.Height = cboLon2.Height
        txtLonMin2.Height = cboLon2.Height
    End Sub

    Private Sub butCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCalc.Click
        DoCalc()
    End Sub

    ''' <summary>
    ''' Validates in a fixed order, deduced position first, then actual position, then time, and
    ''' raises the first failure through Err.Raise with a field-specific message. That error lands
    ''' in the Catch block, so it returns True only when the set and drift labels were filled.
    ''' </summary>
    Private Function DoCalc() As Boolean
        'coord 1 (DR)
        Dim bValid As Boolean = False
        Dim sErr As String = ""
        Dim dDistance As Double, dCourse As Double
        ' Despite the i prefix these are Double, so a fractional entry such as 1.5 hours is
        ' accepted; a blank field stays 0.
        Dim iHours As Double = 0
        Dim iMinutes As Double = 0
        Try
            ' Clearing first means any validation or calculation failure leaves both result labels
            ' empty rather than showing values from earlier inputs.
            ClearResults()

            'Check the coordinates
            If cboLat1.SelectedIndex = -1 Then Err.Raise(100, , "Deduced Reckoning Lat N/S: " & Chr(13) & Chr(10) & "A selection is required.")

            ' A non-empty return from CheckCoordEntry is treated as the error text and is prefixed
            ' with the name of the field that failed.
            sErr = CheckCoordEntry(g_cREG_LAT, "Deg", txtLatDeg1.Text)
            If sErr <> "" Then Err.Raise(100, , "Deduced Reckoning Lat Degrees: " & Chr(13) & Chr(10) & sErr)
            sErr = CheckCoordEntry(g_cREG_LAT, "Min", txtLatMin1.Text)
            If sErr <> "" Then Err.Raise(100, , "Deduced Reckoning Lat Minutes: " & Chr(13) & Chr(10) & sErr)
            If cboLon1.SelectedIndex = -1 Then Err.Raise(100, , "Deduced Reckoning Lon E/W: " & Chr(13) & Chr(10) & "A selection is required.")
            sErr = CheckCoordEntry(g_cREG_LON, "Deg", txtLonDeg1.Text)
            If sErr <> "" Then Err.Raise(100, , "Deduced Reckoning Lon Degrees: " & Chr(13) & Chr(10) & sErr)
            sErr = CheckCoordEntry(g_cREG_LON, "Min", txtLonMin1.Text)
            If sErr <> "" Then Err.Raise(100, , "Deduced Reckoning Lon Minutes: " & Chr(13) & Chr(10) & sErr)

            ' The actual-position block is checked the same way as the deduced-reckoning block,
            ' with its own field labels in the messages.
            If cboLat2.SelectedIndex = -1 Then Err.Raise(100, , "Actual Position Lat N/S: " & Chr(13) & Chr(10) & "A selection is required.")
            sErr = CheckCoordEntry(g_cREG_LAT, "Deg", txtLatDeg2.Text)
            If sErr <> "" Then Err.Raise(100, , "Actual Position Lat Degrees: " & Chr(13) & Chr(10) & sErr)
            sErr = CheckCoordEntry(g_cREG_LAT, "Min", txtLatMin2.Text)
            If sErr <> "" Then Err.Raise(100, , "Actual Position Lat Minutes: " & Chr(13) & Chr(10) & sErr)
            If cboLon2.SelectedIndex = -1 Then Err.Raise(100, , "Actual Position Lon E/W: " & Chr(13) & Chr(10) & "A selection is required.")
            sErr = CheckCoordEntry(g_cREG_LON, "Deg", txtLonDeg2.Text)
            If sErr <> "" Then Err.Raise(100, , "Actual Position Lon Degrees: " & Chr(13) & Chr(10) & sErr)
            sErr = CheckCoordEntry(g_cREG_LON, "Min", txtLonMin2.Text)
            If sErr <> "" Then Err.Raise(100, , "Actual Position Lon Minutes: " & Chr(13) & Chr(10) & sErr)

            'Check the time
            If txtHours.Text <> "" Then
                ' The range check below runs on the converted number, so "24" passes and "25" or
                ' "-1" raise; non-numeric text raises a separate message.
                If IsNumeric(txtHours.Text) Then
                    ' Implicit string-to-Double conversion, which IsNumeric has just approved.
                    iHours = txtHours.Text
                    If iHours < 0 Or iHours > 24 Then
                        Err.Raise(100, , "Elapsed Time Hours:" & Chr(13) & Chr(10) & "Value must be in the range 0 to 24.")
                    End If
                Else
                    Err.Raise(100, , "Elapsed Time Hours:" & Chr(13) & Chr(10) & "Value is invalid.")
                End If
            End If
            ' Minutes are limited to 0 to 59; as with hours, a blank field counts as 0.
            If txtMinutes.Text <> "" Then
                If IsNumeric(txtMinutes.Text) Then
                    iMinutes = txtMinutes.Text
                    If iMinutes < 0 Or iMinutes > 59 Then
                        Err.Raise(100, , "Elapsed Time Minutes:" & Chr(13) & Chr(10) & "Value must be in the range 0 to 59.")
                    End If
                Else
                    Err.Raise(100, , "Elapsed Time Minutes:" & Chr(13) & Chr(10) & "Value is invalid.")
                End If
            End If
            ' Total elapsed minutes becomes the divisor for drift, so at least one part must be
            ' non-zero; for example, blank hours with "0" minutes is rejected here rather than
            ' dividing by zero.
            If iHours = 0 And iMinutes = 0 Then
                Err.Raise(100, , "Elapsed Time Hours and Minutes cannot both be blank or 0.")
            End If

            'Compute the set and drift
            sErr = CalcDistanceAndCourseFromTwoLatLon(txtLatDeg1.Text, _
                                                      txtLatMin1.Text, _
                                                      cboLat1.Text, _
                                                      txtLonDeg1.Text, _
                                                      txtLonMin1.Text, _
                                                      cboLon1.Text, _
                                                      txtLatDeg2.Text, _
                                                      txtLatMin2.Text, _
                                                      cboLat2.Text, _
                                                      txtLonDeg2.Text, _
                                                      txtLonMin2.Text, _
                                                      cboLon2.Text, _
                                                      dDistance, _
                                                      dCourse)
            ' An empty string from the calculation means it succeeded and dDistance and dCourse
            ' are filled.
            If sErr = "" Then
                ' When the distance is 0 the two positions coincide and the course has no
                ' direction, so set is left blank. The "000" format pads and rounds to whole
                ' degrees, so 7.4 shows as "007".
                If dDistance > 0 Then lblSet.Text = Format(dCourse, "000")

                'Drift
                Dim dKnots As Double
                ' iMinutes is reused as total elapsed minutes; 1 hour 30 minutes gives 1 * 60 + 30
                ' = 90.
                iMinutes = iHours * 60 + iMinutes
                ' Distance per hour: a distance of 2.1 over 90 minutes gives 60 * 2.1 / 90 = 1.4,
                ' shown as "1.4". Drift is shown even when the distance is 0, giving "0.0" with a
                ' blank set.
                dKnots = 60 * dDistance / iMinutes
                lblDrift.Text = Format(dKnots, "#,##0.0")
            Else
                ' Raising the calculation's message sends it through the same Catch path as the
                ' validation errors.
                Err.Raise(100, , sErr)
            End If

            bValid = True
        Catch ex As Exception
            ' Errors are reported only when not suppressed; suppressed callers learn of failure
            ' only from the False return value.
            If m_bSuppress = False Then MessageBox.Show(ex.Message, Me.Text)
        End Try
        Return bValid
    End Function

    ''' <summary>
    ''' Fills both positions and a one-hour elapsed time with sample values. Suppression keeps each
    ''' combobox index change from starting DoCalc while the other fields still hold old or empty
    ''' text.
    ''' </summary>
    Private Sub mnuEdit_Samples_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click
        m_bSuppress = True

        'Load some sample numbers
        cboLat1.SelectedIndex = 0
        cboLon1.SelectedIndex = 0
        cboLat2.SelectedIndex = 0
        cboLon2.SelectedIndex = 0
        txtLatDeg1.Text = "18"
        txtLatMin1.Text = "29.242"
        txtLonDeg1.Text = "064"
        txtLonMin1.Text = "24.143"
        txtLatDeg2.Text = "18"
        txtLatMin2.Text = "29.760"
        txtLonDeg2.Text = "064"
        txtLonMin2.Text = "26.180"
        txtHours.Text = "1"
        txtMinutes.Text = "00"
        ' Results are cleared so no answer is shown until the user computes one for the sample
        ' values.
        ClearResults()
        m_bSuppress = False

        'Move the focus to the Compute button
        butCalc.Focus()
    End Sub

    ''' <summary>
    ''' Draws decorations the designer cannot: a foreground-colour underline beneath the heading,
    ''' outlines around non-label controls for non-default colour schemes, and button-colour
    ''' underlines beneath the two result labels. Each Pen is disposed after use.
    ''' </summary>
    Private Sub frmSetDrift_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        '========================================================================
        '===         Draw a line under the heading label (the title)
        '========================================================================
        Dim pn0 As New Pen(g_clrColourForeGround)
        With Me.lblHeading
            e.Graphics.DrawLine(pn0, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        ' The first pen is released before the variable is reused for the button-colour pen.
        pn0.Dispose()
        '========================================================================
        '===         Draw rectangles around each text box on the form
        '========================================================================
        pn0 = New Pen(g_clrColourButton)
        ' Outlines are drawn only for non-default colour schemes.
        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            ' Every non-label control is outlined, including comboboxes and the Compute button,
            ' not just text boxes.
            For Each ctrl As Control In Me.Controls
                'Ignore all labels
                If TypeOf ctrl Is Label Then Continue For
                With ctrl
                    ' The rectangle starts one pixel above and to the left of the control and is
                    ' one pixel larger than it, so it sits just outside the control's edges.
                    e.Graphics.DrawRectangle(pn0, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                End With
            Next
        End If

        '========================================================================
        '===         Draw a line under the labels with output values
        '========================================================================
        With Me.lblSet
            ' The result underlines are drawn for every colour scheme, using the button-colour pen
            ' created above.
            e.Graphics.DrawLine(pn0, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With Me.lblDrift
            e.Graphics.DrawLine(pn0, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        pn0.Dispose()
    End Sub

    ''' <summary>
    ''' Each Calcs menu item switches to another screen by passing its function or form constant to
    ''' GoToForm.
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

    Private Sub mnuCalcs_CrsToSteer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_CrsToSteer.Click
        GoToForm(g_iFUNC_CRS_TO_STEER)
    End Sub

    Private Sub mnuCalcs_CoordBrgDst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_CoordBrgDst.Click
        GoToForm(g_iFUNC_COORD_BRG_DIST)
    End Sub

    Private Sub mnuCalcs_DistHoriz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistHoriz.Click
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
    ''' The generic edit commands act on the focused control through DoEditMenus; the Coord variants
    ''' further down handle a whole coordinate block at once.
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

    ''' <summary>
    ''' Any change to a coordinate field clears the results, so the displayed set and drift never
    ''' sit beside edited inputs. The edit menus are then refreshed for the control that changed.
    ''' </summary>
    Private Sub txtCoord1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonDeg1.TextChanged, txtLonMin1.TextChanged, txtLatDeg1.TextChanged, txtLatMin1.TextChanged
        ClearResults()
        SetEditMenus(Me, CType(sender, Control))
    End Sub

    Private Sub txtCoord2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonDeg2.TextChanged, txtLonMin2.TextChanged, txtLatDeg2.TextChanged, txtLatMin2.TextChanged
        ClearResults()
        SetEditMenus(Me, CType(sender, Control))
    End Sub

    ''' <summary>
    ''' Editing a time field updates the edit menus but does not clear the results.
    ''' </summary>
    Private Sub txtTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHours.TextChanged, _
                                                                                                txtMinutes.TextChanged
        SetEditMenus(Me, CType(sender, Control))
    End Sub


    ''' <summary>
    ''' Marks the deduced-reckoning block as the target of the coordinate edit commands and shows
    ''' the input panel. Nothing happens while g_bScreenChanging is set, so focus events fired
    ''' during a screen switch leave the flags unchanged.
    ''' </summary>
    Private Sub txtCoord1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonDeg1.GotFocus, _
                                                                                                txtLonMin1.GotFocus, _
                                                                                                txtLatDeg1.GotFocus, _
                                                                                                txtLatMin1.GotFocus
        If g_bScreenChanging = False Then
            m_bCoordSet1 = True
            m_bCoordSet2 = False
            SetEditMenus(Me, CType(sender, Control))

            'Display the sip
            inpSIP.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Combobox focus selects block 1 just as its text boxes do, but does not show the input panel.
    ''' </summary>
    Private Sub cboCoord1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLon1.GotFocus, _
                                                                                                cboLat1.GotFocus
        If g_bScreenChanging = False Then
            m_bCoordSet1 = True
            m_bCoordSet2 = False
            SetEditMenus(Me, CType(sender, Control))
        End If
    End Sub

    ''' <summary>
    ''' Same as the block 1 handler, but makes the actual-position block the target.
    ''' </summary>
    Private Sub txtCoord2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonDeg2.GotFocus, _
                                                                                                txtLonMin2.GotFocus, _
                                                                                                txtLatDeg2.GotFocus, _
                                                                                                txtLatMin2.GotFocus
        If g_bScreenChanging = False Then
            m_bCoordSet1 = False
            m_bCoordSet2 = True
            SetEditMenus(Me, CType(sender, Control))

            'Display the sip
            inpSIP.Enabled = True
        End If
    End Sub

    Private Sub cboCoord2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLon2.GotFocus, _
                                                                                                cboLat2.GotFocus
        If g_bScreenChanging = False Then
            m_bCoordSet1 = False
            m_bCoordSet2 = True
            SetEditMenus(Me, CType(sender, Control))
        End If
    End Sub

    ''' <summary>
    ''' Focus in a time field clears both block flags, so Cut, Copy, Paste and Clear Coord then have
    ''' no target.
    ''' </summary>
    Private Sub txtTime_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHours.GotFocus, _
                                                                                                txtMinutes.GotFocus
        If g_bScreenChanging = False Then
            m_bCoordSet1 = False
            m_bCoordSet2 = False
            SetEditMenus(Me, CType(sender, Control))

            'Display the sip
            inpSIP.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Hides the input panel when a time field loses focus, unless a screen switch is in progress.
    ''' </summary>
    Private Sub txtTime_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHours.LostFocus, _
                                                                                               txtMinutes.LostFocus
        If g_bScreenChanging = False Then inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' Empties block 1 or block 2; any other value does nothing. Suppression stops the reset of
    ''' each SelectedIndex to -1 from starting DoCalc, and the TextChanged handlers clear the
    ''' results as the text boxes are emptied.
    ''' </summary>
    Private Sub ClearCoord(ByVal iSection As Integer)
        m_bSuppress = True
        If iSection = 1 Then
            cboLat1.SelectedIndex = -1
            txtLatDeg1.Text = ""
            txtLatMin1.Text = ""
            cboLon1.SelectedIndex = -1
            txtLonDeg1.Text = ""
            txtLonMin1.Text = ""
        ElseIf iSection = 2 Then
            cboLat2.SelectedIndex = -1
            txtLatDeg2.Text = ""
            txtLatMin2.Text = ""
            cboLon2.SelectedIndex = -1
            txtLonDeg2.Text = ""
            txtLonMin2.Text = ""
        End If
        m_bSuppress = False
    End Sub

    ''' <summary>
    ''' Copies the active block into the shared coordinate clipboard, marks it valid, then clears
    ''' that block; with neither flag set nothing is copied or cleared.
    ''' </summary>
    Private Sub mnuEdit_CutCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CutCoord.Click
        'Figure out which coord we are cutting from
        If m_bCoordSet1 = True Then
            'Copy the data from the first coord
            g_coordClipboard.cLat = cboLat1.Text
            g_coordClipboard.cLatDeg = txtLatDeg1.Text
            g_coordClipboard.cLatMin = txtLatMin1.Text
            g_coordClipboard.cLon = cboLon1.Text
            g_coordClipboard.cLonDeg = txtLonDeg1.Text
            g_coordClipboard.cLonMin = txtLonMin1.Text
            g_coordClipboard.bValid = True

            'Cut
            ClearCoord(1)
        ElseIf m_bCoordSet2 = True Then
            'Copy the data from the second coord
            g_coordClipboard.cLat = cboLat2.Text
            g_coordClipboard.cLatDeg = txtLatDeg2.Text
            g_coordClipboard.cLatMin = txtLatMin2.Text
            g_coordClipboard.cLon = cboLon2.Text
            g_coordClipboard.cLonDeg = txtLonDeg2.Text
            g_coordClipboard.cLonMin = txtLonMin2.Text
            g_coordClipboard.bValid = True

            'Cut
            ClearCoord(2)
        End If
    End Sub

    ''' <summary>
    ''' Same as the cut handler but leaves the fields in place.
    ''' </summary>
    Private Sub mnuEdit_CopyCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyCoord.Click
        'Figure out which coord we are copying from
        If m_bCoordSet1 = True Then
            'Copy the data from the first coord
            g_coordClipboard.cLat = cboLat1.Text
            g_coordClipboard.cLatDeg = txtLatDeg1.Text
            g_coordClipboard.cLatMin = txtLatMin1.Text
            g_coordClipboard.cLon = cboLon1.Text
            g_coordClipboard.cLonDeg = txtLonDeg1.Text
            g_coordClipboard.cLonMin = txtLonMin1.Text
            g_coordClipboard.bValid = True
        ElseIf m_bCoordSet2 = True Then
            'Copy the data from the second coord
            g_coordClipboard.cLat = cboLat2.Text
            g_coordClipboard.cLatDeg = txtLatDeg2.Text
            g_coordClipboard.cLatMin = txtLatMin2.Text
            g_coordClipboard.cLon = cboLon2.Text
            g_coordClipboard.cLonDeg = txtLonDeg2.Text
            g_coordClipboard.cLonMin = txtLonMin2.Text
            g_coordClipboard.bValid = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the clipboard into the active block only when the clipboard holds data. The
    ''' comboboxes are set through Text rather than SelectedIndex, and suppression keeps the
    ''' resulting index changes from starting DoCalc partway through the paste.
    ''' </summary>
    Private Sub mnuEdit_PasteCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_PasteCoord.Click
        'Figure out which coords we are pasting
        m_bSuppress = True
        If g_coordClipboard.bValid = True Then
            If m_bCoordSet1 = True Then
                'Paste the first coord
                cboLat1.Text = g_coordClipboard.cLat
                txtLatDeg1.Text = g_coordClipboard.cLatDeg
                txtLatMin1.Text = g_coordClipboard.cLatMin
                cboLon1.Text = g_coordClipboard.cLon
                txtLonDeg1.Text = g_coordClipboard.cLonDeg
                txtLonMin1.Text = g_coordClipboard.cLonMin
            ElseIf m_bCoordSet2 = True Then
                'Paste the second coord
                cboLat2.Text = g_coordClipboard.cLat
                txtLatDeg2.Text = g_coordClipboard.cLatDeg
                txtLatMin2.Text = g_coordClipboard.cLatMin
                cboLon2.Text = g_coordClipboard.cLon
                txtLonDeg2.Text = g_coordClipboard.cLonDeg
                txtLonMin2.Text = g_coordClipboard.cLonMin
            End If
        End If
        m_bSuppress = False
    End Sub

    ''' <summary>
    ''' Clears whichever block has focus; with neither flag set, as when a time field is focused,
    ''' nothing is cleared.
    ''' </summary>
    Private Sub mnuEdit_ClearCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_ClearCoord.Click
        If m_bCoordSet1 = True Then
            ClearCoord(1)
        ElseIf m_bCoordSet2 = True Then
            ClearCoord(2)
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the form is activated. It reapplies colours only when the global scheme
    ''' changed since this form last applied one, and always points help at this screen's topic.
    ''' </summary>
    Private Sub frmSetDrift_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If

        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_SETDRIFT)
    End Sub

    ''' <summary>
    ''' Paste Coord is enabled only when the clipboard holds data. Copy Set/Drift is enabled only
    ''' when lblSet holds a number, so it stays disabled after a failed calculation and also when
    ''' the distance was 0, where drift shows "0.0" but set is blank.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        mnuEdit_PasteCoord.Enabled = g_coordClipboard.bValid
        mnuEdit_CopySetDrift.Enabled = IsNumeric(lblSet.Text)
        inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' Hides the input panel when any coordinate text box in either block loses focus, unless a
    ''' screen switch is in progress.
    ''' </summary>
    Private Sub txtCoord1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonDeg1.LostFocus, txtLonMin1.LostFocus, txtLatDeg1.LostFocus, txtLatMin1.LostFocus, _
                                                                                                 txtLonMin2.LostFocus, txtLonDeg2.LostFocus, txtLatMin2.LostFocus, txtLatMin2.LostFocus, txtLatDeg2.LostFocus
        If g_bScreenChanging = False Then inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' The input panel is hidden whenever the Calcs menu opens.
    ''' </summary>
    Private Sub mnuCalcs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
        inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' Stores the displayed, formatted label text in the set/drift clipboard; the Popup handler
    ''' enables this item only when lblSet is numeric.
    ''' </summary>
    Private Sub mnuEdit_CopySetDrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopySetDrift.Click
        g_setdriftClipboard.dSet = lblSet.Text
        g_setdriftClipboard.dDrift = lblDrift.Text
        g_setdriftClipboard.bValid = True
    End Sub

    ''' <summary>
    ''' Choosing N/S or E/W recalculates at once. Setting m_bSuppress stops error boxes while other
    ''' fields are still incomplete and stops nested selection events from recalculating again. It
    ''' is skipped entirely when code that fills the form has already raised the flag.
    ''' </summary>
    Private Sub cboList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLat1.SelectedIndexChanged, cboLat2.SelectedIndexChanged, cboLon1.SelectedIndexChanged, cboLon2.SelectedIndexChanged
        If m_bSuppress = False Then
            m_bSuppress = True
            If DoCalc() = False Then ClearResults()
            m_bSuppress = False
        End If
    End Sub

    ''' <summary>
    ''' Empties both result labels; the Copy Set/Drift menu item is then disabled because lblSet no
    ''' longer holds a number.
    ''' </summary>
    Private Sub ClearResults()
        lblSet.Text = ""
        lblDrift.Text = ""
    End Sub
End Class
