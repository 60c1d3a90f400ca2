' Runs a trip elapsed-time display and a single UTC alarm, both driven by the one-second tick of
' tmr1Sec. Trip start and alarm times are entered through one shared date picker and one hhmm text
' box; the Set menu handlers move these beside the relevant label, and the Set buttons validate
' the input and commit it into m_datElapsedStart or m_dtAlarmTime. The tick redraws the elapsed
' and countdown text only while the form is active, which Activated and Deactivate track. It
' checks the alarm on every tick, however, and shows the form again when the alarm is due. Option
' Compare Text makes the string tests in this file, such as the "Lap" checks, case-insensitive.
Option Compare Text

Public Class frmTimer

    Public Sub New()
        ' The picker is built after InitializeComponent because it copies the size and parent of
        ' the designer's placeholder label lblDatePicker; it stays hidden until a Set menu
        ' positions it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Create dateTimePicker and replace label.
        ctlDatePicker = New DateTimePickerControl.DatePicker

        ' Create equivalents to datetime picker size
        ctlDatePicker.Size = lblDatePicker.Size

        ' Add new control into parent, and remove old one and remove old label
        lblDatePicker.Parent.Controls.Add(ctlDatePicker)
        ' Add has to come before Remove: once the label is removed from its parent's Controls, its
        ' Parent is Nothing and could no longer be used to reach the container.
        lblDatePicker.Parent.Controls.Remove(lblDatePicker)
    End Sub

    ''' <summary>
    ''' One picker serves both the trip editor and the alarm editor; the Edit menu popup keeps them
    ''' from being open at the same time.
    ''' </summary>
    Private WithEvents ctlDatePicker As DateTimePickerControl.DatePicker

    ''' <summary>
    ''' Colour scheme last applied to this form; Activated reapplies SetColours only when the global
    ''' selection differs from it.
    ''' </summary>
    Private m_iCurrentColourIndex As Int32 = g_iCOLOUR_NONE
    ''' <summary>
    ''' True between Activated and Deactivate or Closed; while it is False the tick skips all
    ''' display updates but still checks the alarm.
    ''' </summary>
    Private m_bFormShowing As Boolean = False
    ''' <summary>
    ''' The latest elapsed breakdown is kept in fields so that the Copy menu can hand days, hours
    ''' and minutes to g_timeElapsed.
    ''' </summary>
    Private m_lDays, m_lHours, m_lMinutes, m_lSeconds, m_lElapsedSecs As Int64
    ''' <summary>
    ''' Trip start in UTC, the same clock the tick compares it against.
    ''' </summary>
    Private m_datElapsedStart As DateTime
    Private m_bElapsedValid As Boolean
    ''' <summary>
    ''' Set by a key press while the alarm rings, which silences the alarm until a new alarm is set
    ''' or the alarm is cleared.
    ''' </summary>
    Private m_bAlarmCanceled As Boolean = False
    ''' <summary>
    ''' The alarm sound is read from the embedded resource whose name is the application name
    ''' followed by ".Alarm.wav".
    ''' </summary>
    Private m_objSound As New clsSound(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(g_cApp_Name & ".Alarm.wav"))
    ''' <summary>
    ''' Alarm moment in UTC; it is meaningful only while lblAlarmTime has text.
    ''' </summary>
    Private m_dtAlarmTime As DateTime

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' lblUseButMsg is visible only while a due alarm is ringing, so only then can Enter or an
        ' arrow key cancel it.
        If lblUseButMsg.Visible = True Then
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Left, Keys.Up, Keys.Right, Keys.Down
                    m_bAlarmCanceled = True
                    lblUseButMsg.Visible = False
                    lblAlarm.Visible = False

            End Select
            MyBase.OnKeyDown(e)
        End If

    End Sub

    Private Sub frmTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = g_cAPP_TITLE

        ' Keeps each display label one pixel inside its Now button vertically, so the label and
        ' the button line up on the same row.
        lblStartDateTime.Top = butTripNow.Top + 1
        lblStartDateTime.Height = butTripNow.Height - 2
        lblAlarmTime.Top = butAlarmNow.Top + 1
        lblAlarmTime.Height = butAlarmNow.Height - 2

        ctlDatePicker.Visible = False
        ctlDatePicker.DateFormat = DateTimePickerControl.DateTimePickerFormat.Medium

    End Sub

    ''' <summary>
    ''' Number of consecutive ticks on which the ringing alarm has played its sound. After three
    ''' plays it is reset to 0 on the fourth tick without playing, so the sound plays on three ticks
    ''' out of every four.
    ''' </summary>
    Private m_iAlarmTimes As Int32

    Private Sub tmr1Sec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr1Sec.Tick
        Dim dtCurrUTC As DateTime
        Dim strElapsed, strCountdown As String
        Dim lDiff, lDays, lHours, lMinutes, lSeconds As Int64

        ' Every time on this form is handled in UTC.
        dtCurrUTC = Now.ToUniversalTime

        If m_bFormShowing Then
            lblUTCNow.Text = Format(dtCurrUTC, "HH:mm:ss") & " z"

            ' Elapsed
            If m_bElapsedValid Then
                ' The menu reads "Lap" while the timer is running. When it reads "Run", the
                ' elapsed text stays frozen and lblLap blinks once per tick instead.
                If mnuEdit_Elapsed_Lap.Text = "Lap" Then
                    ' The seconds are broken down by repeated division. For example, 93,784 s
                    ' gives 1,563 min and 4 s, then 26 h and 3 min, then 1 day and 2 h, which is
                    ' shown as "1 day, 02:03:04". Abs means a start time in the future also shows
                    ' a positive distance.
                    m_lElapsedSecs = Math.Abs(DateDiff(DateInterval.Second, m_datElapsedStart, dtCurrUTC))
                    m_lMinutes = m_lElapsedSecs \ 60
                    m_lSeconds = (m_lElapsedSecs - (m_lMinutes * 60))
                    m_lHours = m_lMinutes \ 60
                    m_lMinutes = (m_lMinutes - (m_lHours * 60))
                    m_lDays = m_lHours \ 24
                    m_lHours = (m_lHours - (m_lDays * 24))

                    strElapsed = ""
                    If m_lDays > 0 Then
                        strElapsed = Format(m_lDays, "#,##0") & " day"
                        If m_lDays > 1 Then strElapsed &= "s"
                        strElapsed &= ", "
                    End If
                    lblElapsed.Text = strElapsed & Format(m_lHours, "00") & ":" & Format(m_lMinutes, "00") & ":" & Format(m_lSeconds, "00")
                Else
                    lblLap.Visible = Not lblLap.Visible
                End If
            End If
        End If

        ' Alarm
        If lblAlarmTime.Text <> "" Then
            ' lDiff is positive before the alarm time and zero or negative once it is due.
            lDiff = DateDiff(DateInterval.Second, dtCurrUTC, m_dtAlarmTime)
            If Not m_bAlarmCanceled Then
                If lDiff <= 0 Then
                    lblUseButMsg.Visible = True
                    ' Toggling the label on every tick makes it flash while the alarm is due.
                    lblAlarm.Visible = Not lblAlarm.Visible
                    If m_iAlarmTimes < 3 Then
                        m_objSound.Play()
                        m_iAlarmTimes = m_iAlarmTimes + 1
                    Else
                        m_iAlarmTimes = 0
                    End If

                    ' Could create a thread here to wait until sound finished, but keep simple
                    If m_bFormShowing = False And g_bModalDialog = False Then
                        Me.Show()
                    End If
                End If
            End If

            If m_bFormShowing Then
                strCountdown = ""
                ' With Abs, the countdown turns into a count-up after the alarm passes. For
                ' example, lDiff = -90 shows "00:01:30".
                lDiff = Math.Abs(lDiff)
                lMinutes = lDiff \ 60
                lSeconds = (lDiff - (lMinutes * 60))
                lHours = lMinutes \ 60
                lMinutes = (lMinutes - (lHours * 60))
                lDays = lHours \ 24
                lHours = (lHours - (lDays * 24))

                If lDays > 0 Then
                    strCountdown = Format(lDays, "#,##0") & " day"
                    If lDays > 1 Then strCountdown &= "s"
                    strCountdown &= ", "
                End If
                lblCountdown.Text = strCountdown & Format(lHours, "00") & ":" & Format(lMinutes, "00") & ":" & Format(lSeconds, "00")

            End If
        End If


    End Sub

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

    Private Sub frmTimer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Underlines the heading in the foreground colour.
        Dim penDraw As New Pen(g_clrColourForeGround)

        e.Graphics.DrawLine(penDraw, lblHeading.Left, lblHeading.Top + lblHeading.Height, lblHeading.Left + lblHeading.Width, lblHeading.Top + lblHeading.Height)

        penDraw.Dispose()
        penDraw = New Pen(g_clrColourButton)

        ' Under a non-default colour scheme, every visible non-label control gets a one-pixel
        ' border in the button colour.
        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            For Each ctlTmp As Control In Me.Controls
                If Not (TypeOf ctlTmp Is Label) Then
                    If ctlTmp.Visible Then
                        With ctlTmp
                            e.Graphics.DrawRectangle(penDraw, .Left - 1, .Top - 1, .Width + 1, .Height + 1)

                        End With
                    End If

                End If
            Next
        End If

        ' Underlines the display labels so they read as fields; the start and alarm labels are
        ' skipped while their editors replace them.
        With lblUTCNow
            e.Graphics.DrawLine(penDraw, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblStartDateTime
            If .Visible Then
                e.Graphics.DrawLine(penDraw, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
            End If
        End With

        With lblAlarmTime
            If .Visible Then
                e.Graphics.DrawLine(penDraw, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
            End If
        End With
        With lblElapsed
            e.Graphics.DrawLine(penDraw, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With
        With lblCountdown
            e.Graphics.DrawLine(penDraw, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
        End With

        penDraw.Dispose()
    End Sub

    Private Sub frmTimer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If
        m_bFormShowing = True
        ' Points context help at the timer topic whenever this form becomes active.
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_TIMER)

    End Sub

    Private Sub mnuCalcs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
        ' Hides the soft input panel while the menu is open.
        inpSIP.Enabled = False
    End Sub

    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Popup
        ' The Elapsed submenu is only usable while an elapsed value is being shown.
        mnuEdit_Elapsed.Enabled = IIf(lblElapsed.Text <> "", True, False)
        ' The trip editor and the alarm editor share the picker and the text box. While either
        ' editor is open, indicated by its Set button being visible, the other one's menu is
        ' disabled.
        mnuEdit_Alarm.Enabled = Not butTripSet.Visible

        ' Clearing the trip is offered when a start time exists or the trip editor is open.
        If lblStartDateTime.Text <> "" Or butTripSet.Visible = True Then
            mnuEdit_Trip_Clear.Enabled = True
        Else
            mnuEdit_Trip_Clear.Enabled = False
        End If

        mnuEdit_Trip.Enabled = Not butAlarmSet.Visible

        If lblAlarmTime.Text <> "" Or butAlarmSet.Visible = True Then
            mnuEdit_Alarm_Clear.Enabled = True
        Else
            mnuEdit_Alarm_Clear.Enabled = False
        End If

        inpSIP.Enabled = False


    End Sub

    Private Sub butNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAlarmNow.Click, butTripNow.Click
        ' Shared by both editors: fills the picker and the text box with the current UTC date and
        ' time in hhmm form.
        ctlDatePicker.Value = Now.ToUniversalTime.ToShortDateString
        txtTime.Text = Format(Now.ToUniversalTime, "HHmm")

    End Sub

    Private Sub butTripSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTripSet.Click

        Dim strTest As String

        ' Test valid date and time
        strTest = ""
        ' A colon is inserted after the first two characters, so "0930" becomes "09:30", and the
        ' result is appended to the picker's date. Fewer than two characters leave strTest empty,
        ' which fails the IsDate test and shows the message.
        If txtTime.Text.Length >= 2 Then strTest = Format(CType(ctlDatePicker.Value, Date), "dd-MMM-yyyy") & " " & txtTime.Text.Insert(2, ":")

        If IsDate(strTest) = True Then

            ' Removes the colon, three characters from the end of "hh:mm", so the label holds
            ' "dd-MMM-yyyy hhmm", the form that the Trip Set menu parses back.
            lblStartDateTime.Text = strTest.Remove(strTest.Length - 3, 1)
            m_datElapsedStart = CDate(strTest)
            ' The entry has only minute precision, so the clock's current seconds are added to the
            ' start to keep the elapsed seconds in step with the wall clock.
            m_datElapsedStart = DateAdd(DateInterval.Second, Now.Second, m_datElapsedStart)
            m_bElapsedValid = True

            ctlDatePicker.Visible = False
            txtTime.Visible = False
            lblStartDateTime.Visible = True
            butTripSet.Visible = False
            ' The form takes the focus, so that Return reaches OnKeyDown, not the hidden button.
            Me.Focus()
            butTripNow.Visible = False
            mnuEdit_Trip_Set.Enabled = True

            Me.Invalidate()
        Else
            MessageBox.Show("Trip Time must be in the form hhmm.")
            txtTime.Focus()
        End If

    End Sub

    Private Sub frmTimer_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Stops the tick from updating the display; the alarm check continues.
        m_bFormShowing = False
    End Sub

    Private Sub txtTime_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime.GotFocus
        ' The soft input panel follows focus on the time box unless a screen change is in
        ' progress.
        If g_bScreenChanging = False Then inpSIP.Enabled = True
    End Sub

    Private Sub txtTime_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime.LostFocus
        If g_bScreenChanging = False Then inpSIP.Enabled = False
    End Sub

    Private Sub butAlarmSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAlarmSet.Click
        Dim strTest As String

        strTest = ""
        ' Only the time part is checked with IsDate; the date comes from the picker's long date
        ' string.
        If txtTime.Text.Length >= 2 Then strTest = txtTime.Text.Insert(2, ":")

        If IsDate(strTest) = True Then
            m_dtAlarmTime = CType(ctlDatePicker.Value.ToLongDateString & " " & strTest, DateTime)

            ' The alarm is compared with UTC now and is refused unless it is later.
            If m_dtAlarmTime > Now.ToUniversalTime Then

                ' Stored as "dd-MMM-yyyy HHmm", which the Alarm Set menu splits apart again by
                ' position.
                lblAlarmTime.Text = Format(m_dtAlarmTime, "dd-MMM-yyyy HHmm")

                ctlDatePicker.Visible = False
                txtTime.Visible = False
                lblAlarmTime.Visible = True
                butAlarmNow.Visible = False
                butAlarmSet.Visible = False
                ' The form takes the focus, so that Return reaches OnKeyDown, not the hidden button.
                Me.Focus()
                ' A new alarm must be able to ring even if the previous one was cancelled.
                m_bAlarmCanceled = False

                Me.Invalidate()
            Else
                MessageBox.Show("Alarm Date/Time cannot be in the past.")
                txtTime.Focus()
            End If

        Else
            MessageBox.Show("Alarm Time must be in the form hhmm.")
            txtTime.Focus()
        End If
    End Sub

    Private Sub mnuEdit_Elapsed_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Elapsed_Reset.Click
        ' Restarts timing from UTC now and returns to running mode.
        mnuEdit_Elapsed_Lap.Text = "Lap"
        lblLap.Visible = False
        m_datElapsedStart = Now.ToUniversalTime
        m_bElapsedValid = True

        ' Uses the same "dd-MMM-yyyy HHmm" form as the Set button, so the Trip Set menu can insert
        ' the colon again.
        lblStartDateTime.Text = Format(m_datElapsedStart, "dd-MMM-yyyy HHmm")

    End Sub

    Private Sub mnuEdit_Elapsed_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Elapsed_Copy.Click
        If lblElapsed.Text <> "" Then
            ' Hands days, hours and minutes to the global g_timeElapsed, where other forms can use
            ' them; seconds are not passed.
            With g_timeElapsed
                .lDays = m_lDays
                .lHours = m_lHours
                .lMinutes = m_lMinutes
                .bValid = True
            End With
        End If

    End Sub

    Private Sub mnuEdit_Elapsed_Lap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Elapsed_Lap.Click
        ' Toggles between a frozen lap display and running; unfreezing also hides the blinking lap
        ' label.
        If mnuEdit_Elapsed_Lap.Text = "Lap" Then
            mnuEdit_Elapsed_Lap.Text = "Run"
        Else
            mnuEdit_Elapsed_Lap.Text = "Lap"
            lblLap.Visible = False
        End If
    End Sub

    Private Sub mnuEdit_Trip_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Trip_Set.Click

        Dim dtAdj As DateTime

        If lblStartDateTime.Text <> "" Then
            ' Inserting ":" two characters before the end turns "… 0930" into "… 09:30", so that
            ' it parses as a date and time.
            dtAdj = CType(lblStartDateTime.Text.Insert(lblStartDateTime.Text.Length - 2, ":"), DateTime)

        Else
            dtAdj = Now.ToUniversalTime

        End If
        ctlDatePicker.Value = dtAdj.ToShortDateString
        txtTime.Text = Format(dtAdj, "HHmm")

        lblStartDateTime.Visible = False
        With ctlDatePicker
            .Left = lblStartDateTime.Left
            ' Under a non-default colour scheme the drawn border widens each control, so the
            ' picker moves left by one pixel and the time box moves right by three pixels to fit.
            If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then .Left -= 1

            .Top = lblStartDateTime.Top - 1
            .Visible = True
        End With
        With txtTime
            ' The time box sits just right of the picker, overlapping it by two pixels.
            .Left = ctlDatePicker.Left + ctlDatePicker.Width - 2
            If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then .Left += 3
            .Top = lblStartDateTime.Top - 1
            .Visible = True
            .Focus()
            ' Places the caret at the end of the prefilled time so the user can edit from there.
            .SelectionStart = .Text.Length
        End With
        butTripSet.Visible = True
        butTripNow.Visible = True

        ' Blanking the elapsed display also disables the elapsed menu while the start is being
        ' edited, and the tick leaves it blank until the start is set.
        lblElapsed.Text = ""
        m_bElapsedValid = False

        mnuEdit_Trip_Set.Enabled = False

        Me.Invalidate()

    End Sub

    Private Sub mnuEdit_Alarm_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Alarm_Set.Click

        If lblAlarmTime.Text <> "" Then
            Dim strTime As String = lblAlarmTime.Text
            ' The label is "dd-MMM-yyyy HHmm". Dropping the last five characters, the space and
            ' hhmm, leaves the date, and the last four characters are the time.
            ctlDatePicker.Value = CType(strTime.Substring(0, strTime.Length - 5), DateTime)
            txtTime.Text = strTime.Substring((strTime.Length - 4), 4)
            strTime = Nothing
        Else
            ' Now is read once so that the date and the time come from the same instant.
            Dim dtAdj As DateTime = Now
            ctlDatePicker.Value = dtAdj.ToUniversalTime.ToShortDateString
            txtTime.Text = Format(dtAdj.ToUniversalTime, "HHmm")

        End If
        lblAlarmTime.Visible = False
        With ctlDatePicker
            .Left = lblAlarmTime.Left
            If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then .Left -= 1
            .Top = lblAlarmTime.Top - 1
            .Visible = True
        End With

        With txtTime
            .Left = ctlDatePicker.Left + ctlDatePicker.Width - 2
            If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then .Left += 3
            .Top = lblAlarmTime.Top - 1
            .Visible = True
            .Focus()
            .SelectionStart = .Text.Length
        End With
        butAlarmNow.Visible = True
        butAlarmSet.Visible = True

        Me.Invalidate()
    End Sub

    Private Sub mnuEdit_Alarm_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Alarm_Clear.Click

        AlarmClear()

    End Sub
    ''' <summary>
    ''' Clearing the alarm label stops the tick's alarm check entirely and blanks the countdown;
    ''' resetting the cancel flag lets the next alarm ring.
    ''' </summary>
    Private Sub AlarmClear()
        ctlDatePicker.Visible = False
        txtTime.Visible = False
        lblAlarm.Visible = False
        lblCountdown.Text = ""
        lblAlarmTime.Text = ""
        lblAlarmTime.Visible = True
        butAlarmSet.Visible = False
        butAlarmNow.Visible = False
        lblUseButMsg.Visible = False
        m_bAlarmCanceled = False

        mnuEdit_Alarm_Set.Enabled = True

        Me.Invalidate()

    End Sub

    Private Sub mnuEdit_Trip_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Trip_Clear.Click

        ctlDatePicker.Visible = False
        txtTime.Visible = False
        lblStartDateTime.Text = ""
        lblElapsed.Text = ""
        lblStartDateTime.Visible = True
        butTripSet.Visible = False
        butTripNow.Visible = False
        mnuEdit_Trip_Set.Enabled = True
        ' With this flag False, the tick no longer writes to lblElapsed, so it stays blank.
        m_bElapsedValid = False


        Me.Invalidate()

    End Sub

    Private Sub frmTimer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        m_bFormShowing = False
        ' Releases this form's reference to the alarm sound when the form closes.
        m_objSound = Nothing

    End Sub


End Class
