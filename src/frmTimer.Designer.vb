Partial Class frmTimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lblUTCNow As System.Windows.Forms.Label
    Friend WithEvents tmr1Sec As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblElapsed As System.Windows.Forms.Label
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents lblStartDateTime As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAlarmTime As System.Windows.Forms.Label
    Friend WithEvents lblCountdown As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mnuEdit_Elapsed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Elapsed_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Elapsed_Reset As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Trip As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Trip_Set As System.Windows.Forms.MenuItem
    Friend WithEvents butAlarmNow As System.Windows.Forms.Button
    Friend WithEvents mnuEdit_Alarm As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Alarm_Set As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Alarm_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents butAlarmSet As System.Windows.Forms.Button
    Friend WithEvents mnuEdit_Trip_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents butTripNow As System.Windows.Forms.Button
    Friend WithEvents butTripSet As System.Windows.Forms.Button
    Friend WithEvents lblAlarm As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents lblDatePicker As System.Windows.Forms.Label
    Friend WithEvents lblUseButMsg As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblLap As System.Windows.Forms.Label
    Friend WithEvents mnuEdit_Elapsed_Lap As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.inpSIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuCalcs = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_DistSpeed = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_EstTime = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_TwoCoords = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_CoordBrgDst = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_SetDrift = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_CrsToSteer = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_DistHoriz = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_LatLonConv = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_DistConv = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_TimeConv = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_Timer = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_RiseSet = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_Beaufort = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_Home = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_About = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Trip = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Trip_Clear = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Trip_Set = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Elapsed = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Elapsed_Copy = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Elapsed_Reset = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Elapsed_Lap = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Alarm = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Alarm_Clear = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Alarm_Set = New System.Windows.Forms.MenuItem
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.lblUTCNow = New System.Windows.Forms.Label
        Me.tmr1Sec = New System.Windows.Forms.Timer
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblElapsed = New System.Windows.Forms.Label
        Me.butTripNow = New System.Windows.Forms.Button
        Me.lblStartDateTime = New System.Windows.Forms.Label
        Me.butTripSet = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.butAlarmSet = New System.Windows.Forms.Button
        Me.lblAlarmTime = New System.Windows.Forms.Label
        Me.butAlarmNow = New System.Windows.Forms.Button
        Me.lblCountdown = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblLap = New System.Windows.Forms.Label
        Me.lblAlarm = New System.Windows.Forms.Label
        Me.lblDatePicker = New System.Windows.Forms.Label
        Me.lblUseButMsg = New System.Windows.Forms.Label
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
        Me.mnuMain.MenuItems.Add(Me.mnuCalcs)
        Me.mnuMain.MenuItems.Add(Me.mnuEdit)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_DistSpeed)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_EstTime)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_TwoCoords)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_CoordBrgDst)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_SetDrift)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_CrsToSteer)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_DistHoriz)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_LatLonConv)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_DistConv)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_TimeConv)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_Timer)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_RiseSet)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_MoonPhase)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_Beaufort)
        Me.mnuCalcs.MenuItems.Add(Me.MenuItem1)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_Home)
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_About)
        Me.mnuCalcs.Text = "Computations"
        Me.mnuCalcs_DistSpeed.Text = "Distance and Speed..."
        Me.mnuCalcs_EstTime.Text = "ETE and ETA..."
        Me.mnuCalcs_TwoCoords.Text = "Brg/Dist between 2 Coords..."
        Me.mnuCalcs_CoordBrgDst.Text = "Lat/Lon from Coord/Brg/Dist..."
        Me.mnuCalcs_SetDrift.Text = "Set and Drift..."
        Me.mnuCalcs_CrsToSteer.Text = "Course to Steer..."
        Me.mnuCalcs_DistHoriz.Text = "Distance to Horizon/Feature..."
        Me.mnuCalcs_LatLonConv.Text = "Lat/Lon Conversion..."
        Me.mnuCalcs_DistConv.Text = "Distance Units Conversion..."
        Me.mnuCalcs_TimeConv.Text = "Time Calcs and Conversion..."
        Me.mnuCalcs_Timer.Checked = True
        Me.mnuCalcs_Timer.Enabled = False
        Me.mnuCalcs_Timer.Text = "Chronometer..."
        Me.mnuCalcs_RiseSet.Text = "Sun/Moon Rise/Set..."
        Me.mnuCalcs_Beaufort.Text = "Beaufort Scale..."
        Me.MenuItem1.Text = "-"
        Me.mnuCalcs_Home.Text = "Home..."
        Me.mnuCalcs_About.Text = "About..."
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Trip)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Elapsed)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Alarm)
        Me.mnuEdit.Text = "Time"
        Me.mnuEdit_Trip.MenuItems.Add(Me.mnuEdit_Trip_Clear)
        Me.mnuEdit_Trip.MenuItems.Add(Me.mnuEdit_Trip_Set)
        Me.mnuEdit_Trip.Text = "Trip"
        Me.mnuEdit_Trip_Clear.Enabled = False
        Me.mnuEdit_Trip_Clear.Text = "Clear"
        Me.mnuEdit_Trip_Set.Text = "Set"
        Me.mnuEdit_Elapsed.MenuItems.Add(Me.mnuEdit_Elapsed_Copy)
        Me.mnuEdit_Elapsed.MenuItems.Add(Me.mnuEdit_Elapsed_Reset)
        Me.mnuEdit_Elapsed.MenuItems.Add(Me.mnuEdit_Elapsed_Lap)
        Me.mnuEdit_Elapsed.Text = "Elapsed Time"
        Me.mnuEdit_Elapsed_Copy.Text = "Copy"
        Me.mnuEdit_Elapsed_Reset.Text = "Reset"
        Me.mnuEdit_Elapsed_Lap.Text = "Lap"
        Me.mnuEdit_Alarm.MenuItems.Add(Me.mnuEdit_Alarm_Clear)
        Me.mnuEdit_Alarm.MenuItems.Add(Me.mnuEdit_Alarm_Set)
        Me.mnuEdit_Alarm.Text = "Alarm"
        Me.mnuEdit_Alarm_Clear.Enabled = False
        Me.mnuEdit_Alarm_Clear.Text = "Clear"
        Me.mnuEdit_Alarm_Set.Text = "Set"
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Chronometer (Greenwich time)"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label46.Location = New System.Drawing.Point(18, 26)
        Me.Label46.Size = New System.Drawing.Size(159, 16)
        Me.Label46.Text = "Greenwich Time:"
        Me.txtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtTime.Location = New System.Drawing.Point(210, 30)
        Me.txtTime.MaxLength = 4
        Me.txtTime.Size = New System.Drawing.Size(41, 21)
        Me.txtTime.Text = ""
        Me.txtTime.Visible = False
        Me.txtTime.WordWrap = False
        Me.lblUTCNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.lblUTCNow.Location = New System.Drawing.Point(32, 44)
        Me.lblUTCNow.Size = New System.Drawing.Size(177, 36)
        Me.lblUTCNow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tmr1Sec.Enabled = True
        Me.tmr1Sec.Interval = 1000
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(18, 86)
        Me.Label2.Size = New System.Drawing.Size(147, 15)
        Me.Label2.Text = "Trip Start Date/Time (Z):"
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(18, 171)
        Me.Label3.Size = New System.Drawing.Size(147, 15)
        Me.Label3.Text = "Elapsed Time:"
        Me.lblElapsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblElapsed.Location = New System.Drawing.Point(30, 188)
        Me.lblElapsed.Size = New System.Drawing.Size(165, 18)
        Me.lblElapsed.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butTripNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butTripNow.Location = New System.Drawing.Point(9, 102)
        Me.butTripNow.Size = New System.Drawing.Size(40, 21)
        Me.butTripNow.Text = "Now"
        Me.butTripNow.Visible = False
        Me.lblStartDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblStartDateTime.Location = New System.Drawing.Point(54, 105)
        Me.lblStartDateTime.Size = New System.Drawing.Size(133, 15)
        Me.lblStartDateTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butTripSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butTripSet.Location = New System.Drawing.Point(192, 102)
        Me.butTripSet.Size = New System.Drawing.Size(40, 21)
        Me.butTripSet.Text = "Set"
        Me.butTripSet.Visible = False
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(18, 128)
        Me.Label5.Size = New System.Drawing.Size(147, 15)
        Me.Label5.Text = "Alarm Time (Z):"
        Me.butAlarmSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butAlarmSet.Location = New System.Drawing.Point(192, 144)
        Me.butAlarmSet.Size = New System.Drawing.Size(40, 21)
        Me.butAlarmSet.Text = "Set"
        Me.butAlarmSet.Visible = False
        Me.lblAlarmTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAlarmTime.Location = New System.Drawing.Point(54, 147)
        Me.lblAlarmTime.Size = New System.Drawing.Size(133, 15)
        Me.lblAlarmTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butAlarmNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butAlarmNow.Location = New System.Drawing.Point(9, 144)
        Me.butAlarmNow.Size = New System.Drawing.Size(40, 21)
        Me.butAlarmNow.Text = "Now"
        Me.butAlarmNow.Visible = False
        Me.lblCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblCountdown.Location = New System.Drawing.Point(30, 230)
        Me.lblCountdown.Size = New System.Drawing.Size(165, 18)
        Me.lblCountdown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(18, 213)
        Me.Label6.Size = New System.Drawing.Size(147, 15)
        Me.Label6.Text = "Alarm Countdown:"
        Me.lblLap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLap.Location = New System.Drawing.Point(198, 189)
        Me.lblLap.Size = New System.Drawing.Size(36, 15)
        Me.lblLap.Text = "Lap"
        Me.lblLap.Visible = False
        Me.lblAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAlarm.Location = New System.Drawing.Point(198, 231)
        Me.lblAlarm.Size = New System.Drawing.Size(45, 15)
        Me.lblAlarm.Text = "Alarm"
        Me.lblAlarm.Visible = False
        Me.lblDatePicker.Location = New System.Drawing.Point(192, 84)
        Me.lblDatePicker.Size = New System.Drawing.Size(93, 21)
        Me.lblDatePicker.Visible = False
        Me.lblUseButMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblUseButMsg.Location = New System.Drawing.Point(6, 252)
        Me.lblUseButMsg.Size = New System.Drawing.Size(228, 15)
        Me.lblUseButMsg.Text = "Navigator button cancels alarm"
        Me.lblUseButMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblUseButMsg.Visible = False
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        Me.Controls.Add(Me.lblUseButMsg)
        Me.Controls.Add(Me.lblDatePicker)
        Me.Controls.Add(Me.lblAlarm)
        Me.Controls.Add(Me.lblLap)
        Me.Controls.Add(Me.lblCountdown)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.butAlarmSet)
        Me.Controls.Add(Me.lblAlarmTime)
        Me.Controls.Add(Me.butAlarmNow)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.butTripSet)
        Me.Controls.Add(Me.lblStartDateTime)
        Me.Controls.Add(Me.butTripNow)
        Me.Controls.Add(Me.lblElapsed)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblUTCNow)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.lblHeading)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain

    End Sub

End Class
