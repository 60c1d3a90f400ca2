Partial Public Class frmCoordBrgDist
    Inherits System.Windows.Forms.Form

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblHeading = New System.Windows.Forms.Label
        Me.inpSIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.butCalc = New System.Windows.Forms.Button
        Me.lblLon = New System.Windows.Forms.Label
        Me.lblLat = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtDistance = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtBearing = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtLonMin1 = New System.Windows.Forms.TextBox
        Me.cboLon1 = New System.Windows.Forms.ComboBox
        Me.txtLonDeg1 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtLatMin1 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cboLat1 = New System.Windows.Forms.ComboBox
        Me.txtLatDeg1 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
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
        Me.mnuEdit_CutCoord = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CopyCoord = New System.Windows.Forms.MenuItem
        Me.mnuEdit_PasteCoord = New System.Windows.Forms.MenuItem
        Me.mnuEdit_ClearCoord = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CopyResult = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Lat / Lon from Coord / Brg / Dist"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butCalc
        '
        Me.butCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butCalc.Location = New System.Drawing.Point(84, 174)
        Me.butCalc.Size = New System.Drawing.Size(81, 25)
        Me.butCalc.Text = "Compute"
        '
        'lblLon
        '
        Me.lblLon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLon.Location = New System.Drawing.Point(108, 240)
        Me.lblLon.Size = New System.Drawing.Size(96, 15)
        Me.lblLon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLat
        '
        Me.lblLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLat.Location = New System.Drawing.Point(108, 216)
        Me.lblLat.Size = New System.Drawing.Size(96, 15)
        Me.lblLat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label48.Location = New System.Drawing.Point(45, 240)
        Me.Label48.Size = New System.Drawing.Size(60, 18)
        Me.Label48.Text = "New Lon:"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label49.Location = New System.Drawing.Point(45, 216)
        Me.Label49.Size = New System.Drawing.Size(60, 18)
        Me.Label49.Text = "New Lat:"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label47.Location = New System.Drawing.Point(42, 144)
        Me.Label47.Size = New System.Drawing.Size(60, 18)
        Me.Label47.Text = "Distance:"
        '
        'txtDistance
        '
        Me.txtDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtDistance.Location = New System.Drawing.Point(105, 141)
        Me.txtDistance.MaxLength = 7
        Me.txtDistance.Size = New System.Drawing.Size(57, 21)
        Me.txtDistance.Text = ""
        Me.txtDistance.WordWrap = False
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label46.Location = New System.Drawing.Point(42, 116)
        Me.Label46.Size = New System.Drawing.Size(60, 18)
        Me.Label46.Text = "Bearing:"
        '
        'txtBearing
        '
        Me.txtBearing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtBearing.Location = New System.Drawing.Point(105, 113)
        Me.txtBearing.MaxLength = 3
        Me.txtBearing.Size = New System.Drawing.Size(57, 21)
        Me.txtBearing.Text = ""
        Me.txtBearing.WordWrap = False
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label36.Location = New System.Drawing.Point(144, 84)
        Me.Label36.Size = New System.Drawing.Size(10, 15)
        Me.Label36.Text = "°"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLonMin1
        '
        Me.txtLonMin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonMin1.Location = New System.Drawing.Point(156, 84)
        Me.txtLonMin1.MaxLength = 6
        Me.txtLonMin1.Size = New System.Drawing.Size(50, 21)
        Me.txtLonMin1.Text = ""
        '
        'cboLon1
        '
        Me.cboLon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cboLon1.Items.Add("W")
        Me.cboLon1.Items.Add("E")
        Me.cboLon1.Location = New System.Drawing.Point(75, 84)
        Me.cboLon1.Size = New System.Drawing.Size(30, 23)
        '
        'txtLonDeg1
        '
        Me.txtLonDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonDeg1.Location = New System.Drawing.Point(111, 84)
        Me.txtLonDeg1.MaxLength = 3
        Me.txtLonDeg1.Size = New System.Drawing.Size(30, 21)
        Me.txtLonDeg1.Text = ""
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label39.Location = New System.Drawing.Point(42, 90)
        Me.Label39.Size = New System.Drawing.Size(30, 15)
        Me.Label39.Text = "Lon:"
        '
        'txtLatMin1
        '
        Me.txtLatMin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatMin1.Location = New System.Drawing.Point(156, 57)
        Me.txtLatMin1.MaxLength = 6
        Me.txtLatMin1.Size = New System.Drawing.Size(50, 21)
        Me.txtLatMin1.Text = ""
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label40.Location = New System.Drawing.Point(144, 57)
        Me.Label40.Size = New System.Drawing.Size(10, 15)
        Me.Label40.Text = "°"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboLat1
        '
        Me.cboLat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cboLat1.Items.Add("N")
        Me.cboLat1.Items.Add("S")
        Me.cboLat1.Location = New System.Drawing.Point(75, 57)
        Me.cboLat1.Size = New System.Drawing.Size(30, 23)
        '
        'txtLatDeg1
        '
        Me.txtLatDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatDeg1.Location = New System.Drawing.Point(111, 57)
        Me.txtLatDeg1.MaxLength = 2
        Me.txtLatDeg1.Size = New System.Drawing.Size(30, 21)
        Me.txtLatDeg1.Text = ""
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label44.Location = New System.Drawing.Point(42, 63)
        Me.Label44.Size = New System.Drawing.Size(30, 15)
        Me.Label44.Text = "Lat:"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(30, 33)
        Me.Label45.Size = New System.Drawing.Size(180, 20)
        Me.Label45.Text = "Origin Coordinate:"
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
        Me.mnuCalcs_EstTime.Text = "ETE and ETA..."
        '
        'mnuCalcs_TwoCoords
        '
        Me.mnuCalcs_TwoCoords.Text = "Brg/Dist between 2 Coords..."
        '
        'mnuCalcs_CoordBrgDst
        '
        Me.mnuCalcs_CoordBrgDst.Checked = True
        Me.mnuCalcs_CoordBrgDst.Enabled = False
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
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CutCoord)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopyCoord)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_PasteCoord)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_ClearCoord)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem3)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopyResult)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem4)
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
        'MenuItem3
        '
        Me.MenuItem3.Text = "-"
        '
        'mnuEdit_CopyResult
        '
        Me.mnuEdit_CopyResult.Text = "Copy Result Coord"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "-"
        '
        'mnuEdit_Samples
        '
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(168, 144)
        Me.Label2.Size = New System.Drawing.Size(30, 15)
        Me.Label2.Text = "nm"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.Location = New System.Drawing.Point(168, 117)
        Me.Label24.Size = New System.Drawing.Size(42, 15)
        Me.Label24.Text = "° true"
        '
        'mnuCalcs_MoonPhase
        '
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        '
        'frmCoordBrgDist
        '
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.butCalc)
        Me.Controls.Add(Me.lblLon)
        Me.Controls.Add(Me.lblLat)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtBearing)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtLonMin1)
        Me.Controls.Add(Me.cboLon1)
        Me.Controls.Add(Me.txtLonDeg1)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtLatMin1)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.cboLat1)
        Me.Controls.Add(Me.txtLatDeg1)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.lblHeading)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents butCalc As System.Windows.Forms.Button
    Friend WithEvents lblLat As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtDistance As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtBearing As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtLonMin1 As System.Windows.Forms.TextBox
    Friend WithEvents cboLon1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLonDeg1 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtLatMin1 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cboLat1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLatDeg1 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lblLon As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CutCoord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CopyCoord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_PasteCoord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_ClearCoord As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Samples As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CopyResult As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem

End Class
