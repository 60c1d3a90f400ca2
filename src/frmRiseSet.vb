' Computes sunrise, sunset, solar transit, civil, nautical and astronomical twilight, and moon
' rise and set times for an entered latitude, longitude and date, using clsEphemeris. Load reads
' the saved coordinates and time settings from the registry into the controls and then runs
' DoCalc, and Deactivate writes them back. The shared flag m_bSuppress stops control events from
' recalculating while code changes several controls; such code sets it, makes the changes,
' restores it and then calculates once. DoCalc checks the input, asks clsEphemeris for each event
' and turns the hour values into HHMM text through MakeString and ParseTime. Option Compare Text
' makes the "S", "W", "True" and time-zone text comparisons case-insensitive.
Option Compare Text
Option Explicit On
Imports System.Drawing.Drawing2D

Partial Public Class frmRiseSet

    ''' <summary>
    ''' Holds the colour selection that was last applied to this form, so Activated calls SetColours
    ''' only when the global selection has changed since then.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE
    ''' <summary>
    ''' Starts True so the change events fired while Load fills the controls do not calculate. Load
    ''' clears it just before its own DoCalc.
    ''' </summary>
    Private m_bSuppress As Boolean = True

    ''' <summary>
    ''' Declared WithEvents so the ValueChanged, DropDown and CloseUp handlers below are bound to
    ''' the picker built in the constructor.
    ''' </summary>
    Private WithEvents ctlDatePicker As DateTimePickerControl.DatePicker

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The picker takes the place of the designer label lblDatePicker. It copies the label's
        ' position and size, joins the label's parent and then the label is removed, so the label
        ' only marks the layout.
        ctlDatePicker = New DateTimePickerControl.DatePicker()
        ctlDatePicker.Location = lblDatePicker.Location
        ctlDatePicker.Size = lblDatePicker.Size
        lblDatePicker.Parent.Controls.Add(ctlDatePicker)
        lblDatePicker.Parent.Controls.Remove(lblDatePicker)

    End Sub

#Region " Constants and Structures "

    ''' <summary>
    ''' Whole hours and rounded minutes produced by ParseTime. Both are Doubles so they can go
    ''' straight into Format with "00".
    ''' </summary>
    Private Structure HrsMins
        Public dHrs As Double
        Public dMins As Double
    End Structure
    ''' <summary>
    ''' The rise and set display texts that MakeString builds for one event type.
    ''' </summary>
    Private Structure DualString
        Public cRise As String
        Public cSet As String
    End Structure

#End Region

