Partial Class frmLatLonConv
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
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
    Friend WithEvents cboLon1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLonDeg1 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboLat1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLatDeg1 As System.Windows.Forms.TextBox
    Friend WithEvents cboLon2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLonDeg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboLat2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLatDeg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblLonDeg1 As System.Windows.Forms.Label
    Friend WithEvents lblLatDeg1 As System.Windows.Forms.Label
    Friend WithEvents lblLonDeg2 As System.Windows.Forms.Label
    Friend WithEvents lblLatDeg2 As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txtLonMin2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLatMin2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butConvert As System.Windows.Forms.Button
    Friend WithEvents txtLatDeg3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLonDeg3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLonMin3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLatMin3 As System.Windows.Forms.TextBox
    Friend WithEvents cboLon3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLat3 As System.Windows.Forms.ComboBox
    Friend WithEvents optArea1 As System.Windows.Forms.RadioButton
    Friend WithEvents optArea3 As System.Windows.Forms.RadioButton
    Friend WithEvents optArea2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtLonSec3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLatSec3 As System.Windows.Forms.TextBox
    Friend WithEvents lblLatHdg As System.Windows.Forms.Label
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.inpSIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.lblHeading = New System.Windows.Forms.Label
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
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.lblLonDeg1 = New System.Windows.Forms.Label
        Me.cboLon1 = New System.Windows.Forms.ComboBox
        Me.txtLonDeg1 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblLatDeg1 = New System.Windows.Forms.Label
        Me.cboLat1 = New System.Windows.Forms.ComboBox
        Me.txtLatDeg1 = New System.Windows.Forms.TextBox
        Me.lblLatHdg = New System.Windows.Forms.Label
        Me.lblLonDeg2 = New System.Windows.Forms.Label
        Me.lblLatDeg2 = New System.Windows.Forms.Label
        Me.cboLon2 = New System.Windows.Forms.ComboBox
        Me.txtLonDeg2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboLat2 = New System.Windows.Forms.ComboBox
        Me.txtLatDeg2 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtLonMin2 = New System.Windows.Forms.TextBox
        Me.txtLatMin2 = New System.Windows.Forms.TextBox
        Me.txtLonMin3 = New System.Windows.Forms.TextBox
        Me.txtLatMin3 = New System.Windows.Forms.TextBox
        Me.txtLonSec3 = New System.Windows.Forms.TextBox
        Me.txtLonDeg3 = New System.Windows.Forms.TextBox
        Me.txtLatSec3 = New System.Windows.Forms.TextBox
        Me.txtLatDeg3 = New System.Windows.Forms.TextBox
        Me.cboLon3 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboLat3 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.optArea1 = New System.Windows.Forms.RadioButton
        Me.optArea3 = New System.Windows.Forms.RadioButton
        Me.optArea2 = New System.Windows.Forms.RadioButton
        Me.butConvert = New System.Windows.Forms.Button
        Me.lblInstruction = New System.Windows.Forms.Label
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(7, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Lat / Lon Conversion"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.mnuCalcs_LatLonConv.Checked = True
        Me.mnuCalcs_LatLonConv.Enabled = False
        Me.mnuCalcs_LatLonConv.Text = "Lat/Lon Conversion..."
        Me.mnuCalcs_DistConv.Text = "Distance Units Conversion..."
        Me.mnuCalcs_TimeConv.Text = "Time Calcs and Conversion..."
        Me.mnuCalcs_Timer.Text = "Chronometer..."
        Me.mnuCalcs_RiseSet.Text = "Sun/Moon Rise/Set..."
        Me.mnuCalcs_Beaufort.Text = "Beaufort Scale..."
        Me.MenuItem1.Text = "-"
        Me.mnuCalcs_Home.Text = "Home..."
        Me.mnuCalcs_About.Text = "About..."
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
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Samples)
        Me.mnuEdit.Text = "Edit"
        Me.mnuEdit_Cut.Enabled = False
        Me.mnuEdit_Cut.Text = "Cut"
        Me.mnuEdit_Copy.Enabled = False
        Me.mnuEdit_Copy.Text = "Copy"
        Me.mnuEdit_Paste.Enabled = False
        Me.mnuEdit_Paste.Text = "Paste"
        Me.mnuEdit_Clear.Enabled = False
        Me.mnuEdit_Clear.Text = "Clear"
        Me.MenuItem2.Text = "-"
        Me.mnuEdit_CutCoord.Text = "Cut Coordinate"
        Me.mnuEdit_CopyCoord.Text = "Copy Coordinate"
        Me.mnuEdit_PasteCoord.Text = "Paste Coordinate"
        Me.mnuEdit_ClearCoord.Text = "Clear Coordinate"
        Me.MenuItem3.Text = "-"
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        Me.lblLonDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblLonDeg1.Location = New System.Drawing.Point(219, 52)
        Me.lblLonDeg1.Size = New System.Drawing.Size(9, 15)
        Me.lblLonDeg1.Text = "°"
        Me.lblLonDeg1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cboLon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboLon1.Items.Add("+/E")
        Me.cboLon1.Items.Add("-/W")
        Me.cboLon1.Location = New System.Drawing.Point(59, 52)
        Me.cboLon1.Size = New System.Drawing.Size(39, 21)
        Me.txtLonDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonDeg1.Location = New System.Drawing.Point(101, 52)
        Me.txtLonDeg1.MaxLength = 21
        Me.txtLonDeg1.Size = New System.Drawing.Size(117, 21)
        Me.txtLonDeg1.Text = ""
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label39.Location = New System.Drawing.Point(28, 55)
        Me.Label39.Size = New System.Drawing.Size(30, 18)
        Me.Label39.Text = "Lon:"
        Me.lblLatDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblLatDeg1.Location = New System.Drawing.Point(219, 27)
        Me.lblLatDeg1.Size = New System.Drawing.Size(9, 15)
        Me.lblLatDeg1.Text = "°"
        Me.lblLatDeg1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cboLat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboLat1.Items.Add("+/N")
        Me.cboLat1.Items.Add("-/S")
        Me.cboLat1.Location = New System.Drawing.Point(59, 27)
        Me.cboLat1.Size = New System.Drawing.Size(39, 21)
        Me.txtLatDeg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatDeg1.Location = New System.Drawing.Point(101, 27)
        Me.txtLatDeg1.MaxLength = 20
        Me.txtLatDeg1.Size = New System.Drawing.Size(117, 21)
        Me.txtLatDeg1.Text = ""
        Me.lblLatHdg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblLatHdg.Location = New System.Drawing.Point(28, 30)
        Me.lblLatHdg.Size = New System.Drawing.Size(30, 18)
        Me.lblLatHdg.Text = "Lat:"
        Me.lblLonDeg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblLonDeg2.Location = New System.Drawing.Point(132, 106)
        Me.lblLonDeg2.Size = New System.Drawing.Size(9, 15)
        Me.lblLonDeg2.Text = "°"
        Me.lblLonDeg2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLatDeg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblLatDeg2.Location = New System.Drawing.Point(132, 84)
        Me.lblLatDeg2.Size = New System.Drawing.Size(9, 15)
        Me.lblLatDeg2.Text = "°"
        Me.lblLatDeg2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cboLon2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboLon2.Items.Add("+/E")
        Me.cboLon2.Items.Add("-/W")
        Me.cboLon2.Location = New System.Drawing.Point(59, 109)
        Me.cboLon2.Size = New System.Drawing.Size(39, 21)
        Me.txtLonDeg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonDeg2.Location = New System.Drawing.Point(101, 109)
        Me.txtLonDeg2.MaxLength = 3
        Me.txtLonDeg2.Size = New System.Drawing.Size(30, 21)
        Me.txtLonDeg2.Text = ""
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(28, 112)
        Me.Label16.Size = New System.Drawing.Size(30, 18)
        Me.Label16.Text = "Lon:"
        Me.cboLat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboLat2.Items.Add("+/N")
        Me.cboLat2.Items.Add("-/S")
        Me.cboLat2.Location = New System.Drawing.Point(59, 84)
        Me.cboLat2.Size = New System.Drawing.Size(39, 21)
        Me.txtLatDeg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatDeg2.Location = New System.Drawing.Point(101, 84)
        Me.txtLatDeg2.MaxLength = 2
        Me.txtLatDeg2.Size = New System.Drawing.Size(30, 21)
        Me.txtLatDeg2.Text = ""
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(28, 87)
        Me.Label18.Size = New System.Drawing.Size(30, 18)
        Me.Label18.Text = "Lat:"
        Me.txtLonMin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonMin2.Location = New System.Drawing.Point(143, 109)
        Me.txtLonMin2.MaxLength = 20
        Me.txtLonMin2.Size = New System.Drawing.Size(75, 21)
        Me.txtLonMin2.Text = ""
        Me.txtLatMin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatMin2.Location = New System.Drawing.Point(143, 84)
        Me.txtLatMin2.MaxLength = 20
        Me.txtLatMin2.Size = New System.Drawing.Size(75, 21)
        Me.txtLatMin2.Text = ""
        Me.txtLonMin3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonMin3.Location = New System.Drawing.Point(143, 166)
        Me.txtLonMin3.MaxLength = 2
        Me.txtLonMin3.Size = New System.Drawing.Size(24, 21)
        Me.txtLonMin3.Text = ""
        Me.txtLatMin3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatMin3.Location = New System.Drawing.Point(143, 141)
        Me.txtLatMin3.MaxLength = 2
        Me.txtLatMin3.Size = New System.Drawing.Size(24, 21)
        Me.txtLatMin3.Text = ""
        Me.txtLonSec3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonSec3.Location = New System.Drawing.Point(170, 166)
        Me.txtLonSec3.MaxLength = 20
        Me.txtLonSec3.Size = New System.Drawing.Size(48, 21)
        Me.txtLonSec3.Text = ""
        Me.txtLonDeg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLonDeg3.Location = New System.Drawing.Point(101, 166)
        Me.txtLonDeg3.MaxLength = 3
        Me.txtLonDeg3.Size = New System.Drawing.Size(30, 21)
        Me.txtLonDeg3.Text = ""
        Me.txtLatSec3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatSec3.Location = New System.Drawing.Point(170, 141)
        Me.txtLatSec3.MaxLength = 20
        Me.txtLatSec3.Size = New System.Drawing.Size(48, 21)
        Me.txtLatSec3.Text = ""
        Me.txtLatDeg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtLatDeg3.Location = New System.Drawing.Point(101, 141)
        Me.txtLatDeg3.MaxLength = 2
        Me.txtLatDeg3.Size = New System.Drawing.Size(30, 21)
        Me.txtLatDeg3.Text = ""
        Me.cboLon3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboLon3.Items.Add("+/E")
        Me.cboLon3.Items.Add("-/W")
        Me.cboLon3.Location = New System.Drawing.Point(59, 166)
        Me.cboLon3.Size = New System.Drawing.Size(39, 21)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(28, 169)
        Me.Label1.Size = New System.Drawing.Size(30, 18)
        Me.Label1.Text = "Lon:"
        Me.cboLat3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboLat3.Items.Add("+/N")
        Me.cboLat3.Items.Add("-/S")
        Me.cboLat3.Location = New System.Drawing.Point(59, 141)
        Me.cboLat3.Size = New System.Drawing.Size(39, 21)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(28, 144)
        Me.Label2.Size = New System.Drawing.Size(30, 18)
        Me.Label2.Text = "Lat:"
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(132, 163)
        Me.Label3.Size = New System.Drawing.Size(9, 15)
        Me.Label3.Text = "°"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(132, 141)
        Me.Label4.Size = New System.Drawing.Size(9, 15)
        Me.Label4.Text = "°"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.optArea1.Location = New System.Drawing.Point(8, 42)
        Me.optArea1.Size = New System.Drawing.Size(15, 15)
        Me.optArea1.Text = "RadioButton1"
        Me.optArea3.Location = New System.Drawing.Point(8, 156)
        Me.optArea3.Size = New System.Drawing.Size(15, 15)
        Me.optArea3.Text = "RadioButton2"
        Me.optArea2.Location = New System.Drawing.Point(8, 99)
        Me.optArea2.Size = New System.Drawing.Size(15, 15)
        Me.optArea2.Text = "RadioButton3"
        Me.butConvert.Location = New System.Drawing.Point(80, 237)
        Me.butConvert.Size = New System.Drawing.Size(81, 21)
        Me.butConvert.Text = "Convert"
        Me.lblInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblInstruction.Location = New System.Drawing.Point(29, 198)
        Me.lblInstruction.Size = New System.Drawing.Size(204, 33)
        Me.lblInstruction.Text = "Select the desired group. Tap on Convert to show the other formats."
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        Me.Controls.Add(Me.lblInstruction)
        Me.Controls.Add(Me.butConvert)
        Me.Controls.Add(Me.optArea2)
        Me.Controls.Add(Me.optArea3)
        Me.Controls.Add(Me.optArea1)
        Me.Controls.Add(Me.txtLonMin3)
        Me.Controls.Add(Me.txtLatMin3)
        Me.Controls.Add(Me.txtLonSec3)
        Me.Controls.Add(Me.txtLonDeg3)
        Me.Controls.Add(Me.txtLatSec3)
        Me.Controls.Add(Me.txtLatDeg3)
        Me.Controls.Add(Me.cboLon3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboLat3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLonMin2)
        Me.Controls.Add(Me.txtLatMin2)
        Me.Controls.Add(Me.txtLonDeg2)
        Me.Controls.Add(Me.txtLatDeg2)
        Me.Controls.Add(Me.cboLon1)
        Me.Controls.Add(Me.txtLonDeg1)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.cboLat1)
        Me.Controls.Add(Me.txtLatDeg1)
        Me.Controls.Add(Me.lblLatHdg)
        Me.Controls.Add(Me.cboLon2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboLat2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblLonDeg2)
        Me.Controls.Add(Me.lblLatDeg2)
        Me.Controls.Add(Me.lblLonDeg1)
        Me.Controls.Add(Me.lblLatDeg1)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
    End Sub
End Class
