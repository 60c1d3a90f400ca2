Partial Class frmDistSpeed
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lblResults As System.Windows.Forms.Label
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
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Samples As System.Windows.Forms.MenuItem
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblCaption2 As System.Windows.Forms.Label
    Friend WithEvents butCalc As System.Windows.Forms.Button
    Friend WithEvents lblCaption1 As System.Windows.Forms.Label
    Friend WithEvents optSpeed As System.Windows.Forms.RadioButton
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents optDistance As System.Windows.Forms.RadioButton
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CopyResult As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblResults = New System.Windows.Forms.Label
        Me.lblCaption2 = New System.Windows.Forms.Label
        Me.butCalc = New System.Windows.Forms.Button
        Me.lblCaption1 = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.optSpeed = New System.Windows.Forms.RadioButton
        Me.Label35 = New System.Windows.Forms.Label
        Me.optDistance = New System.Windows.Forms.RadioButton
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
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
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
        Me.mnuEdit_CopyResult = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label43.Location = New System.Drawing.Point(168, 153)
        Me.Label43.Size = New System.Drawing.Size(50, 15)
        Me.Label43.Text = "minutes"
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label42.Location = New System.Drawing.Point(93, 153)
        Me.Label42.Size = New System.Drawing.Size(40, 15)
        Me.Label42.Text = "hours"
        Me.txtMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtMinutes.Location = New System.Drawing.Point(135, 150)
        Me.txtMinutes.MaxLength = 2
        Me.txtMinutes.Size = New System.Drawing.Size(30, 21)
        Me.txtMinutes.Text = ""
        Me.txtMinutes.WordWrap = False
        Me.txtHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtHours.Location = New System.Drawing.Point(45, 150)
        Me.txtHours.MaxLength = 5
        Me.txtHours.Size = New System.Drawing.Size(45, 21)
        Me.txtHours.Text = ""
        Me.txtHours.WordWrap = False
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label41.Location = New System.Drawing.Point(25, 132)
        Me.Label41.Size = New System.Drawing.Size(90, 15)
        Me.Label41.Text = "Duration:"
        Me.lblResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblResults.Location = New System.Drawing.Point(105, 231)
        Me.lblResults.Size = New System.Drawing.Size(69, 15)
        Me.lblCaption2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaption2.Location = New System.Drawing.Point(24, 231)
        Me.lblCaption2.Size = New System.Drawing.Size(75, 15)
        Me.lblCaption2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.butCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butCalc.Location = New System.Drawing.Point(78, 189)
        Me.butCalc.Size = New System.Drawing.Size(87, 25)
        Me.butCalc.Text = "Compute"
        Me.lblCaption1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaption1.Location = New System.Drawing.Point(25, 81)
        Me.lblCaption1.Size = New System.Drawing.Size(105, 15)
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtValue.Location = New System.Drawing.Point(45, 99)
        Me.txtValue.MaxLength = 10
        Me.txtValue.Size = New System.Drawing.Size(80, 21)
        Me.txtValue.Text = ""
        Me.txtValue.WordWrap = False
        Me.optSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.optSpeed.Location = New System.Drawing.Point(135, 54)
        Me.optSpeed.Size = New System.Drawing.Size(72, 18)
        Me.optSpeed.Text = "Speed"
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label35.Location = New System.Drawing.Point(27, 36)
        Me.Label35.Size = New System.Drawing.Size(63, 15)
        Me.Label35.Text = "Solve For:"
        Me.optDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.optDistance.Location = New System.Drawing.Point(48, 54)
        Me.optDistance.Size = New System.Drawing.Size(75, 18)
        Me.optDistance.Text = "Distance"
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
        Me.mnuCalcs_DistSpeed.Checked = True
        Me.mnuCalcs_DistSpeed.Enabled = False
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
        Me.mnuCalcs_Timer.Text = "Chronometer..."
        Me.mnuCalcs_RiseSet.Text = "Sun/Moon Rise/Set..."
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        Me.mnuCalcs_Beaufort.Text = "Beaufort Scale..."
        Me.MenuItem1.Text = "-"
        Me.mnuCalcs_Home.Text = "Home..."
        Me.mnuCalcs_About.Text = "About..."
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Cut)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Copy)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Paste)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Clear)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem2)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopyResult)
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
        Me.mnuEdit_CopyResult.Text = "Copy Result"
        Me.MenuItem3.Text = "-"
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Distance and Speed"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.txtMinutes)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.lblCaption2)
        Me.Controls.Add(Me.butCalc)
        Me.Controls.Add(Me.lblCaption1)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.optSpeed)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.optDistance)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
    End Sub

#End Region

End Class