#Region " Form events "

    ''' <summary>
    ''' Fills the controls from the saved registry values while m_bSuppress is still True, and then
    ''' calculates once for today's date.
    ''' </summary>
    Private Sub frmRiseSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = g_cAPP_TITLE

        Dim cValue As String
        Dim dValue, dMinutes As Double
        Dim i As Integer
        Dim rk As OpenNETCF.Win32.RegistryKey

        ' Opened read-only. Every value is stored as a string and has a default, which is used
        ' when the value is absent.
        rk = OpenNETCF.Win32.Registry.CurrentUser.OpenSubKey(g_cREGKEY, False)

        ' Latitude is stored as signed decimal degrees. Zero or more selects index 0 and a
        ' negative value selects index 1. For example, -18.4873667 gives index 1, degrees "18" and
        ' minutes about 29.242.
        cValue = CStr(rk.GetValue(g_cREG_LAT, "0"))
        dValue = CDbl(cValue)
        cboLatNS.SelectedIndex = CInt(IIf(dValue >= 0, 0, 1))
        dValue = Math.Abs(dValue)
        ' Fix truncates toward zero, so after Abs the fraction times 60 gives the minutes. For
        ' example, 18.5 gives 0.5 * 60 = 30.
        dMinutes = (dValue - Fix(dValue)) * 60.0
        txtLatDeg.Text = Fix(dValue).ToString()
        txtLatMin.Text = dMinutes.ToString()

        cValue = CStr(rk.GetValue(g_cREG_LON, "0"))
        dValue = CDbl(cValue)
        ' The mapping is the reverse of latitude: a negative longitude selects index 0 and any
        ' other value selects index 1. It therefore depends on the order of the items in cboLonEW.
        cboLonEW.SelectedIndex = CInt(IIf(dValue < 0, 0, 1))
        dValue = Math.Abs(dValue)
        dMinutes = (dValue - Fix(dValue)) * 60.0
        txtLonDeg.Text = Fix(dValue).ToString()
        txtLonMin.Text = dMinutes.ToString()

        ' With suppression still on, SetGMT here only enables or disables the DST and time-zone
        ' controls.
        cValue = CStr(rk.GetValue(g_cREG_GMT, "True"))
        chkGMT.Checked = (cValue = "True")
        SetGMT()

        cValue = CStr(rk.GetValue(g_cREG_DST, "False"))
        chkDST.Checked = (cValue = "True")

        ' The time zone is saved as the combo's display text and found again by matching that
        ' text. Index 17 is used when nothing is saved, and also when the loop runs past the last
        ' item without a match, which leaves i equal to Count.
        cValue = CStr(rk.GetValue(g_cREG_TZ, ""))
        i = 17
        If cValue <> "" Then
            For i = 0 To cboTimeZone.Items.Count - 1
                If cboTimeZone.Items(i) = cValue Then Exit For
            Next
            If i = cboTimeZone.Items.Count Then i = 17
        End If
        ' This raises SelectedIndexChanged while suppressed, so the handler records the index in
        ' m_iComboLast but does not calculate.
        cboTimeZone.SelectedIndex = i

        rk.Close()

        ' The date is not saved and always opens on today.
        With ctlDatePicker
            .DateFormat = DateTimePickerControl.DateTimePickerFormat.Medium
            .ForeColor = g_clrColourForeGround
            .BackColor = g_clrColourBackGround
            .Value = Date.Today
        End With

        ' Makes the degree and minute boxes as tall as the hemisphere combos next to them.
        txtLatDeg.Height = cboLatNS.Height
        txtLatMin.Height = cboLatNS.Height
        txtLonDeg.Height = cboLonEW.Height
        txtLonMin.Height = cboLonEW.Height

        ' From here on, control events recalculate, and DoCalc shows any validation error in a
        ' message box.
        m_bSuppress = False

        DoCalc()

    End Sub
    ''' <summary>
    ''' Re-applies colours only when the global selection changed while another form was active.
    ''' Each activation also points the help system at this form's topic.
    ''' </summary>
    Private Sub frmRiseSet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If

        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_RISESET)

    End Sub
    ''' <summary>
    ''' Saves the current entry as signed decimal degrees, in the form Load reads back. A
    ''' non-numeric degree box counts as 0. Minutes are added only when the degrees are numeric. For
    ''' example, "18", "29.242" and "S" give -(18 + 29.242/60) = -18.48737.
    ''' </summary>
    Private Sub frmRiseSet_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        'save coords for next run...
        Dim dLat As Double = 0
        Dim dLon As Double = 0
        If IsNumeric(txtLatDeg.Text) Then
            dLat = CDbl(txtLatDeg.Text)
            If IsNumeric(txtLatMin.Text) Then dLat = dLat + CDbl(txtLatMin.Text) / 60.0
        End If
        If IsNumeric(txtLonDeg.Text) Then
            dLon = CDbl(txtLonDeg.Text)
            If IsNumeric(txtLonMin.Text) Then dLon = dLon + CDbl(txtLonMin.Text) / 60.0
        End If
        If cboLatNS.Text = "S" Then dLat = -dLat
        If cboLonEW.Text = "W" Then dLon = -dLon

        Dim rk As OpenNETCF.Win32.RegistryKey
        ' Opened writable so the values can be set.
        rk = OpenNETCF.Win32.Registry.CurrentUser.OpenSubKey(g_cREGKEY, True)
        With rk
            .SetValue(g_cREG_LAT, dLat.ToString())
            .SetValue(g_cREG_LON, dLon.ToString())
            ' Booleans are written as "True" or "False" because Load compares against "True".
            .SetValue(g_cREG_GMT, IIf(chkGMT.Checked, "True", "False"))
            .SetValue(g_cREG_DST, IIf(chkDST.Checked, "True", "False"))
            ' The time-zone text is stored rather than its index, and Load matches it against the
            ' combo items.
            .SetValue(g_cREG_TZ, cboTimeZone.Text)
            .Close()
        End With

    End Sub

#Region " Drawing-related "

    ''' <summary>
    ''' Draws a line under the heading in the foreground colour and two separators at fixed y
    ''' positions 126 and 230 in the button colour. When the colour scheme is not the default, it
    ''' also outlines every direct child control that is not a Label, one pixel outside its bounds.
    ''' </summary>
    Private Sub frmRiseSet_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim pn As New Pen(g_clrColourForeGround)
        With lblHeading
            e.Graphics.DrawLine(pn, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        ' The first pen is disposed before the variable is reused, because a pen can't change
        ' colour.
        pn.Dispose()
        pn = New Pen(g_clrColourButton)
        e.Graphics.DrawLine(pn, lblHeading.Left, 126, lblHeading.Left + lblHeading.Width, 126)
        e.Graphics.DrawLine(pn, lblHeading.Left, 230, lblHeading.Left + lblHeading.Width, 230)

        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            Dim OldCtl, NewCtl As Control
            ' Me.Controls holds only direct children, so controls inside containers are not
            ' outlined.
            For Each OldCtl In Me.Controls
                If Not TypeOf OldCtl Is Label Then
                    NewCtl = OldCtl
                    e.Graphics.DrawRectangle(pn, NewCtl.Left - 1, _
                        NewCtl.Top - 1, NewCtl.Width + 1, NewCtl.Height + 1)
                    NewCtl = Nothing
                End If
            Next
        End If

        pn.Dispose()
    End Sub

#End Region

#End Region

#Region " Calc button "

    Private Sub butCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCalc.Click

        DoCalc()

    End Sub
    ''' <summary>
    ''' Returns True only when every result was filled in. Each failure, including the validation
    ''' errors raised with Err.Raise, lands in the Catch block. The results are cleared first, so a
    ''' failure part way through leaves only the labels that were already set.
    ''' </summary>
    Private Function DoCalc() As Boolean

        Dim cCheckText As String = ""
        Dim bOK As Boolean = False

        Try
            ClearResults()

            Dim objSunMoon As New clsEphemeris
            objSunMoon.DST = chkDST.Checked
            ' The offset is the text before the first space in the time-zone item, so each item
            ' must begin with a number followed by a space. Without a space, InStr returns 0,
            ' Substring gets length -1 and throws, and the Catch reports it.
            Dim i As Integer = InStr(cboTimeZone.Text, " ")
            objSunMoon.TimeZone = CDbl(cboTimeZone.Text.Substring(0, i - 1))
            objSunMoon.ReturnUTC = chkGMT.Checked

            ' The checks run in screen order and the first failure stops the calculation. Its
            ' message becomes ex.Message in the Catch.
            If cboLatNS.SelectedIndex = -1 Then Err.Raise(100, , "Lat N/S: " & vbCrLf & _
                    "A selection is required.")
            ' CheckCoordEntry returns an empty string for valid input and otherwise the reason the
            ' input is rejected.
            cCheckText = CheckCoordEntry(g_cREG_LAT, "Deg", txtLatDeg.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Lat Degrees: " & vbCrLf & _
                    cCheckText)
            cCheckText = CheckCoordEntry(g_cREG_LAT, "Min", txtLatMin.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Lat Minutes: " & vbCrLf & _
                    cCheckText)
            If cboLonEW.SelectedIndex = -1 Then Err.Raise(100, , "Origin Lon E/W: " & vbCrLf & _
                    "A selection is required.")
            cCheckText = CheckCoordEntry(g_cREG_LON, "Deg", txtLonDeg.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Lon Degrees: " & vbCrLf & _
                    cCheckText)
            cCheckText = CheckCoordEntry(g_cREG_LON, "Min", txtLonMin.Text)
            If cCheckText <> "" Then Err.Raise(100, , "Lon Minutes: " & vbCrLf & _
                    cCheckText)

            ' Degrees plus minutes/60, negated for S or W. For example, 18 and 29.242 give
            ' 18.48737.
            Dim dLat As Double = CDbl(txtLatDeg.Text) + CDbl(txtLatMin.Text) / 60.0
            If cboLatNS.Text = "S" Then dLat = -dLat
            Dim dLon As Double = CDbl(txtLonDeg.Text) + CDbl(txtLonMin.Text) / 60.0
            If cboLonEW.Text = "W" Then dLon = -dLon

            Dim bKludged As Boolean = False
            Dim dtKludged As Date
            ' Solar noon is returned in hours for the picked date. A value of 24 or more, or below
            ' 0, falls on a neighbouring day, so noon is recomputed using the previous or next
            ' date.
            Dim dNoon As Double = objSunMoon.GetSolarNoon(dLon, ctlDatePicker.Value)

            If dNoon >= 24.0 Then
                dtKludged = DateAdd("d", -1, ctlDatePicker.Value)
                bKludged = True
            ElseIf dNoon < 0 Then
                dtKludged = DateAdd("d", 1, ctlDatePicker.Value)
                bKludged = True
            End If
            If bKludged Then dNoon = objSunMoon.GetSolarNoon(dLon, dtKludged)

            ' Wraps whatever remains outside 0 to 24 back into a clock hour before it is displayed
            ' and passed to MakeString.
            If dNoon >= 24.0 Then
                dNoon -= 24.0
            ElseIf dNoon < 0 Then
                dNoon += 24.0
            End If
            ' For example, 12.5 hours becomes hours 12 and minutes 30, shown as "1230".
            Dim udtHrsMins As HrsMins = ParseTime(dNoon)
            lblSunTransit.Text = Format(udtHrsMins.dHrs, "00") & Format(udtHrsMins.dMins, "00")

            'calculate sun info...
            Dim udtRiseSet As clsEphemeris.RiseSetTimes
            ' All four sun events use the same position and date. MakeString compares each rise
            ' and set with dNoon to decide whether today's value or the neighbouring day's value
            ' is shown.
            udtRiseSet = objSunMoon.GetRiseSet(clsEphemeris.ReturnType.SunRiseSet, dLat, dLon, ctlDatePicker.Value)
            Dim udtText As DualString = MakeString(clsEphemeris.ReturnType.SunRiseSet, dNoon, udtRiseSet)
            lblSunRise.Text = udtText.cRise
            lblSunSet.Text = udtText.cSet

            udtRiseSet = objSunMoon.GetRiseSet(clsEphemeris.ReturnType.CivilTwilight, dLat, dLon, ctlDatePicker.Value)
            udtText = MakeString(clsEphemeris.ReturnType.CivilTwilight, dNoon, udtRiseSet)
            lblStartCivil.Text = udtText.cRise
            lblEndCivil.Text = udtText.cSet

            udtRiseSet = objSunMoon.GetRiseSet(clsEphemeris.ReturnType.NauticalTwilight, dLat, dLon, ctlDatePicker.Value)
            udtText = MakeString(clsEphemeris.ReturnType.NauticalTwilight, dNoon, udtRiseSet)
            lblStartNaut.Text = udtText.cRise
            lblEndNaut.Text = udtText.cSet

            udtRiseSet = objSunMoon.GetRiseSet(clsEphemeris.ReturnType.AstroTwilight, dLat, dLon, ctlDatePicker.Value)
            udtText = MakeString(clsEphemeris.ReturnType.CivilTwilight, dNoon, udtRiseSet)
            lblStartAstro.Text = udtText.cRise
            lblEndAstro.Text = udtText.cSet

            'moon info...
            udtRiseSet = objSunMoon.GetRiseSet(clsEphemeris.ReturnType.MoonRiseSet, dLat, dLon, ctlDatePicker.Value)

            Dim bIsSet As Boolean
            If udtRiseSet.dPrevRise = -3.0 Then
                lblMoonCaption1.Text = ""
                lblMoonRiseSet1.Text = "Down"
            ElseIf udtRiseSet.dPrevRise = -2.0 Then
                lblMoonCaption1.Text = ""
                lblMoonRiseSet1.Text = "Up"
            Else
                ' bIsSet means the moon was up at the start of the day, so the last earlier event
                ' was a rise. For example, dPrevRise 22.1 and dPrevSet 9.4 give bIsSet True, slot
                ' 1 shows "Rise 2206-", and slots 2 and 3 show Set and then Rise.
                If udtRiseSet.dPrevRise = -1.0 Then 'yesterday and today are same
                    bIsSet = False
                ElseIf udtRiseSet.dPrevSet = -1.0 Then 'yesterday and today are same
                    bIsSet = True
                ElseIf udtRiseSet.dPrevSet < udtRiseSet.dPrevRise Then
                    bIsSet = True
                Else
                    bIsSet = False
                End If

                If bIsSet Then
                    lblMoonCaption1.Text = "Rise"
                    udtHrsMins = ParseTime(udtRiseSet.dPrevRise)
                Else
                    lblMoonCaption1.Text = "Set"
                    udtHrsMins = ParseTime(udtRiseSet.dPrevSet)
                End If
                ' ParseTime keeps a negative input negative, so a -1 (no event) has negative hours
                ' and is shown as "----".
                lblMoonRiseSet1.Text = IIf(udtHrsMins.dHrs >= 0, _
                        Format(udtHrsMins.dHrs, "00") & _
                        Format(udtHrsMins.dMins, "00") & "-", _
                        "----")
            End If

            If udtRiseSet.dPrevRise = -3.0 Then
                lblMoonCaption2.Text = ""
                lblMoonRiseSet2.Text = "Down"
                lblMoonCaption3.Text = ""
                lblMoonRiseSet3.Text = "Down"
            ElseIf udtRiseSet.dPrevRise = -2.0 Then
                lblMoonCaption2.Text = ""
                lblMoonRiseSet2.Text = "Up"
                lblMoonCaption3.Text = ""
                lblMoonRiseSet3.Text = "Up"
            ElseIf bIsSet Then
                lblMoonCaption2.Text = "Set"
                udtHrsMins = ParseTime(udtRiseSet.dDateSet)
                lblMoonRiseSet2.Text = IIf(udtHrsMins.dHrs >= 0, _
                        Format(udtHrsMins.dHrs, "00") & _
                        Format(udtHrsMins.dMins, "00"), _
                        "----")
                lblMoonCaption3.Text = "Rise"
                udtHrsMins = ParseTime(udtRiseSet.dDateRise)
                lblMoonRiseSet3.Text = IIf(udtHrsMins.dHrs >= 0, _
                        Format(udtHrsMins.dHrs, "00") & _
                        Format(udtHrsMins.dMins, "00"), _
                        "----")
            Else
                lblMoonCaption2.Text = "Rise"
                udtHrsMins = ParseTime(udtRiseSet.dDateRise)
                lblMoonRiseSet2.Text = IIf(udtHrsMins.dHrs >= 0, _
                        Format(udtHrsMins.dHrs, "00") & _
                        Format(udtHrsMins.dMins, "00"), _
                        "----")
                lblMoonCaption3.Text = "Set"
                udtHrsMins = ParseTime(udtRiseSet.dDateSet)
                lblMoonRiseSet3.Text = IIf(udtHrsMins.dHrs >= 0, _
                        Format(udtHrsMins.dHrs, "00") & _
                        Format(udtHrsMins.dMins, "00"), _
                        "----")
            End If

            If udtRiseSet.dPrevRise = -3.0 Then
                lblMoonCaption4.Text = ""
                lblMoonRiseSet4.Text = "Down"
            ElseIf udtRiseSet.dPrevRise = -2.0 Then
                lblMoonCaption4.Text = ""
                lblMoonRiseSet4.Text = "Up"
            Else
                ' The next event follows the last one of today. If today's set comes before
                ' today's rise, the last event was a rise, so the next one is a set. A -1 on
                ' either side decides the order directly.
                If udtRiseSet.dDateRise = -1.0 Then
                    'yesterday and today are same
                    bIsSet = False
                ElseIf udtRiseSet.dDateSet = -1.0 Then
                    bIsSet = True
                ElseIf udtRiseSet.dDateSet < udtRiseSet.dDateRise Then
                    bIsSet = True
                Else
                    bIsSet = False
                End If
                If bIsSet Then
                    lblMoonCaption4.Text = "Set"
                    udtHrsMins = ParseTime(udtRiseSet.dNextSet)
                Else
                    lblMoonCaption4.Text = "Rise"
                    udtHrsMins = ParseTime(udtRiseSet.dNextRise)
                End If
                ' Adds "+" to mark that this time falls after the selected date.
                lblMoonRiseSet4.Text = IIf(udtHrsMins.dHrs >= 0, _
                        Format(udtHrsMins.dHrs, "00") & _
                        Format(udtHrsMins.dMins, "00") & "+", _
                        "----")
            End If

            objSunMoon = Nothing

            bOK = True

        Catch ex As Exception
            ' Messages are hidden while suppressed, for example when a hemisphere change triggers
            ' the calculation, so a failed calculation there just clears the results.
            If Not m_bSuppress Then MessageBox.Show(ex.Message, Me.Text)
        End Try

        Return bOK

    End Function
    ''' <summary>
    ''' Turns one RiseSetTimes into display text. Sentinels -2 and -3 become light/dark words, and a
    ''' -1 or a time on the wrong side of transit is replaced by the neighbouring day's event, with
    ''' suffix "-" for a previous rise or "+" for a next set.
    ''' </summary>
    Private Function MakeString(ByVal iReturnType As clsEphemeris.ReturnType, ByVal dNoon As Double, ByVal udtRiseSet As clsEphemeris.RiseSetTimes) As DualString

        Dim bRiseDone As Boolean = False
        Dim bSetDone As Boolean = False
        Dim cSuffixRise, cSuffixSet As String
        Dim dDateRise, dDateSet As Double
        Dim udtHrsMins As HrsMins
        Dim udtReturn As DualString

        If udtRiseSet.dDateRise = -2.0 Then ' hours of light
            ' Choose is 1-based. Positions 1 and 5 give the Up/Down words, and positions 2 to 4
            ' give the Bright/Dark words. An index outside 1 to 5 yields Nothing, which CStr makes
            ' an empty string.
            udtReturn.cRise = CStr(Choose(iReturnType, "Up", "Bright", "Bright", "Bright", "Up"))
        ElseIf udtRiseSet.dDateRise = -3.0 Then 'hours of dark
            udtReturn.cRise = CStr(Choose(iReturnType, "Down", "Dark", "Dark", "Dark", "Down"))
        ElseIf udtRiseSet.dDateRise > dNoon Or udtRiseSet.dDateRise = -1 Then
            Select Case udtRiseSet.dPrevRise
                Case -1 : udtReturn.cRise = "----"
                Case -2 : udtReturn.cRise = CStr(Choose(iReturnType, "Up", "Bright", "Bright", "Bright", "Up")) 'some nights (eg midsummer in Artic),moon rises and sets between noon - 1AM
                Case -3 : udtReturn.cRise = CStr(Choose(iReturnType, "Down", "Dark", "Dark", "Dark", "Down"))
                Case Else : dDateRise = udtRiseSet.dPrevRise : cSuffixRise = "-" : bRiseDone = True
            End Select
        Else
            dDateRise = udtRiseSet.dDateRise
            cSuffixRise = ""
            bRiseDone = True
        End If

        If udtRiseSet.dDateSet = -2.0 Then  ' hours of light
            udtReturn.cSet = CStr(Choose(iReturnType, "Up", "Bright", "Bright", "Bright", "Up"))
        ElseIf udtRiseSet.dDateSet = -3.0 Then 'hours of dark
            udtReturn.cSet = CStr(Choose(iReturnType, "Down", "Dark", "Dark", "Dark", "Down"))
        Else
            ' This mirrors the rise case. A set before transit, or no set today, is replaced by
            ' dNextSet with the "+" suffix.
            If udtRiseSet.dDateSet < dNoon Or udtRiseSet.dDateSet = -1 Then
                Select Case udtRiseSet.dNextSet
                    Case -1 : udtReturn.cSet = "----"
                    Case -2 : udtReturn.cSet = CStr(Choose(iReturnType, "Up", "Bright", "Bright", "Bright", "Up")) 'some nights (eg midsummer in Artic),moon rises and sets between noon - 1AM
                    Case -3 : udtReturn.cSet = CStr(Choose(iReturnType, "Down", "Dark", "Dark", "Dark", "Down"))
                    Case Else : dDateSet = udtRiseSet.dNextSet : cSuffixSet = "+" : bSetDone = True
                End Select
            Else
                dDateSet = udtRiseSet.dDateSet
                cSuffixSet = ""
                bSetDone = True
            End If

            If bRiseDone Then
                udtHrsMins = ParseTime(dDateRise)
                udtReturn.cRise = Format(udtHrsMins.dHrs, "00") & _
                                Format(udtHrsMins.dMins, "00")
                ' A time that rounds to "0000" gets no suffix.
                If udtReturn.cRise <> "0000" Then udtReturn.cRise &= cSuffixRise
            End If
            If bSetDone Then
                udtHrsMins = ParseTime(dDateSet)
                udtReturn.cSet = Format(udtHrsMins.dHrs, "00") & _
                            Format(udtHrsMins.dMins, "00")
                If udtReturn.cSet <> "0000" Then udtReturn.cSet &= cSuffixSet
            End If
        End If

        Return udtReturn

    End Function
    ''' <summary>
    ''' Splits decimal hours into whole hours, using Fix so the value truncates toward zero, and
    ''' rounded minutes. Math.Round rounds halves to even. A minute total of 60 carries into the
    ''' hour, and 24 wraps to 0. For example, 23.999 gives 23 and 59.94, which rounds to 60, then
    ''' becomes 24 and 0, and finally 0 and 0, shown as "0000". An input of -1 gives -1 hours and 0
    ''' minutes.
    ''' </summary>
    Private Function ParseTime(ByVal dValue As Double) As HrsMins

        Dim udtReturn As HrsMins

        udtReturn.dHrs = Fix(dValue)
        udtReturn.dMins = Math.Round((dValue - udtReturn.dHrs) * 60.0)
        If udtReturn.dMins = 60.0 Then
            udtReturn.dHrs += 1
            udtReturn.dMins = 0
            If udtReturn.dHrs = 24.0 Then udtReturn.dHrs = 0
        End If

        Return udtReturn

    End Function

#End Region

#Region " TimeZone group "

    ''' <summary>
    ''' SetGMT both enables or disables the dependent controls and recalculates.
    ''' </summary>
    Private Sub chkGMT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGMT.Click

        SetGMT()

    End Sub
    Private Sub chkDST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDST.Click

        If Not m_bSuppress Then DoCalc()

    End Sub
    ''' <summary>
    ''' The last time-zone index handled. The change handler ignores a repeat of the same index, so
    ''' setting the same selection again does not recalculate.
    ''' </summary>
    Dim m_iComboLast As Integer
    Private Sub cboTimeZone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTimeZone.SelectedIndexChanged

        If m_iComboLast <> cboTimeZone.SelectedIndex Then
            If Not m_bSuppress Then DoCalc()
            m_iComboLast = cboTimeZone.SelectedIndex
        End If

    End Sub

#End Region

#Region " Lat/Lon group "

    ''' <summary>
    ''' Typing only clears the stale results. A new calculation waits for the Calc button or another
    ''' trigger, so half-typed values do not raise errors.
    ''' </summary>
    Private Sub txtLatLon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonMin.TextChanged, txtLonDeg.TextChanged, txtLatMin.TextChanged, txtLatDeg.TextChanged

        If Not m_bSuppress Then ClearResults()

    End Sub
    ''' <summary>
    ''' Suppresses during the calculation so an incomplete entry clears the results silently instead
    ''' of showing a message box, and then turns events back on.
    ''' </summary>
    Private Sub cboLatLon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLonEW.SelectedIndexChanged, cboLatNS.SelectedIndexChanged

        If Not m_bSuppress Then
            m_bSuppress = True                  'suppress
            If Not DoCalc() Then ClearResults() 'calc/clear
            m_bSuppress = False                 'reactivate
        End If

    End Sub

#End Region

#Region " DateTimePicker group "

    Private Sub ctlDatePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlDatePicker.ValueChanged

        If Not m_bSuppress Then DoCalc()

    End Sub

#Region " Suppress flag "

    ''' <summary>
    ''' Paste Coord is enabled only after a coordinate has been copied or cut. Opening either menu
    ''' turns off the input panel.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup

        mnuEdit_PasteCoord.Enabled = g_coordClipboard.bValid
        inpSIP.Enabled = False

    End Sub
    Private Sub mnuCalcs_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup

        inpSIP.Enabled = False

    End Sub
    ''' <summary>
    ''' Shared by all four coordinate boxes. It updates the edit menus for the focused box and shows
    ''' the input panel, except while g_bScreenChanging is set.
    ''' </summary>
    Private Sub txtLatDeg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonMin.GotFocus, txtLonDeg.GotFocus, txtLatMin.GotFocus, txtLatDeg.GotFocus

        If Not g_bScreenChanging Then
            SetEditMenus(Me, CType(sender, Control))
            inpSIP.Enabled = True
        End If

    End Sub
    Private Sub txtLatDeg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLonMin.LostFocus, txtLonDeg.LostFocus, txtLatMin.LostFocus, txtLatDeg.LostFocus

        If Not g_bScreenChanging Then
            inpSIP.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' While the calendar is open, each change of date would recalculate, so events are suppressed
    ''' until CloseUp calculates once.
    ''' </summary>
    Private Sub ctlDatePicker_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlDatePicker.DropDown
        m_bSuppress = True
    End Sub
    Private Sub ctlDatePicker_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlDatePicker.CloseUp
        m_bSuppress = False
        DoCalc()
    End Sub

#End Region

#End Region

#Region " Navigation "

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
    ''' Changing Value raises ValueChanged, which recalculates unless suppressed.
    ''' </summary>
    Private Sub butPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPrev.Click

        ctlDatePicker.Value = ctlDatePicker.Value.AddDays(-1)

    End Sub
    Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click

        ctlDatePicker.Value = ctlDatePicker.Value.AddDays(1)

    End Sub
    ''' <summary>
    ''' Copies all six coordinate fields to the global coordinate clipboard, marks it valid and then
    ''' clears the entry.
    ''' </summary>
    Private Sub mnuEdit_CutCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CutCoord.Click

        g_coordClipboard.cLat = cboLatNS.Text
        g_coordClipboard.cLatDeg = txtLatDeg.Text
        g_coordClipboard.cLatMin = txtLatMin.Text
        g_coordClipboard.cLon = cboLonEW.Text
        g_coordClipboard.cLonDeg = txtLonDeg.Text
        g_coordClipboard.cLonMin = txtLonMin.Text
        g_coordClipboard.bValid = True
        ClearCoord()

    End Sub
    Private Sub mnuEdit_CopyCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_CopyCoord.Click

        g_coordClipboard.cLat = cboLatNS.Text
        g_coordClipboard.cLatDeg = txtLatDeg.Text
        g_coordClipboard.cLatMin = txtLatMin.Text
        g_coordClipboard.cLon = cboLonEW.Text
        g_coordClipboard.cLonDeg = txtLonDeg.Text
        g_coordClipboard.cLonMin = txtLonMin.Text
        g_coordClipboard.bValid = True

    End Sub
    ''' <summary>
    ''' Events are suppressed while the six fields are set, so TextChanged and the combo handlers
    ''' neither clear nor calculate part way through. The single DoCalc afterwards runs
    ''' unsuppressed, so any error is shown before the results are cleared.
    ''' </summary>
    Private Sub mnuEdit_PasteCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_PasteCoord.Click

        m_bSuppress = True                  'suppress 
        If g_coordClipboard.bValid Then
            cboLatNS.Text = g_coordClipboard.cLat
            txtLatDeg.Text = g_coordClipboard.cLatDeg
            txtLatMin.Text = g_coordClipboard.cLatMin
            cboLonEW.Text = g_coordClipboard.cLon
            txtLonDeg.Text = g_coordClipboard.cLonDeg
            txtLonMin.Text = g_coordClipboard.cLonMin
        End If
        m_bSuppress = False                 'reactivate
        If Not DoCalc() Then ClearResults() 'calc/clear

    End Sub
    Private Sub mnuEdit_ClearCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_ClearCoord.Click

        ClearCoord()

    End Sub
    ''' <summary>
    ''' Resets both hemisphere combos to no selection and empties the degree and minute boxes under
    ''' suppression. The next DoCalc therefore fails on "A selection is required." until new values
    ''' are entered.
    ''' </summary>
    Private Sub ClearCoord()

        m_bSuppress = True  'suppress 
        cboLatNS.SelectedIndex = -1
        txtLatDeg.Text = ""
        txtLatMin.Text = ""
        cboLonEW.SelectedIndex = -1
        txtLonDeg.Text = ""
        txtLonMin.Text = ""
        ClearResults()
        m_bSuppress = False 'reactivate

    End Sub
    ''' <summary>
    ''' Empties every result label. DoCalc calls it first, and the coordinate handlers call it when
    ''' the input changes or a calculation fails.
    ''' </summary>
    Private Sub ClearResults()

        lblSunRise.Text = ""
        lblSunTransit.Text = ""
        lblSunSet.Text = ""

        lblStartCivil.Text = ""
        lblEndCivil.Text = ""

        lblStartNaut.Text = ""
        lblEndNaut.Text = ""

        lblStartAstro.Text = ""
        lblEndAstro.Text = ""

        lblMoonCaption1.Text = ""
        lblMoonCaption2.Text = ""
        lblMoonCaption3.Text = ""
        lblMoonCaption4.Text = ""

        lblMoonRiseSet1.Text = ""
        lblMoonRiseSet2.Text = ""
        lblMoonRiseSet3.Text = ""
        lblMoonRiseSet4.Text = ""

    End Sub
    ''' <summary>
    ''' Fills in a fixed sample position using index 0 of both hemisphere combos, then moves focus
    ''' to the Calc button and calculates with messages enabled.
    ''' </summary>
    Private Sub mnuEdit_Samples_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click

        m_bSuppress = True  'suppress 
        cboLatNS.SelectedIndex = 0
        txtLatDeg.Text = "18"
        txtLatMin.Text = "29.242"
        cboLonEW.SelectedIndex = 0
        txtLonDeg.Text = "064"
        txtLonMin.Text = "24.143"
        ClearResults()
        m_bSuppress = False 'reactivate
        butCalc.Focus()
        DoCalc()

    End Sub

#End Region

#Region " Generic Procedures "

    ''' <summary>
    ''' Results in GMT/UTC make the DST and time-zone settings irrelevant, so both controls are
    ''' disabled while chkGMT is checked. The method then recalculates unless suppressed.
    ''' </summary>
    Private Sub SetGMT()

        chkDST.Enabled = Not chkGMT.Checked
        cboTimeZone.Enabled = chkDST.Enabled
        If Not m_bSuppress Then DoCalc()

    End Sub

#End Region

End Class
