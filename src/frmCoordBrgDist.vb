' Computes a destination position from an origin latitude/longitude (degrees and minutes with N/S
' and E/W), a bearing and a distance, using the spherical destination-point formula, and shows it
' in lblLat and lblLon. Control reaches DoCalc from the Calc button or a hemisphere combo change;
' DoCalc validates, converts to signed decimal degrees, calls GetLatLonFromDR and formats the
' result. m_bSuppress is the shared state that stops programmatic field changes from recalculating
' or showing error boxes. Any text edit clears the result. Edit menu handlers move coordinates
' between the fields and the shared g_coordClipboard, and Option Compare Text makes the "S"/"W"
' tests case-insensitive.
Option Compare Text

Public Class frmCoordBrgDist

    ''' <summary>
    ''' Colour scheme last applied to this form; Activated compares it with g_iColourSelectionIndex
    ''' and reapplies colours only when they differ.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE
    ''' <summary>
    ''' While True, combo changes do not run DoCalc and DoCalc shows no message box; set around
    ''' programmatic edits and around the combo-triggered calculation.
    ''' </summary>
    Private m_bSuppress As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub frmCoordBrgDist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_cAPP_TITLE

        ' Match the text box heights to the combo boxes so each coordinate row lines up.
        txtLatDeg1.Height = cboLat1.Height
        txtLatMin1.Height = cboLat1.Height

        txtLonDeg1.Height = cboLon1.Height
        txtLonMin1.Height = cboLon1.Height
    End Sub

    Private Sub butCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalc.Click
        DoCalc()
    End Sub

    ''' <summary>
    ''' Returns True only when both result labels were filled. Every validation failure is raised
    ''' with Err.Raise, caught below, shown unless suppressed, and leaves the result False.
    ''' </summary>
    Private Function DoCalc() As Boolean

        Dim cErrText As String
        Dim cCheckText As String = ""
        Dim dBearing As Double
        Dim dDistance As Double
        Dim dLatDeg As Double
        Dim dLatMin As Double
        Dim dLonDeg As Double
        Dim dLonMin As Double

        DoCalc = False

        cErrText = " must be a positive numeric value."

        Try

            ' Clear first so a failed validation never leaves a stale position on screen.
            ClearResults()

            ' Validate the lat/lon entry fields.
            If cboLat1.SelectedIndex = -1 Then Err.Raise(100, , "Origin Lat N/S: " & Chr(13) & Chr(10) & "A selection is required.")
            ' CheckCoordEntry returns an empty string when the entry is acceptable, otherwise the
            ' message text that is raised.
            cCheckText = CheckCoordEntry(g_cREG_LAT, "Deg", Me.txtLatDeg1.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Origin Lat Degrees: " & Chr(13) & Chr(10) & cCheckText)
            cCheckText = CheckCoordEntry(g_cREG_LAT, "Min", Me.txtLatMin1.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Origin Lat Minutes: " & Chr(13) & Chr(10) & cCheckText)

            If cboLon1.SelectedIndex = -1 Then Err.Raise(100, , "Origin Lon E/W: " & Chr(13) & Chr(10) & "A selection is required.")
            cCheckText = CheckCoordEntry(g_cREG_LON, "Deg", Me.txtLonDeg1.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Origin Lon Degrees: " & Chr(13) & Chr(10) & cCheckText)
            cCheckText = CheckCoordEntry(g_cREG_LON, "Min", Me.txtLonMin1.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Origin Lon Minutes: " & Chr(13) & Chr(10) & cCheckText)

            ' Validate the Bearing entry field.
            If Not IsNumeric(Me.txtBearing.Text) Then Err.Raise(100, , "Bearing" & cErrText)

            ' Conversion is only reached after IsNumeric has accepted the text.
            dBearing = CDbl(txtBearing.Text)

            ' The range is inclusive and accepts fractions: 108.5 passes, but 359.5 and -1 are
            ' rejected.
            Select Case dBearing
                Case 0 To 359
                Case Else : Err.Raise(100, , "Bearing must be from 0-359.")
            End Select

            ' Validate the Distance entry field.
            If Not IsNumeric(Me.txtDistance.Text) Then Err.Raise(100, , "Distance" & cErrText)
            dDistance = CDbl(txtDistance.Text)
            If dDistance < 0 Then Err.Raise(100, , "Distance" & cErrText)

            ' These conversions depend on CheckCoordEntry having accepted the degree and minute
            ' fields above.
            dLatDeg = CDbl(txtLatDeg1.Text)
            dLatMin = CDbl(txtLatMin1.Text)

            dLonDeg = CDbl(txtLonDeg1.Text)
            dLonMin = CDbl(txtLonMin1.Text)

            ' Do conversions to decimal.
            dLatDeg = dLatDeg + (dLatMin / 60)

            dLonDeg = dLonDeg + (dLonMin / 60)

            ' Southern and western coordinates become negative. For example, S 18° 29.242' gives
            ' 18 + 29.242/60 = 18.48737, which is negated to -18.48737.
            If Me.cboLat1.Text = "S" Then dLatDeg = dLatDeg * -1
            If Me.cboLon1.Text = "W" Then dLonDeg = dLonDeg * -1

            Dim cPosLatNS As String
            Dim dPosLatDeg As Double
            Dim dPosLatMin As Double
            Dim cPosLonEW As String
            Dim dPosLonDeg As Double
            Dim dPosLonMin As Double

            ' Takes signed decimal degrees and returns the destination through the ByRef outputs
            ' as hemisphere letter, whole degrees and minutes; a non-empty return value is an
            ' error message.
            cCheckText = GetLatLonFromDR(dLatDeg, _
                                         dLonDeg, _
                                         dBearing, _
                                         dDistance, _
                                         cPosLatNS, _
                                         dPosLatDeg, _
                                         dPosLatMin, _
                                         cPosLonEW, _
                                         dPosLonDeg, _
                                         dPosLonMin)

            If cCheckText <> "" Then Err.Raise(100, , cCheckText)

            ' The fixed layout (one hemisphere letter, two or three degree digits, a degree sign,
            ' minutes to three decimals) is parsed by position in mnuEdit_CopyResult_Click, so
            ' both must change together.
            Me.lblLat.Text = cPosLatNS & Format$(dPosLatDeg, "00") & "°" & Format$(dPosLatMin, "00.000")
            Me.lblLon.Text = cPosLonEW & Format$(dPosLonDeg, "000") & "°" & Format$(dPosLonMin, "00.000")

            DoCalc = True

        Catch eError As Exception
            ' Suppressed when the calculation was triggered by a combo change, so partially
            ' entered forms fail quietly.
            If Not m_bSuppress Then
                MessageBox.Show(eError.Message, Me.Text)
            End If
        End Try

    End Function


    ''' <summary>
    ''' Expects latitude and longitude as signed decimal degrees (N and E positive), the bearing in
    ''' degrees, and the distance in the same unit as g_dEARTH_RADIUS_NM. Returns an empty string on
    ''' success or the exception message on failure.
    ''' </summary>
    Private Function GetLatLonFromDR(ByVal dLatDeg As Double, _
                                     ByVal dLonDeg As Double, _
                                     ByVal dBearing As Double, _
                                     ByVal dDistance As Double, _
                                     ByRef cPosLatNS As String, _
                                     ByRef dPosLatDeg As Double, _
                                     ByRef dPosLatMin As Double, _
                                     ByRef cPosLonEW As String, _
                                     ByRef dPosLonDeg As Double, _
                                     ByRef dPosLonMin As Double) As String

        Dim dLat As Double
        Dim dLon As Double
        Dim dDR As Double

        GetLatLonFromDR = ""

        Try
            ' Negating the bearing flips only its sine term, so the Atan2 below yields the
            ' negative of the eastward longitude change. The subtraction on the normalising line
            ' turns it back into an addition, so change both or neither.
            dBearing = dBearing * -1

            ' Angular distance in radians: arc length divided by the sphere radius.
            dDR = dDistance / g_dEARTH_RADIUS_NM

            dLatDeg = dLatDeg * g_dDEGREES_TO_RADIANS_FACTOR
            dLonDeg = dLonDeg * g_dDEGREES_TO_RADIANS_FACTOR
            dBearing = dBearing * g_dDEGREES_TO_RADIANS_FACTOR

            ' Destination latitude from the origin latitude, angular distance and bearing.
            dLat = Math.Asin(Math.Sin(dLatDeg) * Math.Cos(dDR) + Math.Cos(dLatDeg) * Math.Sin(dDR) * Math.Cos(dBearing))
            dLon = Math.Atan2(Math.Sin(dBearing) * Math.Sin(dDR) * Math.Cos(dLatDeg), Math.Cos(dDR) - Math.Sin(dLatDeg) * Math.Sin(dLat))
            ' Wraps the longitude toward -π..π. VB Mod keeps the sign of the dividend, so a
            ' negative sum can still fall below -π; that case is corrected after conversion to
            ' degrees.
            dLon = ((dLonDeg - dLon + Math.PI) Mod (2 * Math.PI)) - Math.PI

            dLat = dLat / g_dDEGREES_TO_RADIANS_FACTOR
            dLon = dLon / g_dDEGREES_TO_RADIANS_FACTOR
            ' Example: origin -179.5° moving 1° west gives -180.5 + 180 = -0.5, Mod 360 = -0.5,
            ' minus 180 = -180.5, and adding 360 gives 179.5 (179.5° E).
            If dLon < -180 Then dLon = dLon + 360

            ' Split each sign into a hemisphere letter and a non-negative magnitude, which the
            ' degree/minute split below requires.
            If dLat < 0 Then
                cPosLatNS = "S"
                dLat = Math.Abs(dLat)
            Else
                cPosLatNS = "N"
            End If

            If dLon < 0 Then
                cPosLonEW = "W"
                dLon = Math.Abs(dLon)
            Else
                cPosLonEW = "E"
            End If

            ' Int on a non-negative value drops the fraction. For example, 18.48737 gives 18° and
            ' 0.48737 × 60 = 29.242'.
            dPosLatDeg = Int(dLat)
            dPosLatMin = (dLat - dPosLatDeg) * 60

            ' Minutes above 59.999 would print as "60.000" with three decimals, so roll over to
            ' the next whole degree. For example, 12.9999999° becomes 13° 0'.
            If dPosLatMin > 59.999 Then
                dPosLatDeg = dPosLatDeg + 1
                dPosLatMin = 0
            End If

            dPosLonDeg = Int(dLon)
            dPosLonMin = (dLon - dPosLonDeg) * 60

            If dPosLonMin > 59.999 Then
                dPosLonDeg = dPosLonDeg + 1
                dPosLonMin = 0
            End If

        Catch eError As Exception
            ' Errors come back as text; DoCalc raises them to reach its own handler.
            GetLatLonFromDR = eError.Message
        End Try

    End Function
    ''' <summary>
    ''' Recolours only when the global colour selection changed since this form last applied it. The
    ''' help topic is reset on every activation.
    ''' </summary>
    Private Sub frmCoordBrgDist_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If

        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_LATLONFROMCOORD)

    End Sub

    ''' <summary>
    ''' Underlines the heading in the foreground colour, optionally outlines every non-label
    ''' control, and underlines both result labels in the button colour. Each pen is disposed before
    ''' it is replaced.
    ''' </summary>
    Private Sub frmCoordBrgDist_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim pen1 As System.Drawing.Pen
        Dim ctrlEntry As System.Windows.Forms.Control

        pen1 = New System.Drawing.Pen(g_clrColourForeGround)

        With lblHeading
            e.Graphics.DrawLine(pen1, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        pen1.Dispose()
        pen1 = New System.Drawing.Pen(g_clrColourButton)

        ' The integer index is used as a Boolean, so zero skips the outlines and any other value
        ' draws them.
        If (g_iColourSelectionIndex) Then

            For Each ctrlEntry In Me.Controls
                If Not TypeOf ctrlEntry Is System.Windows.Forms.Label Then

                    With ctrlEntry
                        e.Graphics.DrawRectangle(pen1, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                    End With

                End If
            Next

        End If

        With lblLat
            e.Graphics.DrawLine(pen1, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        With lblLon
            e.Graphics.DrawLine(pen1, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With


        pen1.Dispose()
    End Sub

#Region " MENU HANDLING "

    ''' <summary>
    ''' Each navigation item passes its own function or form constant to GoToForm.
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
    ''' Cut, copy, paste and clear are delegated to DoEditMenus with the matching constant.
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

    ''' <summary>
    ''' Suppression stops the combo index changes from triggering DoCalc while the fields are only
    ''' partly filled.
    ''' </summary>
    Private Sub mnuEdit_Samples_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click

        m_bSuppress = True

        cboLat1.SelectedIndex = 0
        txtLatDeg1.Text = "18"
        txtLatMin1.Text = "29.242"
        cboLon1.SelectedIndex = 0
        txtLonDeg1.Text = "064"
        txtLonMin1.Text = "24.143"

        txtBearing.Text = "108"
        txtDistance.Text = "80.9"

        ClearResults()

        m_bSuppress = False
        butCalc.Focus()
    End Sub

    ''' <summary>
    ''' Same as copy, followed by clearing the origin fields.
    ''' </summary>
    Private Sub mnuEdit_CutCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CutCoord.Click
        g_coordClipboard.cLat = cboLat1.Text
        g_coordClipboard.cLatDeg = txtLatDeg1.Text
        g_coordClipboard.cLatMin = txtLatMin1.Text

        g_coordClipboard.cLon = cboLon1.Text
        g_coordClipboard.cLonDeg = txtLonDeg1.Text
        g_coordClipboard.cLonMin = txtLonMin1.Text
        ' Marks the clipboard as holding a coordinate, which enables Paste Coordinate in
        ' mnuEdit_Popup.
        g_coordClipboard.bValid = True

        ClearCoord()

    End Sub

    Private Sub mnuEdit_CopyCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyCoord.Click
        g_coordClipboard.cLat = cboLat1.Text
        g_coordClipboard.cLatDeg = txtLatDeg1.Text
        g_coordClipboard.cLatMin = txtLatMin1.Text

        g_coordClipboard.cLon = cboLon1.Text
        g_coordClipboard.cLonDeg = txtLonDeg1.Text
        g_coordClipboard.cLonMin = txtLonMin1.Text
        g_coordClipboard.bValid = True
    End Sub

    ''' <summary>
    ''' Does nothing until a coordinate has been copied or cut. The text assignments clear the
    ''' result through TextChanged.
    ''' </summary>
    Private Sub mnuEdit_PasteCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_PasteCoord.Click
        If g_coordClipboard.bValid Then
            cboLat1.Text = g_coordClipboard.cLat
            txtLatDeg1.Text = g_coordClipboard.cLatDeg
            txtLatMin1.Text = g_coordClipboard.cLatMin

            cboLon1.Text = g_coordClipboard.cLon
            txtLonDeg1.Text = g_coordClipboard.cLonDeg
            txtLonMin1.Text = g_coordClipboard.cLonMin
        End If
    End Sub

    Private Sub mnuEdit_ClearCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_ClearCoord.Click
        ClearCoord()
    End Sub

    ''' <summary>
    ''' Suppression keeps the SelectedIndex = -1 changes from running DoCalc, which would fail on
    ''' the empty fields.
    ''' </summary>
    Private Sub ClearCoord()

        m_bSuppress = True

        cboLat1.SelectedIndex = -1
        txtLatDeg1.Text = ""
        txtLatMin1.Text = ""

        cboLon1.SelectedIndex = -1
        txtLonDeg1.Text = ""
        txtLonMin1.Text = ""

        ClearResults()

        m_bSuppress = False
    End Sub

    Private Sub ClearResults()
        Me.lblLat.Text = ""
        Me.lblLon.Text = ""
    End Sub

    ''' <summary>
    ''' Paste Coordinate is enabled only when the clipboard holds a coordinate, and Copy Result only
    ''' when a latitude result is shown. This protects the Substring parsing in
    ''' mnuEdit_CopyResult_Click from empty labels.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        Me.mnuEdit_PasteCoord.Enabled = g_coordClipboard.bValid

        Me.mnuEdit_CopyResult.Enabled = IIf(Me.lblLat.Text = "", False, True)

        Me.inpSIP.Enabled = False

    End Sub


    ''' <summary>
    ''' The input panel is enabled only while an entry field has focus and no screen change is in
    ''' progress.
    ''' </summary>
    Private Sub txtEntry_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDistance.GotFocus, txtLonDeg1.GotFocus, txtLonMin1.GotFocus, txtLatDeg1.GotFocus, txtLatMin1.GotFocus, txtBearing.GotFocus

        If g_bScreenChanging = False Then
            SetEditMenus(Me, sender)
            Me.inpSIP.Enabled = True
        End If
    End Sub

    Private Sub txtEntry_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDistance.LostFocus, txtLonDeg1.LostFocus, txtLonMin1.LostFocus, txtLatDeg1.LostFocus, txtLatMin1.LostFocus, txtBearing.LostFocus

        If g_bScreenChanging = False Then
            Me.inpSIP.Enabled = False
        End If
    End Sub

    Private Sub mnuCalcs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
        Me.inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' Any edit invalidates the displayed position.
    ''' </summary>
    Private Sub txtEntry_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonMin1.TextChanged, txtLonDeg1.TextChanged, txtLatMin1.TextChanged, txtLatDeg1.TextChanged, txtBearing.TextChanged, txtDistance.TextChanged
        ClearResults()
    End Sub


    ''' <summary>
    ''' A hemisphere change recalculates immediately. m_bSuppress blocks re-entry and silences
    ''' DoCalc's error box, so an incomplete form just shows no result.
    ''' </summary>
    Private Sub cboEntry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLon1.SelectedIndexChanged, cboLat1.SelectedIndexChanged

        If m_bSuppress = False Then
            m_bSuppress = True

            If DoCalc() = False Then
                ClearResults()
            End If

            m_bSuppress = False
        End If

    End Sub

    ''' <summary>
    ''' Parses the labels by fixed position. For example, "N18°29.242" gives "N", "18" and "29.242";
    ''' longitude has three degree digits, so its minutes start at index 5, after the degree sign at
    ''' index 4.
    ''' </summary>
    Private Sub mnuEdit_CopyResult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyResult.Click
        Dim cTemp As String
        cTemp = Me.lblLat.Text

        g_coordClipboard.cLat = cTemp.Substring(0, 1)
        g_coordClipboard.cLatDeg = cTemp.Substring(1, 2)
        g_coordClipboard.cLatMin = cTemp.Substring(4)

        cTemp = Me.lblLon.Text
        g_coordClipboard.cLon = cTemp.Substring(0, 1)
        g_coordClipboard.cLonDeg = cTemp.Substring(1, 3)
        g_coordClipboard.cLonMin = cTemp.Substring(5)

        g_coordClipboard.bValid = True

    End Sub

#End Region

End Class
