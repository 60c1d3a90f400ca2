' Converts one coordinate pair between three entry groups: decimal degrees (group 1), degrees with
' decimal minutes (group 2), and degrees, minutes and seconds (group 3). The checked radio button
' names the source group. Converting runs CheckCoord on that group, then CaptureValues to read it
' into the shared signed fields m_dLat and m_dLon, then DisplayResults once per group to rewrite
' all three from those fields. DisplayResults writes only magnitudes into the boxes, so the sign
' lives in the hemisphere combos. The Coordinate Cut, Copy and Paste menus move the same two
' fields through the global g_coordClipboard as hemisphere letters plus degree and decimal-minute
' strings, and Samples loads fixed values straight into the fields. Option Compare Text makes
' every string equality here case-insensitive, including the "S", "W" and "-" tests.
Option Compare Text
Option Explicit On 

Imports HelpEx

Public Class frmLatLonConv

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Signed decimal degrees shared by CaptureValues, DisplayResults, CopyCoord, the paste handler
    ''' and Samples; a value of zero or more maps to hemisphere combo index 0 and a negative value
    ''' to index 1.
    ''' </summary>
    Private m_dLat As Double ' Save Latitide
    Private m_dLon As Double ' Save Longitude
    ''' <summary>
    ''' Colour index this form last applied in its Activated handler; starting at g_iCOLOUR_NONE
    ''' means the first activation applies the theme unless the global selection holds that same
    ''' value.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE
    ''' <summary>
    ''' Set to True on entry to the coordinate paste handler and back to False at its end.
    ''' </summary>
    Private m_bSuppressButtonCheck As Boolean = False ' Stop Clicking of Button completely when Pasting Coords

    Private Sub frmLatLonConv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_cAPP_TITLE

        ' Rectify textboxes and combos so they are the same height
        Me.txtLatDeg1.Height = Me.cboLat1.Height
        Me.txtLonDeg1.Height = Me.cboLon1.Height
        Me.txtLatDeg2.Height = Me.cboLat2.Height
        Me.txtLatMin2.Height = Me.cboLat2.Height
        Me.txtLonDeg2.Height = Me.cboLon2.Height
        Me.txtLonMin2.Height = Me.cboLon2.Height
        Me.txtLatDeg3.Height = Me.cboLat3.Height
        Me.txtLatMin3.Height = Me.cboLat3.Height
        Me.txtLatSec3.Height = Me.cboLat3.Height
        Me.txtLonDeg3.Height = Me.cboLon3.Height
        Me.txtLonMin3.Height = Me.cboLon3.Height
        Me.txtLonSec3.Height = Me.cboLon3.Height

        ' Group 2, degrees with decimal minutes, is the source group selected when the form opens.
        optArea2.Checked = True

    End Sub

    ''' <summary>
    ''' Runs each time the form comes to the front: it calls SetColours only when the global
    ''' selection differs from the one this form last used, so an unchanged theme is not reapplied
    ''' on every activation, then points help at this form's topic.
    ''' </summary>
    Private Sub frmLatLonConv_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Set colour theme
        If Not m_iCurrentColourIndex = g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If

        ' The help target is rebuilt from the shared help file name plus this form's topic on
        ' every activation, whichever form was active before.
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_LATLONCONV)
    End Sub

    ''' <summary>
    ''' Draws all decoration on each repaint: a foreground-colour underline beneath the heading,
    ''' three button-colour separators around groups 2 and 3, outlines around input controls for
    ''' non-default themes, and an elbow line from the group 1 radio button to the instruction
    ''' label.
    ''' </summary>
    Private Sub frmLatLonConv_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' Two pens are used in turn, each disposed once its lines are drawn.
        Dim clrPen As New Pen(g_clrColourForeGround)
        Dim iX1, iY1, iX2, iY2 As Integer
        Dim ctlItem As Control

        ' Only the heading's left, right and bottom are read; iX2 keeps the heading's right edge
        ' and also ends every separator drawn afterwards.
        With Me.lblHeading
            iX1 = .Left
            iX2 = .Left + .Width
            iY2 = .Top + .Height
        End With
        With e.Graphics
            .DrawLine(clrPen, iX1, iY2, iX2, iY2)
        End With

        clrPen.Dispose()
        ' Draw line between groups of controls
        clrPen = New Pen(g_clrColourButton)

        ' Separators run from 3 pixels left of the latitude heading label to the heading's right
        ' edge; this one sits 5 pixels above the first group 2 box, the next 5 pixels above group
        ' 3.
        iY1 = txtLatDeg2.Top - 5
        iX1 = lblLatHdg.Left - 3
        e.Graphics.DrawLine(clrPen, iX1, iY1, iX2, iY1)

        iY1 = txtLatDeg3.Top - 5
        e.Graphics.DrawLine(clrPen, iX1, iY1, iX2, iY1)

        ' The last separator lies 3 pixels below the group 3 longitude row, closing off the bottom
        ' group.
        iY1 = txtLonDeg3.Top + txtLonDeg3.Height + 3
        e.Graphics.DrawLine(clrPen, iX1, iY1, iX2, iY1)

        ' Draw Boxes for Input Ctonrols
        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then 'Black and White
            ' Every control that is neither a Label nor a RadioButton, such as the text boxes,
            ' combos and butConvert, gets a rectangle drawn on the form one pixel outside its
            ' bounds.
            For Each ctlItem In Me.Controls
                If Not TypeOf (ctlItem) Is Label And Not TypeOf (ctlItem) Is RadioButton Then
                    With ctlItem
                        e.Graphics.DrawRectangle(clrPen, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                    End With
                End If
            Next ' End For Each
        End If

        With optArea1
            ' Centre of the group 1 radio button, rounded by CInt; e.g. Left 10 and Width 15 give
            ' 10 + 7.5 = 17.5, which CInt rounds to the even value 18.
            iX1 = CInt(.Left + .Width / 2)
            iY1 = CInt(.Top + .Height / 2)
        End With

        iY2 = CInt(Me.lblInstruction.Top + Me.lblInstruction.Height / 2)

        With e.Graphics
            ' A vertical stroke from that centre to the instruction label's mid-height, then a
            ' 9-pixel stroke to the right at that height.
            .DrawLine(clrPen, iX1, iY1, iX1, iY2)
            .DrawLine(clrPen, iX1, iY2, iX1 + 9, iY2)

        End With

        clrPen.Dispose()
    End Sub

    ''' <summary>
    ''' Focus entering any coordinate text box passes that box to SetEditMenus and enables inpSIP;
    ''' both steps are skipped while g_bScreenChanging is set.
    ''' </summary>
    Private Sub txtCoord_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg1.GotFocus, txtLonDeg1.GotFocus, _
    txtLatDeg2.GotFocus, txtLatMin2.GotFocus, txtLonDeg2.GotFocus, txtLonMin2.GotFocus, txtLatDeg3.GotFocus, txtLatMin3.GotFocus, txtLatSec3.GotFocus, _
    txtLonDeg3.GotFocus, txtLonMin3.GotFocus, txtLonSec3.GotFocus


        If Not g_bScreenChanging Then
            SetEditMenus(Me, CType(sender, Control))
            inpSIP.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Wired to the two group 1 boxes; the Edit and Calcs menu Popup handlers also set
    ''' inpSIP.Enabled to False.
    ''' </summary>
    Private Sub txtCoord_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg1.LostFocus, txtLonDeg1.LostFocus

        If Not g_bScreenChanging Then
            inpSIP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the selected group through CaptureValues, then writes the pair to g_coordClipboard as
    ''' hemisphere letters with whole degrees and five-decimal minutes, and marks it valid. Example
    ''' with the Samples values 18.487367 and -64.402383: latitude becomes N, "18", "29.24202" and
    ''' longitude becomes W, "064", "24.14298".
    ''' </summary>
    Private Sub CopyCoord(ByVal iGroup As Integer)
        Dim dLat, dLon, dLatMin, dLonMin As Double

        ' Convert Coordinates back to common units.
        CaptureValues()

        ' Degrees and minutes are split from the magnitude; the sign survives only as the N/S or
        ' E/W letter.
        dLat = Math.Abs(m_dLat)
        dLatMin = (dLat - Fix(dLat)) * 60

        dLat = Fix(dLat)

        ' Minutes above 59.99999 carry into the next degree and reset to zero, so the five-decimal
        ' format never shows 60.00000; e.g. 18.9999999 gives 59.999994 minutes, stored as 19
        ' degrees 0 minutes.
        If dLatMin > 59.99999 Then
            dLat = dLat + 1
            dLatMin = 0
        End If

        dLon = Math.Abs(m_dLon)
        dLonMin = (dLon - Fix(dLon)) * 60

        dLon = Fix(dLon)

        If dLonMin > 59.99999 Then
            dLon = dLon + 1
            dLonMin = 0
        End If

        ' Save to clipboard
        g_coordClipboard.cLat = CType(IIf(m_dLat >= 0, "N", "S"), String)
        ' A zero latitude or longitude is labelled N or E; degrees are padded to two digits for
        ' latitude and three for longitude, the same widths DisplayResults uses.
        g_coordClipboard.cLatDeg = Format(dLat, "00")
        g_coordClipboard.cLatMin = Format(dLatMin, "00.00000")

        g_coordClipboard.cLon = CType(IIf(m_dLon >= 0, "E", "W"), String)
        g_coordClipboard.cLonDeg = Format(dLon, "000")
        g_coordClipboard.cLonMin = Format(dLonMin, "00.00000")
        ' bValid is the flag mnuEdit_Popup reads to enable Paste Coordinate.
        g_coordClipboard.bValid = True

    End Sub

    ''' <summary>
    ''' Copy must run before clear, because CopyCoord reads the group's boxes through CaptureValues
    ''' and ClearCoord empties them.
    ''' </summary>
    Private Sub mnuEdit_CutCoord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_CutCoord.Click

        If optArea1.Checked Then
            CopyCoord(1)
            ClearCoord(1)
        ElseIf optArea2.Checked Then
            CopyCoord(2)
            ClearCoord(2)
        ElseIf optArea3.Checked Then
            CopyCoord(3)
            ClearCoord(3)
        End If


    End Sub

    ''' <summary>
    ''' Copies whichever group is selected; CaptureValues also overwrites m_dLat and m_dLon from
    ''' that group on the way.
    ''' </summary>
    Private Sub mnuEdit_CopyCoord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyCoord.Click
        If optArea1.Checked Then
            CopyCoord(1)
        ElseIf optArea2.Checked Then
            CopyCoord(2)
        ElseIf optArea3.Checked Then
            CopyCoord(3)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds signed decimal degrees from the clipboard strings and writes them only into the
    ''' selected group, leaving the other two groups as they were. Example: "18" and "29.24202" with
    ''' "S" give -(18 + 0.487367) = -18.487367.
    ''' </summary>
    Private Sub mnuEdit_PasteCoord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_PasteCoord.Click
        Dim iGroup As Integer
        m_bSuppressButtonCheck = True

        If optArea1.Checked Then
            iGroup = 0
        ElseIf optArea2.Checked Then
            iGroup = 1
        ElseIf optArea3.Checked Then
            iGroup = 2
        End If

        m_dLat = CDbl(g_coordClipboard.cLatDeg)
        ' Minutes are added as sixtieths before the hemisphere test, so an S or W letter negates
        ' the whole value, not just the degrees.
        m_dLat = m_dLat + (CDbl(g_coordClipboard.cLatMin) / 60)
        If g_coordClipboard.cLat = "S" Then m_dLat = -m_dLat

        m_dLon = CDbl(g_coordClipboard.cLonDeg)
        m_dLon = m_dLon + (CDbl(g_coordClipboard.cLonMin) / 60)
        If g_coordClipboard.cLon = "W" Then m_dLon = -m_dLon

        If optArea1.Checked Then
            DisplayResults(1)
        ElseIf optArea2.Checked Then
            DisplayResults(2)
        ElseIf optArea3.Checked Then
            DisplayResults(3)
        End If
        m_bSuppressButtonCheck = False
    End Sub

    Private Sub mnuEdit_ClearCoord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_ClearCoord.Click
        If optArea1.Checked Then
            ClearCoord(1)
        ElseIf optArea2.Checked Then
            ClearCoord(2)
        ElseIf optArea3.Checked Then
            ClearCoord(3)
        End If

    End Sub

    ''' <summary>
    ''' Blanks both hemisphere combos by setting SelectedIndex to -1 and empties every text box of
    ''' one group; a group number other than 1, 2 or 3 matches no case and changes nothing.
    ''' </summary>
    Private Sub ClearCoord(ByVal iGroup As Integer)
        Select Case iGroup
            Case 1
                Me.cboLat1.SelectedIndex = -1
                Me.txtLatDeg1.Text = ""
                Me.cboLon1.SelectedIndex = -1
                Me.txtLonDeg1.Text = ""
            Case 2
                Me.cboLat2.SelectedIndex = -1
                Me.txtLatDeg2.Text = ""
                Me.txtLatMin2.Text = ""

                Me.cboLon2.SelectedIndex = -1
                Me.txtLonDeg2.Text = ""
                Me.txtLonMin2.Text = ""
            Case 3
                Me.cboLat3.SelectedIndex = -1
                Me.txtLatDeg3.Text = ""
                Me.txtLatMin3.Text = ""
                Me.txtLatSec3.Text = ""

                Me.cboLon3.SelectedIndex = -1
                Me.txtLonDeg3.Text = ""
                Me.txtLonMin3.Text = ""
                Me.txtLonSec3.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Loads a fixed positive latitude and negative longitude straight into the fields and shows
    ''' them in the selected group only, with no validation; the latitude lands on hemisphere index
    ''' 0 and the longitude on index 1.
    ''' </summary>
    Private Sub mnuEdit_Samples_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click
        m_dLat = 18.487367
        m_dLon = -64.402383

        If optArea1.Checked Then
            DisplayResults(1)
        ElseIf optArea2.Checked Then
            DisplayResults(2)
        ElseIf optArea3.Checked Then
            DisplayResults(3)
        End If

    End Sub

    ''' <summary>
    ''' Reads the selected group's boxes into m_dLat and m_dLon as signed decimal degrees. Every box
    ''' of that group must hold a number and each hemisphere combo must have text: CDbl of empty
    ''' text and Substring(0, 1) of an empty string both raise. The Convert button runs CheckCoord
    ''' before calling it.
    ''' </summary>
    Private Sub CaptureValues()

        Dim strSign1, strSign2, strSign3, strSign4 As String

        If optArea1.Checked Then
            m_dLat = CDbl(Me.txtLatDeg1.Text)
            m_dLon = CDbl(Me.txtLonDeg1.Text)

            ' The sign comes from the first character of the hemisphere combo's text: only a
            ' leading "-" negates.
            strSign1 = Me.cboLat1.Text.Substring(0, 1)
            If strSign1 = "-" Then m_dLat = -m_dLat
            strSign2 = Me.cboLon1.Text.Substring(0, 1)
            If strSign2 = "-" Then m_dLon = -m_dLon


        ElseIf optArea2.Checked Then
            m_dLat = CDbl(Me.txtLatDeg2.Text)
            m_dLon = CDbl(Me.txtLonDeg2.Text)

            ' Minutes add as sixtieths of a degree before the sign is applied, so a "-" hemisphere
            ' negates the whole total; e.g. 18 and 29.24202 with "-" give -18.487367.
            m_dLat = m_dLat + (CDbl(Me.txtLatMin2.Text) / 60)
            m_dLon = m_dLon + (CDbl(Me.txtLonMin2.Text) / 60)

            strSign3 = Me.cboLat2.Text.Substring(0, 1)
            If strSign3 = "-" Then m_dLat = -m_dLat
            strSign4 = Me.cboLon2.Text.Substring(0, 1)
            If strSign4 = "-" Then m_dLon = -m_dLon

        ElseIf optArea3.Checked Then
            m_dLat = CDbl(Me.txtLatDeg3.Text)
            m_dLon = CDbl(Me.txtLonDeg3.Text)

            m_dLat = m_dLat + (CDbl(Me.txtLatMin3.Text) / 60)
            m_dLon = m_dLon + (CDbl(Me.txtLonMin3.Text) / 60)

            ' Seconds add as 3600ths; e.g. 18, 29 and 14.5212 give 18 + 0.4833333 + 0.0040337 =
            ' 18.487367.
            m_dLat = m_dLat + (CDbl(Me.txtLatSec3.Text) / 3600)
            m_dLon = m_dLon + (CDbl(Me.txtLonSec3.Text) / 3600)

            strSign3 = Me.cboLat3.Text.Substring(0, 1)
            If strSign3 = "-" Then m_dLat = -m_dLat
            strSign4 = Me.cboLon3.Text.Substring(0, 1)
            If strSign4 = "-" Then m_dLon = -m_dLon


        End If

    End Sub

    ''' <summary>
    ''' Writes m_dLat and m_dLon into one group's boxes: magnitudes go in the text boxes, and each
    ''' hemisphere combo gets index 0 for zero or positive values and 1 for negative ones. The
    ''' fields are read and never changed, so calling it for groups 1, 2 and 3 in turn shows the
    ''' same coordinate three ways.
    ''' </summary>
    Private Sub DisplayResults(ByVal iGroup As Integer)

        Dim dLat, dlon As Double
        Dim dMin1, dSec1, dMin2, dSec2 As Double

        dLat = Math.Abs(m_dLat)
        dlon = Math.Abs(m_dLon)

        Select Case iGroup

            Case 1
                ' The format keeps at least two integer digits and one decimal, plus optional
                ' further decimals: 18.487367 shows as "18.487367" and 5 as "05.0"; longitude pads
                ' to three digits, e.g. "064.402383".
                Me.txtLatDeg1.Text = Format(dLat, "00.0################")
                Me.txtLonDeg1.Text = Format(dlon, "000.0################")
                Me.cboLat1.SelectedIndex = CInt(IIf(m_dLat >= 0, 0, 1))
                Me.cboLon1.SelectedIndex = CInt(IIf(m_dLon >= 0, 0, 1))


            Case 2
                ' Minutes are the fractional degree times 60, taken before the degrees are
                ' truncated; the sample latitude 18.487367 splits into 18 and 29.24202.
                dMin1 = (dLat - Fix(dLat)) * 60
                dLat = Fix(dLat)

                ' Keeps minutes in the 0 to 60 range: a value of 60 or more moves one whole degree
                ' up and drops by 60.
                If dMin1 >= 60 Then
                    dLat = dLat + 1
                    dMin1 = dMin1 - 60
                End If

                dMin2 = (dlon - Fix(dlon)) * 60
                dlon = Fix(dlon)

                If dMin2 >= 60 Then
                    dlon = dlon + 1
                    dMin2 = dMin2 - 60
                End If

                ' Degrees are whole here, padded as "18" and "064"; only the minutes keep
                ' decimals.
                Me.txtLatDeg2.Text = Format(dLat, "00")
                Me.txtLatMin2.Text = Format(dMin1, "00.0################")
                Me.txtLonDeg2.Text = Format(dlon, "000")
                Me.txtLonMin2.Text = Format(dMin2, "00.0################")
                Me.cboLat2.SelectedIndex = CInt(IIf(m_dLat >= 0, 0, 1))
                Me.cboLon2.SelectedIndex = CInt(IIf(m_dLon >= 0, 0, 1))


            Case 3
                ' Seconds come from the fractional minute times 60 before either value is
                ' truncated; the sample latitude gives 29.24202 minutes and about 14.5212 seconds,
                ' shown as 18, 29 and 14.5212.
                dMin1 = (dLat - Fix(dLat)) * 60
                dSec1 = (dMin1 - Fix(dMin1)) * 60

                dLat = Fix(dLat)
                dMin1 = Fix(dMin1)

                ' Seconds carry into minutes first, so a carry that lifts the minutes to 60 is
                ' then passed to the degrees by the next test.
                If dSec1 >= 60 Then
                    dMin1 = dMin1 + 1
                    dSec1 = dSec1 - 60
                End If

                If dMin1 >= 60 Then
                    dLat = dLat + 1
                    dMin1 = dMin1 - 60
                End If

                ' Longitude follows the same steps: 64.402383 gives 64 degrees, 24 minutes and
                ' about 8.5788 seconds.
                dMin2 = (dlon - Fix(dlon)) * 60
                dSec2 = (dMin2 - Fix(dMin2)) * 60

                dlon = Fix(dlon)
                dMin2 = Fix(dMin2)

                If dSec2 >= 60 Then
                    dMin2 = dMin2 + 1
                    dSec2 = dSec2 - 60
                End If

                If dMin2 >= 60 Then
                    dlon = dlon + 1
                    dMin2 = dMin2 - 60
                End If

                ' Minutes are whole numbers padded to two digits; seconds keep their decimals,
                ' e.g. 8.5788 shows as "08.5788".
                Me.txtLatDeg3.Text = Format(dLat, "00")
                Me.txtLatMin3.Text = Format(dMin1, "00")
                Me.txtLatSec3.Text = Format(dSec1, "00.0################")
                Me.txtLonDeg3.Text = Format(dlon, "000")
                Me.txtLonMin3.Text = Format(dMin2, "00")
                Me.txtLonSec3.Text = Format(dSec2, "00.0################")
                Me.cboLat3.SelectedIndex = CInt(IIf(m_dLat >= 0, 0, 1))
                Me.cboLon3.SelectedIndex = CInt(IIf(m_dLon >= 0, 0, 1))

        End Select

    End Sub

    ''' <summary>
    ''' Each Calcs menu item hands its form constant to GoToForm; this form's own entry, Home and
    ''' About are handled the same way.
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

    ''' <summary>
    ''' Passes the edited box to SetEditMenus after every text change, not only on focus.
    ''' </summary>
    Private Sub Area1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg1.TextChanged, txtLonDeg1.TextChanged
        SetEditMenus(Me, CType(sender, Control))
    End Sub

    Private Sub Area2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg2.TextChanged, txtLonDeg2.TextChanged, _
    txtLatMin2.TextChanged, txtLonMin2.TextChanged
        SetEditMenus(Me, CType(sender, Control))
    End Sub

    Private Sub Area3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatDeg3.TextChanged, txtLonDeg3.TextChanged, _
    txtLatMin3.TextChanged, txtLonMin3.TextChanged, txtLatSec3.TextChanged, txtLonSec3.TextChanged
        SetEditMenus(Me, CType(sender, Control))
    End Sub

    ''' <summary>
    ''' The plain Cut, Copy, Paste and Clear items act on text through DoEditMenus, separate from
    ''' the Coordinate items that move a whole pair through g_coordClipboard.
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
    ''' Cut Coordinate and Copy Coordinate follow butConvert's enabled state; Paste Coordinate is
    ''' enabled only once CopyCoord has set bValid; inpSIP is disabled when the menu opens.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        Dim bEnabled As Boolean = butConvert.Enabled

        mnuEdit_CutCoord.Enabled = bEnabled
        mnuEdit_CopyCoord.Enabled = bEnabled
        mnuEdit_PasteCoord.Enabled = g_coordClipboard.bValid

        inpSIP.Enabled = False
    End Sub

    Private Sub mnuCalcs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
        inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' Combo focus updates the edit menus but, unlike the text-box focus handler, leaves inpSIP
    ''' unchanged; the group 1 and group 2 combos are the ones wired to these two handlers.
    ''' </summary>
    Private Sub cboCoord1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLat1.GotFocus, cboLon1.GotFocus
        If Not g_bScreenChanging Then SetEditMenus(Me, CType(sender, Control))
    End Sub

    Private Sub cboCoord2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLat2.GotFocus, cboLon2.GotFocus
        If Not g_bScreenChanging Then SetEditMenus(Me, CType(sender, Control))
    End Sub

    ''' <summary>
    ''' After CheckCoord passes for the selected group, CaptureValues fills the fields from it and
    ''' DisplayResults refreshes all three groups. The source group is rewritten too, in its
    ''' normalised form, so a typed "5" in group 1 becomes "05.0".
    ''' </summary>
    Private Sub butConvert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butConvert.Click

        If optArea1.Checked Then
            If CheckCoord(1) Then
                CaptureValues()
                DisplayResults(1)
                DisplayResults(2)
                DisplayResults(3)
            End If
        ElseIf optArea2.Checked Then
            If CheckCoord(2) Then
                CaptureValues()
                DisplayResults(1)
                DisplayResults(2)
                DisplayResults(3)
            End If
        ElseIf optArea3.Checked Then
            If CheckCoord(3) Then
                CaptureValues()
                DisplayResults(1)
                DisplayResults(2)
                DisplayResults(3)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks one group's fields in screen order and stops at the first problem. Each failure sets
    ''' Ctrl to the offending control and raises error 100 with a message; the Catch shows that
    ''' message and focuses Ctrl. It returns True only when every test passes, and a group number
    ''' outside 1 to 3 matches no case and also returns True. Hemisphere combos are only tested for
    ''' non-empty text.
    ''' </summary>
    Private Function CheckCoord(ByVal iGroup As Integer) As Boolean
        ' Validation
        CheckCoord = False
        Dim strErr As String
        Dim bCtrlSet As Boolean
        Dim Ctrl As Control

        Try
            Dim dLatDeg, dLonDeg, dLatMin, dLonMin, dLatSec, dLonSec, dTmp As Double
            Select Case iGroup

                Case 1
                    ' Decimal degrees: latitude 0 to 90 and longitude 0 to 180 inclusive, both as
                    ' magnitudes because the combo supplies the sign.
                    If Me.cboLat1.Text = "" Then
                        Ctrl = Me.cboLat1
                        Err.Raise(100, , "A Latitude Hemisphere must be selected.")
                    Else
                        strErr = "Latitude Degrees must be "
                        Ctrl = Me.txtLatDeg1
                        If Me.txtLatDeg1.Text = "" Then
                            Err.Raise(100, , strErr & "entered.")
                        ElseIf Not IsNumeric(Me.txtLatDeg1.Text) Then
                            Err.Raise(100, , strErr & "numeric.")
                        Else
                            dLatDeg = CDbl(Me.txtLatDeg1.Text)
                            'End validate (begin check other entries)
                            If dLatDeg < 0 Or dLatDeg > 90 Then
                                Err.Raise(100, , strErr & "between 0 and 90.")
                            ElseIf Me.cboLon1.Text = "" Then
                                Ctrl = Me.cboLon1
                                strErr = "A Longitude Hemisphere must be selected."
                                Err.Raise(100, , strErr)
                            Else
                                strErr = "Longitude Degrees must be "
                                Ctrl = Me.txtLonDeg1
                                If Me.txtLonDeg1.Text = "" Then
                                    Err.Raise(100, , strErr & "entered.")
                                ElseIf Not IsNumeric(Me.txtLonDeg1.Text) Then
                                    Err.Raise(100, , strErr & "numeric.")
                                Else
                                    dLonDeg = CDbl(Me.txtLonDeg1.Text)
                                    If dLonDeg < 0 Or dLonDeg > 180 Then
                                        Err.Raise(100, , strErr & "between 0 and 180.")
                                    End If
                                    'End longitude check
                                End If
                            End If 'End LatDeg<90
                        End If 'End If dlatdeg="" 
                    End If

                Case 2
                    If Me.cboLat2.Text = "" Then
                        Ctrl = Me.cboLat2
                        strErr = "A Latitude Hemisphere must be selected."
                        Err.Raise(100, , strErr)
                    Else
                        strErr = "Latitude Degrees must be "
                        Ctrl = Me.txtLatDeg2
                        If Me.txtLatDeg2.Text = "" Then
                            Err.Raise(100, , strErr & "entered.")
                        ElseIf Not IsNumeric(Me.txtLatDeg2.Text) Then
                            Err.Raise(100, , strErr & "numeric.")
                        Else
                            dLatDeg = CDbl(Me.txtLatDeg2.Text)
                            If dLatDeg < 0 Or dLatDeg > 90 Then
                                Err.Raise(100, , strErr & "between 0 and 90.")
                            Else
                                strErr = "Latitude Minutes must be "
                                Ctrl = Me.txtLatMin2
                                If Me.txtLatMin2.Text = "" Then
                                    Err.Raise(100, , strErr & "entered.")
                                ElseIf Not IsNumeric(Me.txtLatMin2.Text) Then
                                    Err.Raise(100, , strErr & "numeric.")
                                Else
                                    dLatMin = CDbl(Me.txtLatMin2.Text)
                                    ' Minutes may be fractional but must stay below 60: 59.9999999
                                    ' passes and 60 fails.
                                    If dLatMin < 0 Or dLatMin >= 60 Then
                                        Err.Raise(100, , strErr & "between 0 and 59.999999.")
                                    ElseIf dLatDeg + (dLatMin / 60) > 90 Then
                                        Err.Raise(100, , "Latitude Degrees + Minutes cannot be greater than 90.")
                                    ElseIf Me.cboLon2.Text = "" Then
                                        Ctrl = Me.cboLon2
                                        Err.Raise(100, , "A Longitude Hemisphere must be selected.")
                                    Else
                                        strErr = "Longitude Degrees must be "
                                        Ctrl = Me.txtLonDeg2
                                        If Me.txtLonDeg2.Text = "" Then
                                            Err.Raise(100, , strErr & "entered.")
                                        ElseIf Not IsNumeric(Me.txtLonDeg2.Text) Then
                                            Err.Raise(100, , strErr & "numeric.")
                                        Else
                                            dLonDeg = CDbl(Me.txtLonDeg2.Text)
                                            If dLonDeg < 0 Or dLonDeg > 180 Then
                                                Err.Raise(100, , strErr & "between 0 and 180.")
                                            Else
                                                strErr = "Longitude Minutes must be "
                                                Ctrl = Me.txtLonMin2
                                                If Me.txtLonMin2.Text = "" Then
                                                    Err.Raise(100, , strErr & "entered.")
                                                ElseIf Not IsNumeric(Me.txtLonMin2.Text) Then
                                                    Err.Raise(100, , strErr & "numeric.")
                                                Else
                                                    dLonMin = CDbl(Me.txtLonMin2.Text)
                                                    If dLonMin < 0 Or dLonMin >= 60 Then
                                                        Err.Raise(100, , strErr & "between 0 and 59.999999.")
                                                    Else

                                                        ' The same combined limit for longitude: 180 degrees
                                                        ' 0.1 minutes gives 180.0017 and is rejected.
                                                        dTmp = dLonDeg + (dLonMin / 60)
                                                        If dTmp > 180 Then
                                                            Err.Raise(100, , "Longitude Degrees + Minutes cannot be greater than 180.")
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If 'End lat1<90
                        End If 'end if dlat1 = "" 
                    End If

                Case 3
                    If Me.cboLat3.Text = "" Then
                        Ctrl = Me.cboLat3
                        strErr = "A Latitude Hemisphere must be selected."
                        Err.Raise(100, , strErr)
                    Else
                        strErr = "Latitude Degrees must be "
                        Ctrl = Me.txtLatDeg3
                        If Me.txtLatDeg3.Text = "" Then
                            Err.Raise(100, , strErr & "entered.")
                        ElseIf Not IsNumeric(Me.txtLatDeg3.Text) Then
                            Err.Raise(100, , strErr & "numeric.")
                        Else
                            dLatDeg = CDbl(Me.txtLatDeg3.Text)
                            If dLatDeg < 0 Or dLatDeg > 90 Then
                                Err.Raise(100, , strErr & "between 0 and 90.")
                            Else
                                strErr = "Latitude Minutes must be "
                                Ctrl = Me.txtLatMin3
                                If Me.txtLatMin3.Text = "" Then
                                    Err.Raise(100, , strErr & "entered.")
                                ElseIf Not IsNumeric(Me.txtLatMin3.Text) Then
                                    Err.Raise(100, , strErr & "numeric.")
                                Else
                                    dLatMin = CDbl(Me.txtLatMin3.Text)
                                    ' Here minutes allow 0 to 59 inclusive; only the range is
                                    ' tested, so a fractional value such as 58.5 also passes.
                                    If dLatMin < 0 Or dLatMin > 59 Then
                                        Err.Raise(100, , strErr & "between 0 and 59.")
                                    Else
                                        strErr = "Latitude Seconds must be "
                                        Ctrl = Me.txtLatSec3
                                        If Me.txtLatSec3.Text = "" Then
                                            Err.Raise(100, , strErr & "entered.")
                                        ElseIf Not IsNumeric(Me.txtLatSec3.Text) Then
                                            Err.Raise(100, , strErr & "numeric.")
                                        Else
                                            dLatSec = CDbl(Me.txtLatSec3.Text)
                                            ' Seconds must be under 60, and the three parts
                                            ' together may not pass 90; e.g. 89, 59, 59.9 totals
                                            ' 89.99997 and passes, while 90, 0, 1 totals 90.00028
                                            ' and fails.
                                            If dLatSec < 0 Or dLatSec >= 60 Then
                                                Err.Raise(100, , strErr & "between 0 and 59.999999.")
                                            ElseIf dLatDeg + (dLatMin / 60) + (dLatSec / 3600) > 90 Then
                                                Err.Raise(100, , "Latitude Degrees + Minutes + Seconds cannot be greater than 90.")
                                            ElseIf Me.cboLon3.Text = "" Then
                                                Ctrl = Me.cboLon3
                                                strErr = "A Longitude Hemisphere must be selected."
                                                Err.Raise(100, , strErr)
                                            Else
                                                strErr = "Longitude Degrees must be "
                                                Ctrl = Me.txtLonDeg3
                                                If Me.txtLonDeg3.Text = "" Then
                                                    Err.Raise(100, , strErr & "entered.")
                                                ElseIf Not IsNumeric(Me.txtLonDeg3.Text) Then
                                                    Err.Raise(100, , strErr & "numeric.")
                                                Else
                                                    dLonDeg = CDbl(Me.txtLonDeg3.Text)
                                                    If dLonDeg < 0 Or dLonDeg > 180 Then
                                                        Err.Raise(100, , strErr & "between 0 and 180.")
                                                    Else
                                                        strErr = "Longitude Minutes must be "
                                                        Ctrl = Me.txtLonMin3
                                                        If Me.txtLonMin3.Text = "" Then
                                                            Err.Raise(100, , strErr & "entered.")
                                                        ElseIf Not IsNumeric(Me.txtLonMin3.Text) Then
                                                            Err.Raise(100, , strErr & "numeric.")
                                                        Else
                                                            dLonMin = CDbl(Me.txtLonMin3.Text)
                                                            If dLonMin < 0 Or dLonMin > 59 Then
                                                                Err.Raise(100, , strErr & "between 0 and 59.")
                                                            Else
                                                                strErr = "Longitude Seconds must be "
                                                                Ctrl = Me.txtLonSec3
                                                                If Me.txtLonSec3.Text = "" Then
                                                                    Err.Raise(100, , strErr & "entered.")
                                                                ElseIf Not IsNumeric(Me.txtLonSec3.Text) Then
                                                                    Err.Raise(100, , strErr & "numeric.")
                                                                Else
                                                                    dLonSec = CDbl(Me.txtLonSec3.Text)
                                                                    If dLonSec < 0 Or dLonSec >= 60 Then
                                                                        Err.Raise(100, , strErr & "between 0 and 59.999999.")
                                                                    Else
                                                                        ' Validate Lat/Lon Overall
                                                                        dTmp = dLonDeg + (dLonMin / 60) + (dLonSec / 3600)
                                                                        ' E.g. 179, 59, 59.9 totals 179.99997 and passes;
                                                                        ' 180, 0, 1 totals 180.00028 and fails.
                                                                        If dTmp > 180 Then
                                                                            Err.Raise(100, , "Longitude Degrees + Minutes + Seconds cannot be greater than 180.")
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If 'End Lat1<90
                        End If 'End dlat3="" 
                    End If
            End Select

            ' Reached only when no Err.Raise fired; CBool(1) is True.
            CheckCoord = CBool(1)

        Catch ex As Exception
            ' Choose maps groups 1, 2 and 3 to "Top", "Middle" and "Bottom" so the message names
            ' the group's place on screen; the form title is the dialog caption.
            MessageBox.Show(Choose(iGroup, "Top", "Middle", "Bottom") & " Group:" & vbNewLine & ex.Message, Me.Text)
            ' Focus moves to the control recorded just before the raise, and the function result
            ' stays False.
            Ctrl.Focus()
            Exit Function
        End Try

    End Function

End Class
