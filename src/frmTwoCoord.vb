' Takes two positions, each given as a hemisphere choice plus degrees and decimal minutes, and
' shows the bearing and distance from the first position to the second. DoCalc checks all twelve
' inputs in a fixed order, passes them to CalcDistanceAndCourseFromTwoLatLon and formats the two
' results into lblBrg and lblDst. It runs when the Calc button is pressed or a hemisphere combo
' changes, while typing in a text box only clears the results. Focus handlers record which of the
' two positions is current, and the coordinate cut, copy, paste and clear menus act on that
' position through the shared g_coordClipboard. m_bSuppress stops calculations and error boxes
' while the form fills or empties its own fields.
Option Compare Text
Public Class frmTwoCoord

    ''' <summary>
    ''' Gives each degree and minute text box the height of the hemisphere combo on its row, so that
    ''' every row lines up.
    ''' </summary>
    Private Sub frmTwoCoord_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = g_cAPP_TITLE

        txtLatDeg1.Height = cboLat1.Height
        txtLatMin1.Height = cboLat1.Height
        txtLonDeg1.Height = cboLon1.Height
        txtLonMin1.Height = cboLon1.Height

        txtLatDeg2.Height = cboLat2.Height
        txtLatMin2.Height = cboLat2.Height
        txtLonDeg2.Height = cboLon2.Height
        txtLonMin2.Height = cboLon2.Height

    End Sub

    Private Sub butCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalc.Click

        DoCalc()

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes and the calculation returns an empty message. Each
    ''' failure is raised as error 100 with a message that names the field, so the first bad field
    ''' found stops the run and its message reaches the Catch below. The order of checks is origin
    ''' latitude, origin longitude, destination latitude, then destination longitude, with
    ''' hemisphere, degrees and minutes checked in that order within each.
    ''' </summary>
    Private Function DoCalc() As Boolean

        Dim bReturn As Boolean
        Dim sTmp As String

        sTmp = ""
        bReturn = False

        Try

            Dim br As Double
            Dim dis As Double

            ' Results are blanked first, so a failed run leaves empty labels rather than figures
            ' from an earlier calculation.
            ClearResults()

            If cboLat1.SelectedIndex = -1 Then Err.Raise(100, , "Origin Lat N/S: " & vbCrLf & "A selection is required.")
            ' CheckCoordEntry returns an empty string when the entry is acceptable, and otherwise
            ' returns the reason, which is raised under the field's label.
            sTmp = CheckCoordEntry(g_cREG_LAT, "Deg", txtLatDeg1.Text)
            If sTmp <> "" Then Err.Raise(100, , "Origin Lat Degrees: " & vbCrLf & sTmp)
            sTmp = CheckCoordEntry(g_cREG_LAT, "Min", txtLatMin1.Text)
            If sTmp <> "" Then Err.Raise(100, , "Origin Lat Minutes: " & vbCrLf & sTmp)

            If cboLon1.SelectedIndex = -1 Then Err.Raise(100, , "Origin Lon E/W: " & vbCrLf & "A selection is required.")
            sTmp = CheckCoordEntry(g_cREG_LON, "Deg", txtLonDeg1.Text)
            If sTmp <> "" Then Err.Raise(100, , "Origin Lon Degrees: " & vbCrLf & sTmp)
            sTmp = CheckCoordEntry(g_cREG_LON, "Min", txtLonMin1.Text)
            If sTmp <> "" Then Err.Raise(100, , "Origin Lon Minutes: " & vbCrLf & sTmp)

            If cboLat2.SelectedIndex = -1 Then Err.Raise(100, , "Destination Lat N/S: " & vbCrLf & "A selection is required.")
            sTmp = CheckCoordEntry(g_cREG_LAT, "Deg", txtLatDeg2.Text)
            If sTmp <> "" Then Err.Raise(100, , "Destination Lat Degrees: " & vbCrLf & sTmp)
            sTmp = CheckCoordEntry(g_cREG_LAT, "Min", txtLatMin2.Text)
            If sTmp <> "" Then Err.Raise(100, , "Destination Lat Minutes: " & vbCrLf & sTmp)

            If cboLon2.SelectedIndex = -1 Then Err.Raise(100, , "Destination Lon E/W: " & vbCrLf & "A selection is required.")
            sTmp = CheckCoordEntry(g_cREG_LON, "Deg", txtLonDeg2.Text)
            If sTmp <> "" Then Err.Raise(100, , "Destination Lon Degrees: " & vbCrLf & sTmp)
            sTmp = CheckCoordEntry(g_cREG_LON, "Min", txtLonMin2.Text)
            If sTmp <> "" Then Err.Raise(100, , "Destination Lon Minutes: " & vbCrLf & sTmp)

            ' CDbl is applied only after every field has passed CheckCoordEntry. Each hemisphere
            ' is passed as the combo's text rather than its index. A non-empty return is treated
            ' as an error message, and dis and br are read back as distance and bearing.
            sTmp = CalcDistanceAndCourseFromTwoLatLon( _
                                CDbl(txtLatDeg1.Text), CDbl(txtLatMin1.Text), cboLat1.Text, _
                                CDbl(txtLonDeg1.Text), CDbl(txtLonMin1.Text), cboLon1.Text, _
                                CDbl(txtLatDeg2.Text), CDbl(txtLatMin2.Text), cboLat2.Text, _
                                CDbl(txtLonDeg2.Text), CDbl(txtLonMin2.Text), cboLon2.Text, _
                                dis, br)

            If sTmp = "" Then
                ' The bearing is left blank when the distance is zero, because identical points
                ' have no direction. "000" pads to three digits, so 7.4 shows as "007" and 45.6 as
                ' "046".
                If dis > 0 Then lblBrg.Text = Format(br, "000")
                ' Short distances keep up to five decimals, so 0.123456 shows as "0.12346". Longer
                ' ones keep one decimal with grouping, so 1234.56 shows as "1,234.6".
                If dis < 5 Then
                    lblDst.Text = Format(dis, "#,##0.0####")
                Else
                    lblDst.Text = Format(dis, "#,##0.0")
                End If
            Else
                Err.Raise(100, , sTmp)
            End If

            bReturn = True

        Catch exc As Exception
            ' When m_bSuppress is set, as it is for calculations started by a combo change,
            ' failures are silent and only the blanked results show.
            If Not m_bSuppress Then
                MessageBox.Show(exc.Message, Me.Text)
            End If
        End Try

        DoCalc = bReturn

    End Function

    ''' <summary>
    ''' Loads a fixed sample pair. m_bSuppress is raised first because setting each combo index
    ''' fires SelectedIndexChanged, which would otherwise try to calculate while the later fields
    ''' are still empty or hold old values.
    ''' </summary>
    Private Sub mnuEdit_Samples_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click

        m_bSuppress = True

        cboLat1.SelectedIndex = 0
        cboLon1.SelectedIndex = 0

        cboLat2.SelectedIndex = 0
        cboLon2.SelectedIndex = 0

        txtLatDeg1.Text = "18"
        txtLatMin1.Text = "29.242"
        txtLonDeg1.Text = "064"
        txtLonMin1.Text = "24.143"

        txtLatDeg2.Text = "18"
        txtLatMin2.Text = "04.618"
        txtLonDeg2.Text = "063"
        txtLonMin2.Text = "03.014"

        ' Filling the text boxes already clears the results through TextChanged. These lines also
        ' make sure nothing is shown until Calc is pressed, and focus moves to that button.
        lblBrg.Text = ""
        lblDst.Text = ""

        m_bSuppress = False

        Me.butCalc.Focus()

    End Sub

    ''' <summary>
    ''' Draws a line under the heading in the foreground colour. When a colour scheme other than the
    ''' default is chosen, it frames every non-label control one pixel outside its bounds in the
    ''' button colour. It then underlines both result labels in the button colour. Each pen is
    ''' created per paint and disposed before it is replaced or the handler exits.
    ''' </summary>
    Private Sub frmTwoCoord_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        'Used for colour selection...
        Dim myPen As System.Drawing.Pen

        myPen = New Pen(g_clrColourForeGround)
        With lblHeading
            e.Graphics.DrawLine(myPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        myPen.Dispose()
        myPen = New Pen(g_clrColourButton)
        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            For Each ctlTmp As Control In Me.Controls
                If Not TypeOf (ctlTmp) Is Label Then
                    With ctlTmp
                        e.Graphics.DrawRectangle(myPen, _
                                                 .Left - 1, _
                                                 .Top - 1, _
                                                 .Width + 1, _
                                                 .Height + 1)
                    End With
                End If
            Next
        End If

        With lblBrg
            e.Graphics.DrawLine(myPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblDst
            e.Graphics.DrawLine(myPen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        myPen.Dispose()
    End Sub

    ''' <summary>
    ''' Every Calcs menu item hands a function constant to GoToForm, including the item for this
    ''' same screen.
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

    ''' <summary>
    ''' Text-level cut, copy, paste and clear are handed to the shared DoEditMenus, unlike the
    ''' coordinate menus further down, which this form handles itself.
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
    ''' Any edit makes the shown bearing and distance stale, so they are cleared. No recalculation
    ''' happens until Calc is pressed or a hemisphere changes.
    ''' </summary>
    Private Sub txtCoord1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg1.TextChanged, txtLatMin1.TextChanged, txtLonDeg1.TextChanged, txtLonMin1.TextChanged
        ClearResults()
        SetEditMenus(Me, CType(sender, System.Windows.Forms.Control))
    End Sub

    Private Sub txtCoord2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatMin2.TextChanged, txtLonMin2.TextChanged, txtLatDeg2.TextChanged, txtLonDeg2.TextChanged
        ClearResults()
        SetEditMenus(Me, CType(sender, System.Windows.Forms.Control))
    End Sub

    ''' <summary>
    ''' When True, combo changes skip calculation and DoCalc shows no message box. Routines that set
    ''' fields directly raise it and lower it again.
    ''' </summary>
    Private m_bSuppress As Boolean = False
    ''' <summary>
    ''' These record which position last had focus. The focus handlers always set one True and the
    ''' other False, and while both are still False the coordinate menus do nothing.
    ''' </summary>
    Private m_bCoordSet1 As Boolean = False
    Private m_bCoordSet2 As Boolean = False

    ''' <summary>
    ''' Focus changes during a screen switch are ignored. Only the text boxes enable inpSIP; the
    ''' combo handlers leave it as it is.
    ''' </summary>
    Private Sub txtCoord1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg1.GotFocus, txtLatMin1.GotFocus, txtLonDeg1.GotFocus, txtLonMin1.GotFocus
        If Not g_bScreenChanging Then
            m_bCoordSet1 = True
            m_bCoordSet2 = False
            SetEditMenus(Me, CType(sender, System.Windows.Forms.Control))
            inpSIP.Enabled = True
        End If
    End Sub

    Private Sub cboCoord1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLat1.GotFocus, cboLon1.GotFocus
        If Not g_bScreenChanging Then
            m_bCoordSet1 = True
            m_bCoordSet2 = False
            SetEditMenus(Me, CType(sender, System.Windows.Forms.Control))
        End If
    End Sub

    Private Sub txtCoord2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg2.GotFocus, txtLatMin2.GotFocus, txtLonDeg2.GotFocus, txtLonMin2.GotFocus
        If Not g_bScreenChanging Then
            m_bCoordSet1 = False
            m_bCoordSet2 = True
            SetEditMenus(Me, CType(sender, System.Windows.Forms.Control))
            inpSIP.Enabled = True
        End If
    End Sub

    Private Sub cboCoord2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLat2.GotFocus, cboLon2.GotFocus
        If Not g_bScreenChanging Then
            m_bCoordSet1 = False
            m_bCoordSet2 = True
            SetEditMenus(Me, CType(sender, System.Windows.Forms.Control))
        End If
    End Sub

    ''' <summary>
    ''' Empties one whole position. 1 means origin and 2 means destination; any other value changes
    ''' nothing. Suppression keeps the combo resets from starting a calculation, while emptying the
    ''' text boxes clears the results through TextChanged.
    ''' </summary>
    Private Sub ClearCoord(ByVal iSection As Integer)

        m_bSuppress = True

        'Currently only applies to this screen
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

    Private Sub ClearResults()

        lblBrg.Text = ""
        lblDst.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the current position's six fields to g_coordClipboard, marks it valid, and then
    ''' clears that position. If no position has had focus yet, neither branch runs and the
    ''' clipboard is left unchanged.
    ''' </summary>
    Private Sub mnuEdit_CutCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CutCoord.Click

        If m_bCoordSet1 Then
            g_coordClipboard.cLat = cboLat1.Text
            g_coordClipboard.cLatDeg = txtLatDeg1.Text
            g_coordClipboard.cLatMin = txtLatMin1.Text
            g_coordClipboard.cLon = cboLon1.Text
            g_coordClipboard.cLonDeg = txtLonDeg1.Text
            g_coordClipboard.cLonMin = txtLonMin1.Text
            g_coordClipboard.bValid = True
            ClearCoord(1)
        ElseIf m_bCoordSet2 Then
            g_coordClipboard.cLat = cboLat2.Text
            g_coordClipboard.cLatDeg = txtLatDeg2.Text
            g_coordClipboard.cLatMin = txtLatMin2.Text
            g_coordClipboard.cLon = cboLon2.Text
            g_coordClipboard.cLonDeg = txtLonDeg2.Text
            g_coordClipboard.cLonMin = txtLonMin2.Text
            g_coordClipboard.bValid = True
            ClearCoord(2)
        End If

    End Sub

    Private Sub mnuEdit_CopyCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyCoord.Click

        If m_bCoordSet1 Then
            g_coordClipboard.cLat = cboLat1.Text
            g_coordClipboard.cLatDeg = txtLatDeg1.Text
            g_coordClipboard.cLatMin = txtLatMin1.Text
            g_coordClipboard.cLon = cboLon1.Text
            g_coordClipboard.cLonDeg = txtLonDeg1.Text
            g_coordClipboard.cLonMin = txtLonMin1.Text
            g_coordClipboard.bValid = True
        ElseIf m_bCoordSet2 Then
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
    ''' Combos are set by Text, not by index, so the stored hemisphere strings must match list items
    ''' for a selection to take effect. Suppression stops the first combo change from calculating
    ''' while the remaining fields still hold old values. Nothing changes unless the clipboard has
    ''' been marked valid.
    ''' </summary>
    Private Sub mnuEdit_PasteCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_PasteCoord.Click

        m_bSuppress = True

        If g_coordClipboard.bValid Then

            If m_bCoordSet1 Then
                cboLat1.Text = g_coordClipboard.cLat
                txtLatDeg1.Text = g_coordClipboard.cLatDeg
                txtLatMin1.Text = g_coordClipboard.cLatMin
                cboLon1.Text = g_coordClipboard.cLon
                txtLonDeg1.Text = g_coordClipboard.cLonDeg
                txtLonMin1.Text = g_coordClipboard.cLonMin
            ElseIf m_bCoordSet2 Then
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

    Private Sub mnuEdit_ClearCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_ClearCoord.Click

        If m_bCoordSet1 Then
            ClearCoord(1)
        ElseIf m_bCoordSet2 Then
            ClearCoord(2)
        End If

    End Sub

    ''' <summary>
    ''' Starts at g_iCOLOUR_NONE, so the first activation applies colours unless the global
    ''' selection already equals that value.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE

    ''' <summary>
    ''' Colours are reapplied only when the global selection differs from the one applied last, for
    ''' example after it was changed on another screen. The help topic is set again on every
    ''' activation.
    ''' </summary>
    Private Sub frmTwoCoord_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If

        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_BRGDST2COORD)

    End Sub

    ''' <summary>
    ''' Coordinate paste is offered only after something has been cut or copied. The distance item
    ''' follows the bearing item, so when the distance is zero and the bearing stays blank, neither
    ''' can be copied.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup

        mnuEdit_PasteCoord.Enabled = g_coordClipboard.bValid

        mnuEdit_Bearing.Enabled = IIf(lblBrg.Text = "", False, True)
        mnuEdit_Distance.Enabled = mnuEdit_Bearing.Enabled

        inpSIP.Enabled = False

    End Sub

    ''' <summary>
    ''' Hides the input panel when any coordinate text box in either position loses focus, except
    ''' during a screen switch.
    ''' </summary>
    Private Sub txtCoord1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg1.LostFocus, txtLatDeg2.LostFocus, txtLatMin1.LostFocus, txtLatMin2.LostFocus, txtLatMin2.LostFocus, txtLonDeg1.LostFocus, txtLonDeg2.LostFocus, txtLonMin1.LostFocus, txtLonMin2.LostFocus
        If Not g_bScreenChanging Then
            inpSIP.Enabled = False
        End If
    End Sub

    Private Sub mnuCalcs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
        inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' A hemisphere change triggers a calculation with message boxes suppressed, and any failure
    ''' just leaves the results blank. If m_bSuppress is already set, as during sample loading,
    ''' paste or clear, nothing is calculated, and this also stops calculations from nesting.
    ''' </summary>
    Private Sub cboList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLat1.SelectedIndexChanged, cboLat2.SelectedIndexChanged, cboLon1.SelectedIndexChanged, cboLon2.SelectedIndexChanged
        If Not m_bSuppress Then
            m_bSuppress = True
            If Not DoCalc() Then
                ClearResults()
            End If
            m_bSuppress = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the bearing exactly as it is displayed, with its three-digit padding. The distance
    ''' handler below copies the distance text the same way.
    ''' </summary>
    Private Sub mnuEdit_Bearing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Bearing.Click
        ClipBoard = lblBrg.Text
    End Sub

    Private Sub mnuEdit_Distance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Distance.Click
        ClipBoard = lblDst.Text

    End Sub

End Class
