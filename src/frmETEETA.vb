' Computes a travel duration and arrival time from a distance, a speed and a start date plus hhmm
' time, and shows them in lblETE and lblETA. The date picker is built in code in place of a
' placeholder label, then styled on Load. The Now button and the Samples menu fill the inputs, and
' the Calc button validates them and writes both results. Any edit to an input clears the results
' unless g_bScreenChanging is set. Activated reapplies colours when the global colour selection
' has moved, and Paint draws underlines and borders in those colours.
Option Compare Text

Public Class frmETEETA

#Region "  Member Variables  "

    ''' <summary>
    ''' Holds the colour selection last applied to this form; starting at g_iCOLOUR_NONE lets the
    ''' first Activated compare it with g_iColourSelectionIndex and call SetColours if they differ.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE

#End Region

#Region "  Constructor  "

    Public Sub New()
        InitializeComponent()

        ' The picker takes the placeholder label's position and size and goes into the same
        ' parent; the label is read before it is removed, so this order must stay.
        ctlDatePicker = New DateTimePickerControl.DatePicker()
        ctlDatePicker.Location = lblDatePicker.Location
        ctlDatePicker.Size = lblDatePicker.Size
        lblDatePicker.Parent.Controls.Add(ctlDatePicker)
        lblDatePicker.Parent.Controls.Remove(lblDatePicker)
    End Sub

#End Region

#Region "  Event Handlers  "
    Private Sub frmETEETA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_cAPP_TITLE

        With ctlDatePicker
            .DateFormat = DateTimePickerControl.DateTimePickerFormat.Medium
            .ForeColor = g_clrColourForeGround
            .BackColor = g_clrColourBackGround
        End With
    End Sub


    ''' <summary>
    ''' Sets the picker to today's date and the time box to the current hour and minute, then clears
    ''' any earlier results.
    ''' </summary>
    Private Sub butNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNow.Click
        ctlDatePicker.Value = Now.Date
        Me.txtTime.Text = Format(Now, "HHmm")
        ClearResults()
    End Sub
    ''' <summary>
    ''' Input errors are raised with Err.Raise and caught below to show their message; ClearResults
    ''' runs first, so a failed validation leaves both result labels empty.
    ''' </summary>
    Private Sub butCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCalc.Click
        Dim szNumeric As String = " must be a value greater than 0."
        Dim iHrs, iMinutes As Long
        Dim dteTime As DateTime
        Dim decMins As Decimal
        Dim i As Long
        Try
            ClearResults()
            ' IsNumeric is checked before CDbl so that non-numeric text gets the validation
            ' message rather than a conversion error; zero and negative values are rejected as
            ' well.
            If Not IsNumeric(txtDistance.Text) Then
                Err.Raise(100, , "Distance" & szNumeric)
            ElseIf CDbl(txtDistance.Text) <= 0.0# Then
                Err.Raise(100, , "Distance" & szNumeric)
            End If
            If Not IsNumeric(txtSpeed.Text) Then
                Err.Raise(100, , "Speed" & szNumeric)
            ElseIf CDbl(txtSpeed.Text) <= 0.0# Then
                Err.Raise(100, , "Speed" & szNumeric)
            End If
            ' The time must be exactly four numeric characters; the first two are read as hours
            ' (0-23) and the last two as minutes (0-59).
            If Len(txtTime.Text) <> 4 Then
                Err.Raise(100, , "Time must be entered in a 24 hour format (hhmm).")
            ElseIf Not IsNumeric(txtTime.Text) Then
                Err.Raise(100, , "Time must be entered in a 24 hour format (hhmm).")
            Else
                iHrs = CLng(Mid(Me.txtTime.Text, 1, 2))
                Select Case iHrs
                    Case 0 To 23
                    Case Else
                        Err.Raise(100, , "Time:" & Chr(13) & "Hours portion must be from 00-23.")
                End Select
                iMinutes = CLng(Mid(Me.txtTime.Text, 3, 2))
                Select Case iMinutes
                    Case 0 To 59
                    Case Else
                        Err.Raise(100, , "Time:" & Chr(13) & "Minutes portion must be from 00-59.")
                End Select
            End If
            ' The start moment is the picker's value moved on by the entered hours and minutes.
            dteTime = ctlDatePicker.Value
            dteTime = DateAdd(DateInterval.Hour, iHrs, dteTime)
            dteTime = DateAdd(DateInterval.Minute, iMinutes, dteTime)
            'Use 60 minutes to get an idea of decimal hrs
            decMins = 60 * CDec(Me.txtDistance.Text) / CDec(Me.txtSpeed.Text)
            ' decMins is the travel time in minutes, 60 * distance / speed, rounded by CLng. With
            ' the sample 101 at 4.0 it is 1515, giving 25 hours and 15 minutes, and then 1 day and
            ' 1 hour below.
            iHrs = CLng(decMins) \ 60
            iMinutes = CLng(decMins - (iHrs * 60))
            ' Whole days are split off, and iHrs keeps the 0-23 remainder.
            i = iHrs \ 24 'Days
            iHrs = iHrs - (i * 24)
            ' The day part appears only when days are above zero, and each unit takes an "s"
            ' unless it is 1; the sample gives "1 day, 1 hour, 15 minutes".
            Me.lblETE.Text = IIf(i > 0, Format(i, "#,##0") & " day", "") & IIf(i > 1, "s", "") & IIf(i > 0, ", ", "") & _
                Format(iHrs, "#0") & " hour" & IIf(iHrs <> 1, "s", "") & ", " & _
                Format(iMinutes, "#0") & " minute" & IIf(iMinutes <> 1, "s", "")
            ' The arrival time is the start moment plus the same days, hours and minutes shown in
            ' the duration, so both labels agree to the minute.
            dteTime = DateAdd(DateInterval.Day, i, dteTime)
            dteTime = DateAdd(DateInterval.Hour, iHrs, dteTime)
            dteTime = DateAdd(DateInterval.Minute, iMinutes, dteTime)
            ' Shown as day-month-year and a 24 hour hhmm time; a start of 0800 with the sample
            ' duration shows 0915 on the next day.
            Me.lblETA.Text = Format(dteTime, "dd-MMM-yyyy") & ", " & Format(dteTime, "HHmm")
        Catch ex As Exception
            ' Validation and conversion errors are shown with the form's title as the caption.
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Any edit to distance, speed or time clears results that no longer match the inputs and
    ''' updates the edit menus, except while g_bScreenChanging is set.
    ''' </summary>
    Private Sub txtEntry_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged, txtDistance.TextChanged, txtSpeed.TextChanged
        If Not g_bScreenChanging Then
            ClearResults()

            SetEditMenus(Me, sender)
        End If
    End Sub

    ''' <summary>
    ''' inpSIP is enabled while one of the three text boxes has focus; losing focus or opening a
    ''' menu disables it again.
    ''' </summary>
    Private Sub txtEntry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime.GotFocus, txtDistance.GotFocus, txtSpeed.GotFocus
        If Not g_bScreenChanging Then
            SetEditMenus(Me, sender)
            Me.inpSIP.Enabled = True
        End If
    End Sub
    Private Sub txtEntry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime.LostFocus, txtDistance.LostFocus, txtSpeed.LostFocus
        If Not g_bScreenChanging Then
            Me.inpSIP.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The edit menu handlers pass the matching edit constant to DoEditMenus.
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
    ''' Setting the text boxes raises TextChanged, which clears old results; focus then moves to
    ''' Calc so the sample can be calculated at once.
    ''' </summary>
    Private Sub mnuEdit_Samples_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit_Samples.Click
        txtDistance.Text = "101"
        txtSpeed.Text = "4.0"
        ctlDatePicker.Value = Now.Date
        Me.txtTime.Text = Format(Now, "HHmm")
        Me.butCalc.Focus()
    End Sub

    ''' <summary>
    ''' Each Calcs menu item passes its form constant to GoToForm.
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

    Private Sub mnuCalcs_Timer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_Timer.Click
        GoToForm(g_iFUNC_TIMER)
    End Sub

    Private Sub mnuCalcs_RiseSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_RiseSet.Click
        GoToForm(g_iFUNC_RISESET)
    End Sub

    Private Sub mnuCalcs_MoonPhase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_MoonPhase.Click
        GoToForm(g_iFUNC_MOONPHASE)
    End Sub

    Private Sub mnuCalcs_Beaufort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_Beaufort.Click
        GoToForm(g_iFUNC_BEAUFORT)
    End Sub

    Private Sub mnuCalcs_Home_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_Home.Click
        GoToForm(g_iFORM_MAIN)
    End Sub

    Private Sub mnuCalcs_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs_About.Click
        GoToForm(g_iFORM_ABOUT)
    End Sub

    ''' <summary>
    ''' The heading underline uses the foreground colour. A pen in the button colour then draws
    ''' borders round visible non-label controls, but only when a non-default colour scheme is
    ''' selected, and underlines both result labels in every case.
    ''' </summary>
    Private Sub frmETEETA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim penLine As New Pen(g_clrColourForeGround)
        With Me.lblHeading
            e.Graphics.DrawLine(penLine, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        ' The first pen is disposed before the variable is reused, and the second is disposed at
        ' the end.
        penLine.Dispose()
        penLine = New Pen(g_clrColourButton)
        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            For Each obj As Control In Me.Controls
                If Not TypeOf (obj) Is Label Then
                    If (obj.Visible = True) Then
                        With obj
                            e.Graphics.DrawRectangle(penLine, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                        End With
                    End If
                End If
            Next
        End If

        With Me.lblETE
            e.Graphics.DrawLine(penLine, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With Me.lblETA
            e.Graphics.DrawLine(penLine, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        penLine.Dispose()
    End Sub

    ''' <summary>
    ''' SetColours runs only when the global selection differs from the one last applied, so
    ''' reactivating the form does not repaint the colours without need; the help topic is set on
    ''' every activation.
    ''' </summary>
    Private Sub frmETEETA_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_ETEETA)
    End Sub

    ''' <summary>
    ''' Opening either menu disables inpSIP.
    ''' </summary>
    Private Sub Menu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup, mnuCalcs.Popup
        Me.inpSIP.Enabled = False
    End Sub

    ''' <summary>
    ''' Empties both result labels; called before each calculation and whenever an input changes.
    ''' </summary>
    Private Sub ClearResults()
        Me.lblETE.Text = ""
        Me.lblETA.Text = ""
    End Sub

#End Region

    ''' <summary>
    ''' A new start date also makes the results stale, so they are cleared unless the screen is
    ''' changing.
    ''' </summary>
    Private Sub ctlDatePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlDatePicker.ValueChanged
        If Not g_bScreenChanging Then
            ClearResults()
        End If
    End Sub
End Class
