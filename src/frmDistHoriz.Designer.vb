<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDistHoriz
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblDistFeature As System.Windows.Forms.Label
    Friend WithEvents lblDistHor As System.Windows.Forms.Label
    Friend WithEvents cboFeatureUnits As System.Windows.Forms.ComboBox
    Friend WithEvents txtFeatureHeight As System.Windows.Forms.TextBox
    Friend WithEvents cboElevUnits As System.Windows.Forms.ComboBox
    Friend WithEvents butCalc As System.Windows.Forms.Button
    Friend WithEvents txtObsElev As System.Windows.Forms.TextBox
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Samples As System.Windows.Forms.MenuItem
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CopyDistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CopyDistFeature As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.mnuEdit_CopyDistHoriz = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CopyDistFeature = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.inpSIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblDistFeature = New System.Windows.Forms.Label
        Me.lblDistHor = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.cboFeatureUnits = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtFeatureHeight = New System.Windows.Forms.TextBox
        Me.cboElevUnits = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.butCalc = New System.Windows.Forms.Button
        Me.txtObsElev = New System.Windows.Forms.TextBox
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Distance To Horizon and Feature"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.mnuCalcs_DistHoriz.Checked = True
        Me.mnuCalcs_DistHoriz.Enabled = False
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
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopyDistHoriz)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopyDistFeature)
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
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'mnuEdit_CopyDistHoriz
        '
        Me.mnuEdit_CopyDistHoriz.Text = "Copy Horizon Distance"
        '
        'mnuEdit_CopyDistFeature
        '
        Me.mnuEdit_CopyDistFeature.Text = "Copy Feature Distance"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "-"
        '
        'mnuEdit_Samples
        '
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label38.Location = New System.Drawing.Point(200, 234)
        Me.Label38.Size = New System.Drawing.Size(27, 15)
        Me.Label38.Text = "nm"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.Point(200, 210)
        Me.Label37.Size = New System.Drawing.Size(27, 16)
        Me.Label37.Text = "nm"
        '
        'lblDistFeature
        '
        Me.lblDistFeature.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDistFeature.Location = New System.Drawing.Point(135, 234)
        Me.lblDistFeature.Size = New System.Drawing.Size(60, 15)
        Me.lblDistFeature.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDistHor
        '
        Me.lblDistHor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDistHor.Location = New System.Drawing.Point(135, 210)
        Me.lblDistHor.Size = New System.Drawing.Size(60, 15)
        Me.lblDistHor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label33.Location = New System.Drawing.Point(9, 234)
        Me.Label33.Size = New System.Drawing.Size(120, 15)
        Me.Label33.Text = "Distance to Feature:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label34.Location = New System.Drawing.Point(9, 210)
        Me.Label34.Size = New System.Drawing.Size(120, 16)
        Me.Label34.Text = "Distance to Horizon:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboFeatureUnits
        '
        Me.cboFeatureUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboFeatureUnits.Items.Add("Feet")
        Me.cboFeatureUnits.Items.Add("Meters")
        Me.cboFeatureUnits.Location = New System.Drawing.Point(144, 129)
        Me.cboFeatureUnits.Size = New System.Drawing.Size(77, 21)
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label31.Location = New System.Drawing.Point(15, 131)
        Me.Label31.Size = New System.Drawing.Size(125, 18)
        Me.Label31.Text = "Feature Units:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label32.Location = New System.Drawing.Point(15, 105)
        Me.Label32.Size = New System.Drawing.Size(125, 18)
        Me.Label32.Text = "Feature Height:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFeatureHeight
        '
        Me.txtFeatureHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtFeatureHeight.Location = New System.Drawing.Point(144, 102)
        Me.txtFeatureHeight.MaxLength = 10
        Me.txtFeatureHeight.Size = New System.Drawing.Size(77, 21)
        Me.txtFeatureHeight.Text = ""
        Me.txtFeatureHeight.WordWrap = False
        '
        'cboElevUnits
        '
        Me.cboElevUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboElevUnits.Items.Add("Feet")
        Me.cboElevUnits.Items.Add("Meters")
        Me.cboElevUnits.Location = New System.Drawing.Point(144, 66)
        Me.cboElevUnits.Size = New System.Drawing.Size(77, 21)
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(15, 68)
        Me.Label26.Size = New System.Drawing.Size(125, 18)
        Me.Label26.Text = "Elevation Units:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label30.Location = New System.Drawing.Point(15, 42)
        Me.Label30.Size = New System.Drawing.Size(125, 18)
        Me.Label30.Text = "Observer's Elevation:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'butCalc
        '
        Me.butCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butCalc.Location = New System.Drawing.Point(89, 166)
        Me.butCalc.Size = New System.Drawing.Size(75, 25)
        Me.butCalc.Text = "Compute"
        '
        'txtObsElev
        '
        Me.txtObsElev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtObsElev.Location = New System.Drawing.Point(144, 39)
        Me.txtObsElev.MaxLength = 10
        Me.txtObsElev.Size = New System.Drawing.Size(77, 21)
        Me.txtObsElev.Text = ""
        Me.txtObsElev.WordWrap = False
        '
        'mnuCalcs_MoonPhase
        '
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        '
        'frmDistHoriz
        '
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.lblDistFeature)
        Me.Controls.Add(Me.lblDistHor)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cboFeatureUnits)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtFeatureHeight)
        Me.Controls.Add(Me.cboElevUnits)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.butCalc)
        Me.Controls.Add(Me.txtObsElev)
        Me.Controls.Add(Me.lblHeading)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain

    End Sub
#End Region
End Class
