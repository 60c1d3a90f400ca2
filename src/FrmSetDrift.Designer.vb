Partial Class frmSetDrift
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLonMin1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLonDeg1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLatMin1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLatDeg1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents butCalc As System.Windows.Forms.Button
    Friend WithEvents txtLonMin2 As System.Windows.Forms.TextBox
    Friend WithEvents cboLon2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLonDeg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLatMin2 As System.Windows.Forms.TextBox
    Friend WithEvents cboLat2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLatDeg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboLon1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboLat1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents lblDrift As System.Windows.Forms.Label
    Friend WithEvents lblSet As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents mnuEdit_CopySetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CutCoord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CopyCoord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_PasteCoord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_ClearCoord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Samples As System.Windows.Forms.MenuItem
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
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
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_Home = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_About = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Cut = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Copy = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Paste = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Clear = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CutCoord = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CopyCoord = New System.Windows.Forms.MenuItem
        Me.mnuEdit_PasteCoord = New System.Windows.Forms.MenuItem
        Me.mnuEdit_ClearCoord = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CopySetDrift = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.inpSIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLonMin1 = New System.Windows.Forms.TextBox
        Me.txtLonDeg1 = New System.Windows.Forms.TextBox
        Me.txtLatMin1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtLatDeg1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblDrift = New System.Windows.Forms.Label
        Me.lblSet = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.butCalc = New System.Windows.Forms.Button
        Me.txtLonMin2 = New System.Windows.Forms.TextBox
        Me.cboLon2 = New System.Windows.Forms.ComboBox
        Me.txtLonDeg2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtLatMin2 = New System.Windows.Forms.TextBox
        Me.cboLat2 = New System.Windows.Forms.ComboBox
        Me.txtLatDeg2 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboLon1 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboLat1 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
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
        Me.mnuCalcs.MenuItems.Add(Me.MenuItem4)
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
        Me.mnuCalcs_SetDrift.Checked = True
        Me.mnuCalcs_SetDrift.Enabled = False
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
        'MenuItem4
        '
        Me.MenuItem4.Text = "-"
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
        Me.mnuEdit.MenuItems.Add(Me.MenuItem1)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CutCoord)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopyCoord)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_PasteCoord)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_ClearCoord)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem2)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopySetDrift)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem3)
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
        'MenuItem1
        '
        Me.MenuItem1.Text = "-"
        '
        'mnuEdit_CutCoord
        '
        Me.mnuEdit_CutCoord.Text = "Cut Coordinate"
        '
        'mnuEdit_CopyCoord
        '
        Me.mnuEdit_CopyCoord.Text = "Copy Coordinate"
        '
        'mnuEdit_PasteCoord
        '
        Me.mnuEdit_PasteCoord.Text = "Paste Coordinate"
        '
        'mnuEdit_ClearCoord
        '
        Me.mnuEdit_ClearCoord.Text = "Clear Coordinate"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'mnuEdit_CopySetDrift
        '
        Me.mnuEdit_CopySetDrift.Text = "Copy Set/Drift"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "-"
        '
        'mnuEdit_Samples
        '
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(130, 72)
        Me.Label12.Size = New System.Drawing.Size(12, 15)
        Me.Label12.Text = "°"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLonMin1
        '
        Me.txtLonMin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonMin1.Location = New System.Drawing.Point(144, 72)
        Me.txtLonMin1.MaxLength = 6
        Me.txtLonMin1.Size = New System.Drawing.Size(50, 21)
        Me.txtLonMin1.Text = ""
        '
        'txtLonDeg1
        '
        Me.txtLonDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonDeg1.Location = New System.Drawing.Point(99, 72)
        Me.txtLonDeg1.MaxLength = 3
        Me.txtLonDeg1.Size = New System.Drawing.Size(30, 21)
        Me.txtLonDeg1.Text = ""
        '
        'txtLatMin1
        '
        Me.txtLatMin1.BackColor = System.Drawing.SystemColors.Window
        Me.txtLatMin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatMin1.Location = New System.Drawing.Point(144, 48)
        Me.txtLatMin1.MaxLength = 6
        Me.txtLatMin1.Size = New System.Drawing.Size(50, 21)
        Me.txtLatMin1.Text = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(130, 48)
        Me.Label13.Size = New System.Drawing.Size(12, 15)
        Me.Label13.Text = "°"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLatDeg1
        '
        Me.txtLatDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatDeg1.Location = New System.Drawing.Point(99, 48)
        Me.txtLatDeg1.MaxLength = 2
        Me.txtLatDeg1.Size = New System.Drawing.Size(30, 21)
        Me.txtLatDeg1.Text = ""
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(130, 141)
        Me.Label17.Size = New System.Drawing.Size(12, 15)
        Me.Label17.Text = "°"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(130, 117)
        Me.Label15.Size = New System.Drawing.Size(12, 15)
        Me.Label15.Text = "°"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDrift
        '
        Me.lblDrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDrift.Location = New System.Drawing.Point(84, 246)
        Me.lblDrift.Size = New System.Drawing.Size(63, 15)
        Me.lblDrift.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSet
        '
        Me.lblSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSet.Location = New System.Drawing.Point(84, 225)
        Me.lblSet.Size = New System.Drawing.Size(63, 15)
        Me.lblSet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.Location = New System.Drawing.Point(150, 225)
        Me.Label24.Size = New System.Drawing.Size(50, 15)
        Me.Label24.Text = "° true"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(153, 246)
        Me.Label20.Size = New System.Drawing.Size(35, 15)
        Me.Label20.Text = "knots"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(45, 246)
        Me.Label21.Size = New System.Drawing.Size(36, 15)
        Me.Label21.Text = "Drift:"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(45, 225)
        Me.Label23.Size = New System.Drawing.Size(36, 15)
        Me.Label23.Text = "Set:"
        '
        'butCalc
        '
        Me.butCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butCalc.Location = New System.Drawing.Point(68, 195)
        Me.butCalc.Size = New System.Drawing.Size(105, 25)
        Me.butCalc.Text = "Compute"
        '
        'txtLonMin2
        '
        Me.txtLonMin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonMin2.Location = New System.Drawing.Point(144, 141)
        Me.txtLonMin2.MaxLength = 6
        Me.txtLonMin2.Size = New System.Drawing.Size(50, 21)
        Me.txtLonMin2.Text = ""
        '
        'cboLon2
        '
        Me.cboLon2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cboLon2.Items.Add(("W"))
        Me.cboLon2.Items.Add(("E"))
        Me.cboLon2.Location = New System.Drawing.Point(64, 141)
        Me.cboLon2.Size = New System.Drawing.Size(30, 23)
        '
        'txtLonDeg2
        '
        Me.txtLonDeg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonDeg2.Location = New System.Drawing.Point(99, 141)
        Me.txtLonDeg2.MaxLength = 3
        Me.txtLonDeg2.Size = New System.Drawing.Size(30, 21)
        Me.txtLonDeg2.Text = ""
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(30, 144)
        Me.Label16.Size = New System.Drawing.Size(30, 18)
        Me.Label16.Text = "Lon:"
        '
        'txtLatMin2
        '
        Me.txtLatMin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatMin2.Location = New System.Drawing.Point(144, 117)
        Me.txtLatMin2.MaxLength = 6
        Me.txtLatMin2.Size = New System.Drawing.Size(50, 21)
        Me.txtLatMin2.Text = ""
        '
        'cboLat2
        '
        Me.cboLat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cboLat2.Items.Add(("N"))
        Me.cboLat2.Items.Add(("S"))
        Me.cboLat2.Location = New System.Drawing.Point(64, 117)
        Me.cboLat2.Size = New System.Drawing.Size(30, 23)
        '
        'txtLatDeg2
        '
        Me.txtLatDeg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatDeg2.Location = New System.Drawing.Point(99, 117)
        Me.txtLatDeg2.MaxLength = 2
        Me.txtLatDeg2.Size = New System.Drawing.Size(30, 21)
        Me.txtLatDeg2.Text = ""
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(30, 120)
        Me.Label18.Size = New System.Drawing.Size(30, 18)
        Me.Label18.Text = "Lat:"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(19, 99)
        Me.Label19.Size = New System.Drawing.Size(180, 15)
        Me.Label19.Text = "Actual Position:"
        '
        'cboLon1
        '
        Me.cboLon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cboLon1.Items.Add(("W"))
        Me.cboLon1.Items.Add(("E"))
        Me.cboLon1.Location = New System.Drawing.Point(64, 72)
        Me.cboLon1.Size = New System.Drawing.Size(30, 23)
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(30, 75)
        Me.Label14.Size = New System.Drawing.Size(30, 18)
        Me.Label14.Text = "Lon:"
        '
        'cboLat1
        '
        Me.cboLat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cboLat1.Items.Add(("N"))
        Me.cboLat1.Items.Add(("S"))
        Me.cboLat1.Location = New System.Drawing.Point(64, 48)
        Me.cboLat1.Size = New System.Drawing.Size(30, 23)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(30, 51)
        Me.Label11.Size = New System.Drawing.Size(30, 18)
        Me.Label11.Text = "Lat:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(19, 29)
        Me.Label10.Size = New System.Drawing.Size(212, 16)
        Me.Label10.Text = "Deduced Reckoning (DR) Position:"
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Set and Drift"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(24, 171)
        Me.Label2.Size = New System.Drawing.Size(87, 18)
        Me.Label2.Text = "Elapsed Time:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(183, 171)
        Me.Label6.Size = New System.Drawing.Size(33, 15)
        Me.Label6.Text = "mins"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(138, 171)
        Me.Label5.Size = New System.Drawing.Size(18, 15)
        Me.Label5.Text = "hrs"
        '
        'txtMinutes
        '
        Me.txtMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtMinutes.Location = New System.Drawing.Point(159, 168)
        Me.txtMinutes.MaxLength = 2
        Me.txtMinutes.Size = New System.Drawing.Size(21, 21)
        Me.txtMinutes.Text = ""
        Me.txtMinutes.WordWrap = False
        '
        'txtHours
        '
        Me.txtHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtHours.Location = New System.Drawing.Point(114, 168)
        Me.txtHours.MaxLength = 2
        Me.txtHours.Size = New System.Drawing.Size(21, 21)
        Me.txtHours.Text = ""
        Me.txtHours.WordWrap = False
        '
        'mnuCalcs_MoonPhase
        '
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        '
        'frmSetDrift
        '
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtMinutes)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLonMin1)
        Me.Controls.Add(Me.txtLonDeg1)
        Me.Controls.Add(Me.txtLatMin1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtLatDeg1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblDrift)
        Me.Controls.Add(Me.lblSet)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.butCalc)
        Me.Controls.Add(Me.txtLonMin2)
        Me.Controls.Add(Me.cboLon2)
        Me.Controls.Add(Me.txtLonDeg2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtLatMin2)
        Me.Controls.Add(Me.cboLat2)
        Me.Controls.Add(Me.txtLatDeg2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cboLon1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cboLat1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain

    End Sub

End Class
