Partial Class frmETEETA
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents lblETE As System.Windows.Forms.Label
    Friend WithEvents txtDistance As System.Windows.Forms.TextBox
    Friend WithEvents lblETA As System.Windows.Forms.Label
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butNow As System.Windows.Forms.Button
    Friend WithEvents txtTime As System.Windows.Forms.TextBox

    Private WithEvents ctlDatePicker As NauticalCalculator.DateTimePickerControl.DatePicker

    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem
    Friend WithEvents butCalc As System.Windows.Forms.Button
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Samples As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblDatePicker As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblHeading = New System.Windows.Forms.Label
        Me.butCalc = New System.Windows.Forms.Button
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.txtDistance = New System.Windows.Forms.TextBox
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.lblETA = New System.Windows.Forms.Label
        Me.lblETE = New System.Windows.Forms.Label
        Me.inpSIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.butNow = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblDatePicker = New System.Windows.Forms.Label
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
        Me.mnuEdit_Cut = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Copy = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Paste = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Clear = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Estimated Time Enroute / Arrival"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butCalc
        '
        Me.butCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butCalc.Location = New System.Drawing.Point(84, 144)
        Me.butCalc.Size = New System.Drawing.Size(72, 24)
        Me.butCalc.Text = "Compute"
        '
        'txtTime
        '
        Me.txtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtTime.Location = New System.Drawing.Point(132, 111)
        Me.txtTime.MaxLength = 4
        Me.txtTime.Size = New System.Drawing.Size(41, 21)
        Me.txtTime.Text = ""
        '
        'txtDistance
        '
        Me.txtDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtDistance.Location = New System.Drawing.Point(129, 36)
        Me.txtDistance.MaxLength = 5
        Me.txtDistance.Size = New System.Drawing.Size(41, 21)
        Me.txtDistance.Text = ""
        '
        'txtSpeed
        '
        Me.txtSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtSpeed.Location = New System.Drawing.Point(129, 63)
        Me.txtSpeed.MaxLength = 5
        Me.txtSpeed.Size = New System.Drawing.Size(41, 21)
        Me.txtSpeed.Text = ""
        '
        'lblETA
        '
        Me.lblETA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblETA.Location = New System.Drawing.Point(17, 246)
        Me.lblETA.Size = New System.Drawing.Size(207, 15)
        Me.lblETA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblETE
        '
        Me.lblETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblETE.Location = New System.Drawing.Point(17, 204)
        Me.lblETE.Size = New System.Drawing.Size(207, 15)
        Me.lblETE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butNow
        '
        Me.butNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butNow.Location = New System.Drawing.Point(180, 111)
        Me.butNow.Size = New System.Drawing.Size(44, 21)
        Me.butNow.Text = "Now"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(60, 39)
        Me.Label2.Size = New System.Drawing.Size(66, 18)
        Me.Label2.Text = "Distance:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(60, 66)
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.Text = "Speed:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(18, 93)
        Me.Label4.Size = New System.Drawing.Size(159, 16)
        Me.Label4.Text = "Departure Date and Time:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(18, 183)
        Me.Label5.Size = New System.Drawing.Size(196, 16)
        Me.Label5.Text = "Estimated Time Enroute (ETE):"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(18, 225)
        Me.Label6.Size = New System.Drawing.Size(196, 16)
        Me.Label6.Text = "Estimated Time of Arrival (ETA):"
        '
        'lblDatePicker
        '
        Me.lblDatePicker.Location = New System.Drawing.Point(18, 111)
        Me.lblDatePicker.Size = New System.Drawing.Size(111, 21)
        Me.lblDatePicker.Text = "DatePicker"
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.Add(Me.mnuCalcs)
        Me.mnuMain.MenuItems.Add(Me.mnuEdit)
        '
        'mnuCalcs
        '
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
        '
        'mnuCalcs_DistSpeed
        '
        Me.mnuCalcs_DistSpeed.Text = "Distance and Speed..."
        '
        'mnuCalcs_EstTime
        '
        Me.mnuCalcs_EstTime.Checked = True
        Me.mnuCalcs_EstTime.Enabled = False
        Me.mnuCalcs_EstTime.Text = "ETE and ETA..."
        '
        'mnuCalcs_TwoCoords
        '
        Me.mnuCalcs_TwoCoords.Text = "Brg/Dist between 2 Coords..."
        '
        'mnuCalcs_CoordBrgDst
        '
        Me.mnuCalcs_CoordBrgDst.Text = "Lat/Lon from Coord/Brg/Dist..."
        '
        'mnuCalcs_SetDrift
        '
        Me.mnuCalcs_SetDrift.Text = "Set and Drift..."
        '
        'mnuCalcs_CrsToSteer
        '
        Me.mnuCalcs_CrsToSteer.Text = "Course to Steer..."
        '
        'mnuCalcs_DistHoriz
        '
        Me.mnuCalcs_DistHoriz.Text = "Distance to Horizon/Feature..."
        '
        'mnuCalcs_LatLonConv
        '
        Me.mnuCalcs_LatLonConv.Text = "Lat/Lon Conversion..."
        '
        'mnuCalcs_DistConv
        '
        Me.mnuCalcs_DistConv.Text = "Distance Units Conversion..."
        '
        'mnuCalcs_TimeConv
        '
        Me.mnuCalcs_TimeConv.Text = "Time Calcs and Conversion..."
        '
        'mnuCalcs_Timer
        '
        Me.mnuCalcs_Timer.Text = "Chronometer..."
        '
        'mnuCalcs_RiseSet
        '
        Me.mnuCalcs_RiseSet.Text = "Sun/Moon Rise/Set..."
        '
        'mnuCalcs_Beaufort
        '
        Me.mnuCalcs_Beaufort.Text = "Beaufort Scale..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "-"
        '
        'mnuCalcs_Home
        '
        Me.mnuCalcs_Home.Text = "Home..."
        '
        'mnuCalcs_About
        '
        Me.mnuCalcs_About.Text = "About..."
        '
        'mnuEdit
        '
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Cut)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Copy)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Paste)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Clear)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem2)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Samples)
        Me.mnuEdit.Text = "Edit"
        '
        'mnuEdit_Cut
        '
        Me.mnuEdit_Cut.Enabled = False
        Me.mnuEdit_Cut.Text = "Cut"
        '
        'mnuEdit_Copy
        '
        Me.mnuEdit_Copy.Enabled = False
        Me.mnuEdit_Copy.Text = "Copy"
        '
        'mnuEdit_Paste
        '
        Me.mnuEdit_Paste.Enabled = False
        Me.mnuEdit_Paste.Text = "Paste"
        '
        'mnuEdit_Clear
        '
        Me.mnuEdit_Clear.Enabled = False
        Me.mnuEdit_Clear.Text = "Clear"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'mnuEdit_Samples
        '
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        '
        'mnuCalcs_MoonPhase
        '
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        '
        'frmETEETA
        '
        Me.Controls.Add(Me.lblDatePicker)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.butNow)
        Me.Controls.Add(Me.butCalc)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.txtSpeed)
        Me.Controls.Add(Me.lblETA)
        Me.Controls.Add(Me.lblETE)
        Me.Controls.Add(Me.lblHeading)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain

    End Sub

End Class
