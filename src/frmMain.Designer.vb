Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents mnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TwoCoords As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CoordBrgDst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_DistSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_EstTime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCalcs_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings_Color As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings_Color_BW As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings_Color_WB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings_Color_RB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings_Color_GB As System.Windows.Forms.MenuItem
    Friend WithEvents lblAppTitle As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_LatLonConv As System.Windows.Forms.MenuItem
    Friend WithEvents lblWebSite As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_Timer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_TimeConv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_SetDrift As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_CrsToSteer As System.Windows.Forms.MenuItem
    Friend WithEvents lblDisclaimer2 As System.Windows.Forms.Label
    Friend WithEvents lblDisclaimer1 As System.Windows.Forms.Label
    Friend WithEvents inpSIP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lblActivate1 As System.Windows.Forms.Label
    Friend WithEvents lblActivate2 As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_Register As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents mnuCalcs_Beaufort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_RiseSet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCalcs_MoonPhase As System.Windows.Forms.MenuItem
    Friend WithEvents lblThanks As System.Windows.Forms.Label
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents txtProdKey As System.Windows.Forms.TextBox
    Friend WithEvents butRegister As System.Windows.Forms.Button
    Friend WithEvents butRegLater As System.Windows.Forms.Button
    Friend WithEvents mnuCalcs_DistHoriz As System.Windows.Forms.MenuItem

    Private Sub InitializeComponent()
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
        Me.mnuCalcs_Register = New System.Windows.Forms.MenuItem
        Me.mnuCalcs_About = New System.Windows.Forms.MenuItem
        Me.mnuSettings = New System.Windows.Forms.MenuItem
        Me.mnuSettings_Color = New System.Windows.Forms.MenuItem
        Me.mnuSettings_Color_BW = New System.Windows.Forms.MenuItem
        Me.mnuSettings_Color_WB = New System.Windows.Forms.MenuItem
        Me.mnuSettings_Color_RB = New System.Windows.Forms.MenuItem
        Me.mnuSettings_Color_GB = New System.Windows.Forms.MenuItem
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblWebSite = New System.Windows.Forms.Label
        Me.lblAppTitle = New System.Windows.Forms.Label
        Me.lblDisclaimer2 = New System.Windows.Forms.Label
        Me.lblDisclaimer1 = New System.Windows.Forms.Label
        Me.inpSIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.txtProdKey = New System.Windows.Forms.TextBox
        Me.butRegister = New System.Windows.Forms.Button
        Me.lblActivate1 = New System.Windows.Forms.Label
        Me.lblActivate2 = New System.Windows.Forms.Label
        Me.butRegLater = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblThanks = New System.Windows.Forms.Label
        Me.butOK = New System.Windows.Forms.Button
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.Add(Me.mnuCalcs)
        Me.mnuMain.MenuItems.Add(Me.mnuSettings)
        '
        'mnuCalcs
        '
        Me.mnuCalcs.Enabled = False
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
        Me.mnuCalcs.MenuItems.Add(Me.mnuCalcs_Register)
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
        'mnuCalcs_MoonPhase
        '
        Me.mnuCalcs_MoonPhase.Text = "Moon Phase..."
        '
        'mnuCalcs_Beaufort
        '
        Me.mnuCalcs_Beaufort.Text = "Beaufort Scale..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "-"
        '
        'mnuCalcs_Register
        '
        Me.mnuCalcs_Register.Text = "Register..."
        '
        'mnuCalcs_About
        '
        Me.mnuCalcs_About.Text = "About..."
        '
        'mnuSettings
        '
        Me.mnuSettings.MenuItems.Add(Me.mnuSettings_Color)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuSettings_Color
        '
        Me.mnuSettings_Color.MenuItems.Add(Me.mnuSettings_Color_BW)
        Me.mnuSettings_Color.MenuItems.Add(Me.mnuSettings_Color_WB)
        Me.mnuSettings_Color.MenuItems.Add(Me.mnuSettings_Color_RB)
        Me.mnuSettings_Color.MenuItems.Add(Me.mnuSettings_Color_GB)
        Me.mnuSettings_Color.Text = "Colour"
        '
        'mnuSettings_Color_BW
        '
        Me.mnuSettings_Color_BW.Text = "Default"
        '
        'mnuSettings_Color_WB
        '
        Me.mnuSettings_Color_WB.Text = "White on Black"
        '
        'mnuSettings_Color_RB
        '
        Me.mnuSettings_Color_RB.Text = "Red on Black"
        '
        'mnuSettings_Color_GB
        '
        Me.mnuSettings_Color_GB.Text = "Green on Black"
        '
        'lblCopyright
        '
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCopyright.Location = New System.Drawing.Point(9, 222)
        Me.lblCopyright.Size = New System.Drawing.Size(222, 15)
        Me.lblCopyright.Text = "Copyright © 2004 Obvomex Inc."
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWebSite
        '
        Me.lblWebSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblWebSite.Location = New System.Drawing.Point(3, 252)
        Me.lblWebSite.Size = New System.Drawing.Size(234, 18)
        Me.lblWebSite.Text = "www.obvomex.example/NauticalCalculator"
        Me.lblWebSite.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAppTitle
        '
        Me.lblAppTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblAppTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblAppTitle.Size = New System.Drawing.Size(216, 26)
        Me.lblAppTitle.Text = "Nautical Calculator"
        Me.lblAppTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDisclaimer2
        '
        Me.lblDisclaimer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblDisclaimer2.Location = New System.Drawing.Point(12, 72)
        Me.lblDisclaimer2.Size = New System.Drawing.Size(216, 131)
        Me.lblDisclaimer2.Text = "Although every precaution has been taken to ensure correct results, Obvomex make" & _
            "s no claims as to its accuracy or suitability for navigational purposes. This dat" & _
            "a and the system in which it is being used do not replace the requirement to use " & _
            "normal and appropriate paper charts for safe navigation."
        '
        'lblDisclaimer1
        '
        Me.lblDisclaimer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblDisclaimer1.Location = New System.Drawing.Point(12, 48)
        Me.lblDisclaimer1.Size = New System.Drawing.Size(216, 18)
        Me.lblDisclaimer1.Text = "Disclaimer:"
        '
        'txtProdKey
        '
        Me.txtProdKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtProdKey.Location = New System.Drawing.Point(21, 159)
        Me.txtProdKey.MaxLength = 27
        Me.txtProdKey.Size = New System.Drawing.Size(198, 21)
        Me.txtProdKey.Text = ""
        Me.txtProdKey.Visible = False
        Me.txtProdKey.WordWrap = False
        '
        'butRegister
        '
        Me.butRegister.Enabled = False
        Me.butRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butRegister.Location = New System.Drawing.Point(134, 189)
        Me.butRegister.Size = New System.Drawing.Size(66, 24)
        Me.butRegister.Text = "Activate"
        Me.butRegister.Visible = False
        '
        'lblActivate1
        '
        Me.lblActivate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblActivate1.Location = New System.Drawing.Point(21, 141)
        Me.lblActivate1.Size = New System.Drawing.Size(198, 15)
        Me.lblActivate1.Text = "Enter your Product Key:"
        Me.lblActivate1.Visible = False
        '
        'lblActivate2
        '
        Me.lblActivate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblActivate2.Location = New System.Drawing.Point(8, 51)
        Me.lblActivate2.Size = New System.Drawing.Size(225, 84)
        Me.lblActivate2.Text = "If you purchased from a retailer, your Product Key is on the label attached to yo" & _
            "ur CD case. If the application was downloaded, return to that site to purchase t" & _
            "his product and get your Product Key."
        Me.lblActivate2.Visible = False
        '
        'butRegLater
        '
        Me.butRegLater.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butRegLater.Location = New System.Drawing.Point(41, 189)
        Me.butRegLater.Size = New System.Drawing.Size(66, 24)
        Me.butRegLater.Text = "Later"
        Me.butRegLater.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(9, 237)
        Me.Label1.Size = New System.Drawing.Size(222, 15)
        Me.Label1.Text = "All rights reserved."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblThanks
        '
        Me.lblThanks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblThanks.Location = New System.Drawing.Point(8, 63)
        Me.lblThanks.Size = New System.Drawing.Size(225, 84)
        Me.lblThanks.Text = "Thank you for purchasing Nautical Calculator. To receive full technical support, " & _
            "it is required that you register this copy. Please take a few moments and registe" & _
            "r at www.obvomex.example/RegisterProduct."
        Me.lblThanks.Visible = False
        '
        'butOK
        '
        Me.butOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.butOK.Location = New System.Drawing.Point(87, 177)
        Me.butOK.Size = New System.Drawing.Size(66, 24)
        Me.butOK.Text = "OK"
        Me.butOK.Visible = False
        '
        'frmMain
        '
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.lblThanks)
        Me.Controls.Add(Me.lblActivate2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butRegLater)
        Me.Controls.Add(Me.lblActivate1)
        Me.Controls.Add(Me.butRegister)
        Me.Controls.Add(Me.txtProdKey)
        Me.Controls.Add(Me.lblDisclaimer1)
        Me.Controls.Add(Me.lblAppTitle)
        Me.Controls.Add(Me.lblWebSite)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblDisclaimer2)
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False

    End Sub

End Class
