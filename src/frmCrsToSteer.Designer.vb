Partial Class frmCrsToSteer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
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
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_Home = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_About = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Cut = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Copy = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Paste = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Clear = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_PasteSetDrift = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CopyCTS = New System.Windows.Forms.MenuItem
        Me.mnuEdit_CopySMG = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtCMG = New System.Windows.Forms.TextBox
        Me.lblCTS = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.butCalc = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDrift = New System.Windows.Forms.TextBox
        Me.txtSet = New System.Windows.Forms.TextBox
        Me.lblHeading = New System.Windows.Forms.Label
        Me.lblSMG = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.mnuCalcs_MoonPhase = New System.Windows.Forms.MenuItem
        '
        'inpSIP
        '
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
        Me.mnuCalcs_SetDrift.Text = "Set and Drift..."
        '
        'mnuCalcs_CrsToSteer
        '
        Me.mnuCalcs_CrsToSteer.Checked = True
        Me.mnuCalcs_CrsToSteer.Enabled = False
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
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_PasteSetDrift)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopyCTS)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_CopySMG)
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
        'mnuEdit_PasteSetDrift
        '
        Me.mnuEdit_PasteSetDrift.Text = "Paste Set/Drift"
        '
        'mnuEdit_CopyCTS
        '
        Me.mnuEdit_CopyCTS.Text = "Copy CTS"
        '
        'mnuEdit_CopySMG
        '
        Me.mnuEdit_CopySMG.Text = "Copy SMG"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "-"
        '
        'mnuEdit_Samples
        '
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label47.Location = New System.Drawing.Point(27, 60)
        Me.Label47.Size = New System.Drawing.Size(99, 18)
        Me.Label47.Text = "Planned Speed:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSpeed
        '
        Me.txtSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.txtSpeed.Location = New System.Drawing.Point(129, 57)
        Me.txtSpeed.MaxLength = 5
        Me.txtSpeed.Size = New System.Drawing.Size(36, 21)
        Me.txtSpeed.Text = ""
        Me.txtSpeed.WordWrap = False
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label46.Location = New System.Drawing.Point(27, 33)
        Me.Label46.Size = New System.Drawing.Size(99, 18)
        Me.Label46.Text = "Desired Course:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCMG
        '
        Me.txtCMG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.txtCMG.Location = New System.Drawing.Point(129, 30)
        Me.txtCMG.MaxLength = 3
        Me.txtCMG.Size = New System.Drawing.Size(36, 21)
        Me.txtCMG.Text = ""
        Me.txtCMG.WordWrap = False
        '
        'lblCTS
        '
        Me.lblCTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCTS.Location = New System.Drawing.Point(93, 204)
        Me.lblCTS.Size = New System.Drawing.Size(48, 15)
        Me.lblCTS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label24.Location = New System.Drawing.Point(144, 204)
        Me.Label24.Size = New System.Drawing.Size(50, 15)
        Me.Label24.Text = "° true"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label23.Location = New System.Drawing.Point(24, 186)
        Me.Label23.Size = New System.Drawing.Size(144, 15)
        Me.Label23.Text = "Course To Steer (CTS):"
        '
        'butCalc
        '
        Me.butCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.butCalc.Location = New System.Drawing.Point(68, 149)
        Me.butCalc.Size = New System.Drawing.Size(105, 25)
        Me.butCalc.Text = "Compute"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label1.Location = New System.Drawing.Point(27, 120)
        Me.Label1.Size = New System.Drawing.Size(99, 18)
        Me.Label1.Text = "Drift:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label2.Location = New System.Drawing.Point(27, 93)
        Me.Label2.Size = New System.Drawing.Size(99, 18)
        Me.Label2.Text = "Set:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label3.Location = New System.Drawing.Point(168, 33)
        Me.Label3.Size = New System.Drawing.Size(50, 18)
        Me.Label3.Text = "° true"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label4.Location = New System.Drawing.Point(171, 60)
        Me.Label4.Size = New System.Drawing.Size(51, 18)
        Me.Label4.Text = "knots"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label5.Location = New System.Drawing.Point(168, 93)
        Me.Label5.Size = New System.Drawing.Size(50, 18)
        Me.Label5.Text = "° true"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label6.Location = New System.Drawing.Point(171, 120)
        Me.Label6.Size = New System.Drawing.Size(51, 18)
        Me.Label6.Text = "knots"
        '
        'txtDrift
        '
        Me.txtDrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.txtDrift.Location = New System.Drawing.Point(129, 117)
        Me.txtDrift.MaxLength = 5
        Me.txtDrift.Size = New System.Drawing.Size(36, 21)
        Me.txtDrift.Text = ""
        Me.txtDrift.WordWrap = False
        '
        'txtSet
        '
        Me.txtSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.txtSet.Location = New System.Drawing.Point(129, 90)
        Me.txtSet.MaxLength = 3
        Me.txtSet.Size = New System.Drawing.Size(36, 21)
        Me.txtSet.Text = ""
        Me.txtSet.WordWrap = False
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Course To Steer"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSMG
        '
        Me.lblSMG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSMG.Location = New System.Drawing.Point(90, 246)
        Me.lblSMG.Size = New System.Drawing.Size(51, 15)
        Me.lblSMG.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label9.Location = New System.Drawing.Point(147, 246)
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.Text = "knots"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle))
        Me.Label10.Location = New System.Drawing.Point(24, 225)
        Me.Label10.Size = New System.Drawing.Size(171, 18)
        Me.Label10.Text = "Speed Made Good (SMG):"
        '
        'mnuCalcs_MoonPhase
        '
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        '
        'frmCrsToSteer
        '
        Me.Controls.Add(Me.lblSMG)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDrift)
        Me.Controls.Add(Me.txtSet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.butCalc)
        Me.Controls.Add(Me.lblCTS)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtSpeed)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtCMG)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain

    End Sub
    Friend WithEvents mnuEdit_PasteSetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents butCalc As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents txtCMG As System.Windows.Forms.TextBox
    Friend WithEvents lblCTS As System.Windows.Forms.Label
    Friend WithEvents txtDrift As System.Windows.Forms.TextBox
    Friend WithEvents txtSet As System.Windows.Forms.TextBox
    Friend WithEvents lblSMG As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Samples As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents mnuEdit_CopyCTS As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_CopySMG As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem

End Class
