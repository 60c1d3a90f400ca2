Partial Class frmTimeConversion
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents butCalc As System.Windows.Forms.Button
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents cboAMPM As System.Windows.Forms.ComboBox
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtChangeMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtChangeHours As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optTo24Hour As System.Windows.Forms.RadioButton
    Friend WithEvents optTo12Hour As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optEntry24Hour As System.Windows.Forms.RadioButton
    Friend WithEvents optEntry12Hour As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_Home As System.Windows.Forms.MenuItem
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
    Friend WithEvents mnuEdit_Samples As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optMinus As System.Windows.Forms.RadioButton
    Friend WithEvents optPlus As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mnuEdit_ClearAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Local As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Zulu As System.Windows.Forms.MenuItem
    Friend WithEvents lblResultLocal As System.Windows.Forms.Label
    Friend WithEvents lblResultUTC As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem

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
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_Home = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_About = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuEdit_ClearAll = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Local = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Zulu = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Samples = New System.Windows.Forms.MenuItem
        Me.lblHeading = New System.Windows.Forms.Label
        Me.butCalc = New System.Windows.Forms.Button
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.cboAMPM = New System.Windows.Forms.ComboBox
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtChangeMinutes = New System.Windows.Forms.TextBox
        Me.txtChangeHours = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblResultLocal = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optEntry24Hour = New System.Windows.Forms.RadioButton
        Me.optEntry12Hour = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.optTo24Hour = New System.Windows.Forms.RadioButton
        Me.optTo12Hour = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblResultUTC = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.optMinus = New System.Windows.Forms.RadioButton
        Me.optPlus = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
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
        Me.mnuCalcs_TimeConv.Checked = True
        Me.mnuCalcs_TimeConv.Enabled = False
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
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_ClearAll)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem2)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Local)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Zulu)
        Me.mnuEdit.MenuItems.Add(Me.MenuItem3)
        Me.mnuEdit.MenuItems.Add(Me.mnuEdit_Samples)
        Me.mnuEdit.Text = "Edit"
        '
        'mnuEdit_ClearAll
        '
        Me.mnuEdit_ClearAll.Text = "Clear All Values"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'mnuEdit_Local
        '
        Me.mnuEdit_Local.Text = "Copy Local Result"
        '
        'mnuEdit_Zulu
        '
        Me.mnuEdit_Zulu.Text = "Copy Greenwich Result"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "-"
        '
        'mnuEdit_Samples
        '
        Me.mnuEdit_Samples.Text = "Load Sample Values"
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Time Calculations and Conversion"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butCalc
        '
        Me.butCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butCalc.Location = New System.Drawing.Point(76, 153)
        Me.butCalc.Size = New System.Drawing.Size(88, 24)
        Me.butCalc.Text = "Compute"
        '
        'txtHours
        '
        Me.txtHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtHours.Location = New System.Drawing.Point(74, 69)
        Me.txtHours.MaxLength = 2
        Me.txtHours.Size = New System.Drawing.Size(21, 21)
        Me.txtHours.Text = ""
        Me.txtHours.WordWrap = False
        '
        'cboAMPM
        '
        Me.cboAMPM.Items.Add("AM")
        Me.cboAMPM.Items.Add("PM")
        Me.cboAMPM.Location = New System.Drawing.Point(135, 69)
        Me.cboAMPM.Size = New System.Drawing.Size(38, 21)
        '
        'txtMinutes
        '
        Me.txtMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtMinutes.Location = New System.Drawing.Point(109, 69)
        Me.txtMinutes.MaxLength = 2
        Me.txtMinutes.Size = New System.Drawing.Size(21, 21)
        Me.txtMinutes.Text = ""
        Me.txtMinutes.WordWrap = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(98, 72)
        Me.Label4.Size = New System.Drawing.Size(9, 15)
        Me.Label4.Text = ":"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtChangeMinutes
        '
        Me.txtChangeMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtChangeMinutes.Location = New System.Drawing.Point(141, 120)
        Me.txtChangeMinutes.MaxLength = 2
        Me.txtChangeMinutes.Size = New System.Drawing.Size(21, 21)
        Me.txtChangeMinutes.Text = ""
        Me.txtChangeMinutes.WordWrap = False
        '
        'txtChangeHours
        '
        Me.txtChangeHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtChangeHours.Location = New System.Drawing.Point(76, 120)
        Me.txtChangeHours.MaxLength = 2
        Me.txtChangeHours.Size = New System.Drawing.Size(21, 21)
        Me.txtChangeHours.Text = ""
        Me.txtChangeHours.WordWrap = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(99, 123)
        Me.Label5.Size = New System.Drawing.Size(35, 15)
        Me.Label5.Text = "hours"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(165, 123)
        Me.Label6.Size = New System.Drawing.Size(51, 15)
        Me.Label6.Text = "minutes"
        '
        'lblResultLocal
        '
        Me.lblResultLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblResultLocal.Location = New System.Drawing.Point(105, 225)
        Me.lblResultLocal.Size = New System.Drawing.Size(72, 15)
        Me.lblResultLocal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optEntry24Hour)
        Me.Panel1.Controls.Add(Me.optEntry12Hour)
        Me.Panel1.Location = New System.Drawing.Point(45, 45)
        Me.Panel1.Size = New System.Drawing.Size(183, 21)
        '
        'optEntry24Hour
        '
        Me.optEntry24Hour.Location = New System.Drawing.Point(94, 3)
        Me.optEntry24Hour.Size = New System.Drawing.Size(71, 15)
        Me.optEntry24Hour.Text = "24 Hour"
        '
        'optEntry12Hour
        '
        Me.optEntry12Hour.Location = New System.Drawing.Point(12, 3)
        Me.optEntry12Hour.Size = New System.Drawing.Size(66, 15)
        Me.optEntry12Hour.Text = "12 Hour"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optTo24Hour)
        Me.Panel2.Controls.Add(Me.optTo12Hour)
        Me.Panel2.Location = New System.Drawing.Point(45, 198)
        Me.Panel2.Size = New System.Drawing.Size(171, 21)
        '
        'optTo24Hour
        '
        Me.optTo24Hour.Checked = True
        Me.optTo24Hour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.optTo24Hour.Location = New System.Drawing.Point(94, 3)
        Me.optTo24Hour.Size = New System.Drawing.Size(71, 15)
        Me.optTo24Hour.Text = "24 Hour"
        '
        'optTo12Hour
        '
        Me.optTo12Hour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.optTo12Hour.Location = New System.Drawing.Point(12, 3)
        Me.optTo12Hour.Size = New System.Drawing.Size(66, 15)
        Me.optTo12Hour.Text = "12 Hour"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(27, 30)
        Me.Label3.Size = New System.Drawing.Size(177, 15)
        Me.Label3.Text = "Select Format and Enter Time:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(27, 183)
        Me.Label2.Size = New System.Drawing.Size(138, 15)
        Me.Label2.Text = "Result Format:"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(27, 99)
        Me.Label13.Size = New System.Drawing.Size(186, 15)
        Me.Label13.Text = "Optional Time to Add / Subtract:"
        '
        'lblResultUTC
        '
        Me.lblResultUTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblResultUTC.Location = New System.Drawing.Point(105, 246)
        Me.lblResultUTC.Size = New System.Drawing.Size(72, 15)
        Me.lblResultUTC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(18, 225)
        Me.Label15.Size = New System.Drawing.Size(84, 15)
        Me.Label15.Text = "Local:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(18, 246)
        Me.Label16.Size = New System.Drawing.Size(84, 15)
        Me.Label16.Text = "Greenwich:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(180, 246)
        Me.Label14.Size = New System.Drawing.Size(12, 15)
        Me.Label14.Text = "Z"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.optMinus)
        Me.Panel3.Controls.Add(Me.optPlus)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(33, 114)
        Me.Panel3.Size = New System.Drawing.Size(39, 36)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(21, 1)
        Me.Label7.Size = New System.Drawing.Size(15, 15)
        Me.Label7.Text = "+"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optMinus
        '
        Me.optMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular)
        Me.optMinus.Location = New System.Drawing.Point(6, 18)
        Me.optMinus.Size = New System.Drawing.Size(15, 15)
        '
        'optPlus
        '
        Me.optPlus.Checked = True
        Me.optPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.optPlus.Location = New System.Drawing.Point(6, 3)
        Me.optPlus.Size = New System.Drawing.Size(15, 15)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(21, 14)
        Me.Label1.Size = New System.Drawing.Size(15, 15)
        Me.Label1.Text = "-"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mnuCalcs_MoonPhase
        '
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        '
        'frmTimeConversion
        '
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblResultUTC)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblResultLocal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtChangeMinutes)
        Me.Controls.Add(Me.txtChangeHours)
        Me.Controls.Add(Me.cboAMPM)
        Me.Controls.Add(Me.butCalc)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMinutes)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain

    End Sub

End Class
