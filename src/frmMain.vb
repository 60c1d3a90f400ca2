' Runs the app's main window, which decides at load time between registered and trial mode and
' keeps the calculator menus, colour settings and help context for the session. Load reads a
' stored product key and colour index from the user registry, then uses Display to choose a
' disclaimer, registration or thank-you panel. Paint draws borders and a centred graphic from the
' current colour index and from m_bFormLoaded, which the first opening of the calculations menu
' sets. A key entered later is checked and stored under the same registry value that Load reads on
' the next start.
Option Compare Text

Imports Microsoft.WindowsCE.Forms
Imports System.Reflection

Partial Public Class frmMain

    ''' <summary>
    ''' Stays False until the calculations menu first pops up. Paint draws the centred graphic only
    ''' while it is True, and the register menu item clears it again.
    ''' </summary>
    Dim m_bFormLoaded As Boolean = False

    Public Shared Sub Main()
        Application.Run(New frmMain())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Display"

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iMaxID As Double = 0
        Dim bDisplayDisclaimer As Boolean = False

        Me.Text = g_cAPP_TITLE
        lblAppTitle.Text = g_cAPP_TITLE

        ' Opened read-only. When the key is absent, the code counts a first trial run, and both
        ' the colour index and the stored product key stay at their defaults.
        Dim rkMyReg As OpenNETCF.Win32.RegistryKey = OpenNETCF.Win32.Registry.CurrentUser.OpenSubKey("Software\Obvomex\NautCalc", False)
        If Not IsNothing(rkMyReg) Then
            Dim strPRK As String = rkMyReg.GetValue("PRK", "")
            Dim iColourIndex As Integer

            If strPRK <> "" Then
                'Registered version... check key
                Dim objPKCheck As New clsPKCheck
                ' CheckProductKey returns True for a valid key; butRegister_Click uses the same test.
                If objPKCheck.CheckProductKey(strPRK, 1378) Then 'ID = 1378
                    'registered version
                    g_bAppRegistered = True
                    mnuCalcs.MenuItems.Remove(mnuCalcs_Register)
                Else
                    'invalid key, try trial version
                    iMaxID = GetID()
                    bDisplayDisclaimer = True
                End If
                objPKCheck = Nothing
            Else
                'trial version, still counting
                iMaxID = GetID()
                bDisplayDisclaimer = True
            End If

            ' The default is passed as a string and the result is implicitly converted to Integer.
            ' An index outside the default-to-green/black range is ignored and leaves the global
            ' selection unchanged.
            iColourIndex = rkMyReg.GetValue(g_cREG_COLOURS, g_iCOLOUR_DEFAULT.ToString)
            If (iColourIndex >= g_iCOLOUR_DEFAULT) And (iColourIndex <= g_iCOLOUR_GREENBLACK) Then
                g_iColourSelectionIndex = iColourIndex
            End If
            rkMyReg.Close()
        Else
            'trial version, starting
            iMaxID = GetID()
            bDisplayDisclaimer = True
        End If

        'Set Colours
        SetColours(Me)
        ' Uses the colour index as a position in the colour submenu, so the submenu items must
        ' follow the order of the colour constants.
        mnuSettings_Color.MenuItems(g_iColourSelectionIndex).Checked = True

        'If app is a trial version, do trial processing to check time
        If bDisplayDisclaimer Then
            ' When GetID gives 0, the start is placed seven days back. Today's count is then 7 and
            ' no days remain, so the expired branch is taken.
            If iMaxID = 0 Then
                iMaxID = CalcJD(Now.Date) - 7
            End If
            Dim iCurrentID As Long = CalcJD(Now.Date) - iMaxID
            ' A negative count means the stored start lies after today. The start is reset through
            ' SetID for today, and the count becomes 0, which gives the full seven days.
            If iCurrentID < 0 Then
                'report time change, start time over
                iMaxID = SetID(Now.Date)
                iCurrentID = 0
            End If
            Dim iDaysRemain As Long = 7 - iCurrentID
            ' With days left, Yes opens the registration panel that can still be skipped, and No
            ' shows the disclaimer. When none are left, the registration panel is shown without
            ' its register-later button.
            If iDaysRemain > 0 Then
                If MessageBox.Show("You have " & iDaysRemain.ToString & " days remaining during your trial period. Do you want to register now?", "Nautical Calculator", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    Display(DisplayMode.RegisterSkip)
                Else
                    Display(DisplayMode.Disclaimer)
                End If
            Else
                MessageBox.Show("Thank you for trying Nautical Calculator. Your trial period has now expired. We hope that you've found it useful and invite you to purchase your own copy.", "Nautical Calculator", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Display(DisplayMode.RegisterNoSkip)
            End If
        Else
            Display(DisplayMode.Disclaimer)
        End If

        HelpEx.Run(Me)

    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so returning from another form puts the main help topic back.
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_MAIN)
    End Sub

    ''' <summary>
    ''' Changes only the controls listed under each case, so the result depends on which panel was
    ''' shown before. The Image case hides just the disclaimer labels, and Thanks leaves the
    ''' disclaimer labels as they were.
    ''' </summary>
    Private Sub Display(ByVal iShowThis As DisplayMode)

        Select Case iShowThis
            Case DisplayMode.Disclaimer
                'Show Disclaimer
                lblDisclaimer1.Visible = True
                lblDisclaimer2.Visible = True
                lblActivate1.Visible = False
                lblActivate2.Visible = False
                txtProdKey.Visible = False
                butRegister.Visible = False
                butRegLater.Visible = False
                lblThanks.Visible = False
                butOK.Visible = False
                mnuCalcs.Enabled = True

            Case DisplayMode.Image
                'Show Splash Image
                lblDisclaimer1.Visible = False
                lblDisclaimer2.Visible = False

            Case DisplayMode.RegisterSkip, DisplayMode.RegisterNoSkip
                'Show Registration
                lblDisclaimer1.Visible = False
                lblDisclaimer2.Visible = False
                lblActivate1.Visible = True
                lblActivate2.Visible = True
                txtProdKey.Visible = True
                butRegister.Visible = True
                ' The register-later button exists only in the skippable mode, so an expired trial
                ' cannot dismiss the registration panel.
                butRegLater.Visible = IIf(iShowThis = DisplayMode.RegisterSkip, True, False)
            Case DisplayMode.Thanks
                lblActivate1.Visible = False
                lblActivate2.Visible = False
                txtProdKey.Visible = False
                butRegister.Visible = False
                butRegLater.Visible = False
                lblThanks.Visible = True
                butOK.Visible = True
        End Select

        ' Paint draws the borders around the disclaimer and key box only while those controls are
        ' visible, so a repaint is needed after their visibility changes.
        Me.Invalidate()

    End Sub

    Private Enum DisplayMode
        RegisterSkip = 1
        RegisterNoSkip = 2
        Disclaimer = 3
        Image = 4
        Thanks = 5
    End Enum

#End Region

#Region "Computations Menu"

    Private Sub mnuCalcs_TimeConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_TimeConv.Click
        GoToForm(g_iFUNC_TIME_CONV)
    End Sub

#End Region

    Private Sub mnuCalcs_DistConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistConv.Click
        GoToForm(g_iFUNC_DIST_CONV)
    End Sub

    Private Sub mnuCalcs_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_About.Click
        GoToForm(g_iFORM_ABOUT)
    End Sub

    Private Sub mnuCalcs_TwoCoords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_TwoCoords.Click
        GoToForm(g_iFUNC_TWO_COORD)
    End Sub

    Private Sub mnuCalcs_SetDrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_SetDrift.Click
        GoToForm(g_iFUNC_SET_DRIFT)
    End Sub

    Private Sub mnuCalcs_CrsToSteer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_CrsToSteer.Click
        GoToForm(g_iFUNC_CRS_TO_STEER)
    End Sub

    Private Sub mnuCalcs_CoordBrgDst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_CoordBrgDst.Click
        GoToForm(g_iFUNC_COORD_BRG_DIST)
    End Sub

    Private Sub mnuCalcs_DistHoriz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistHoriz.Click
        GoToForm(g_iFUNC_DIST_HORIZ)
    End Sub

    Private Sub mnuCalcs_DistSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_DistSpeed.Click
        GoToForm(g_iFUNC_DIST_SPEED)
    End Sub

    Private Sub mnuCalcs_EstTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_EstTime.Click
        GoToForm(g_iFUNC_ETE_ETA)
    End Sub

    Private Sub mnuCalcs_LatLonConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_LatLonConv.Click
        GoToForm(g_iFUNC_LATLON_CONV)
    End Sub

    Private Sub mnuCalcs_Timer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_Timer.Click
        GoToForm(g_iFUNC_TIMER)
    End Sub

    Private Sub mnuCalcs_RiseSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_RiseSet.Click
        GoToForm(g_iFUNC_RISESET)
    End Sub

    Private Sub mnuCalcs_MoonPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_MoonPhase.Click
        GoToForm(g_iFUNC_MOONPHASE)
    End Sub

    Private Sub mnuCalcs_Beaufort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_Beaufort.Click
        GoToForm(g_iFUNC_BEAUFORT)
    End Sub

    Private Sub mnuSettings_Color_BW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings_Color_BW.Click
        DoColourMenu(g_iCOLOUR_DEFAULT)
    End Sub

    Private Sub mnuSettings_Color_WB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings_Color_WB.Click
        DoColourMenu(g_iCOLOUR_WHITEBLACK)
    End Sub

    Private Sub mnuSettings_Color_RB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings_Color_RB.Click
        DoColourMenu(g_iCOLOUR_REDBLACK)
    End Sub

    Private Sub mnuSettings_Color_GB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings_Color_GB.Click
        DoColourMenu(g_iCOLOUR_GREENBLACK)
    End Sub

    Private Sub DoColourMenu(ByVal iColourIndex As Integer)

        ' Clears the old check mark before the index is overwritten, since the submenu position
        ' again stands for the colour index.
        mnuSettings_Color.MenuItems(g_iColourSelectionIndex).Checked = False
        mnuSettings_Color.MenuItems(iColourIndex).Checked = True
        g_iColourSelectionIndex = iColourIndex

        ' Saves the choice as a string, which Load converts back to an integer on the next start.
        Dim rkMyReg As OpenNETCF.Win32.RegistryKey = OpenNETCF.Win32.Registry.CurrentUser.OpenSubKey(g_cREGKEY, True)
        rkMyReg.SetValue(g_cREG_COLOURS, g_iColourSelectionIndex.ToString)
        rkMyReg.Close()

        'Need to redraw screen to show button colors
        SetColours(Me)
        Me.Invalidate()

    End Sub

    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' The pen takes the current button colour, so borders follow the colour scheme and change
        ' once SetColours has run and the form is invalidated.
        Dim clrPen As New Pen(g_clrColourButton)
        e.Graphics.DrawRectangle(clrPen, lblAppTitle.Left - 6, lblAppTitle.Top - 1, lblAppTitle.Width + 12, lblAppTitle.Height + 1)
        If m_bFormLoaded Then
            ' Picks graphic 1 for the default scheme and graphic 2 for any other. The resource
            ' name is built from the application name plus this suffix.
            Dim strImageName As String = ".AnchorGraphic" & IIf(g_iColourSelectionIndex = g_iCOLOUR_DEFAULT, "1", "2") & ".gif"
            Dim stmImage As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(g_cApp_Name & strImageName)
            Dim myImage As New Bitmap(stmImage)

            Dim ImageAttr As New Imaging.ImageAttributes
            ' Makes white pixels transparent so the graphic blends into the form background.
            ImageAttr.SetColorKey(Color.White, Color.White)

            Dim iYTop As Integer = lblAppTitle.Top + lblAppTitle.Height
            Dim iYGap As Integer = lblCopyright.Top - iYTop
            Dim r As New System.Drawing.Rectangle((Me.Width - myImage.Width) / 2, iYTop + (iYGap - myImage.Height) / 2, myImage.Width, myImage.Height)
            e.Graphics.DrawImage(myImage, r, 0, 0, myImage.Width, myImage.Height, GraphicsUnit.Pixel, ImageAttr)
            ImageAttr.Dispose()
            myImage.Dispose()
            stmImage.Dispose()
        End If
        With lblDisclaimer2
            If .Visible Then
                e.Graphics.DrawRectangle(clrPen, .Left - 6, .Top - 6, .Width + 12, .Height + 12)
            End If
        End With
        ' Draws the key box border only for schemes other than the default.
        If g_iColourSelectionIndex <> g_iCOLOUR_DEFAULT Then
            With txtProdKey
                If .Visible Then
                    e.Graphics.DrawRectangle(clrPen, .Left - 1, .Top - 1, .Width + 1, .Height + 1)
                End If
            End With
        End If
        clrPen.Dispose()
    End Sub

    ''' <summary>
    ''' On the first opening of the menu, the disclaimer is hidden so the graphic can take its
    ''' place, and Paint starts drawing it.
    ''' </summary>
    Private Sub mnuCalcs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCalcs.Popup
        If Not m_bFormLoaded Then
            Display(DisplayMode.Image)
            m_bFormLoaded = True
        End If
    End Sub

    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        HelpEx.Exit()
    End Sub

    Private Sub txtProdKey_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdKey.GotFocus
        ' Shows the on-screen keyboard input panel only while the key box has focus.
        inpSIP.Enabled = True
    End Sub

    Private Sub txtProdKey_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdKey.LostFocus
        inpSIP.Enabled = False
    End Sub

    Private Sub txtProdKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdKey.TextChanged
        ' Ignores dashes and spaces when counting. A key typed as six dash-separated groups of
        ' four characters is 29 characters long but counts as 24, which enables Register.
        Dim strKey As String = txtProdKey.Text.Replace("-", "")
        strKey = strKey.Replace(" ", "")
        butRegister.Enabled = IIf(strKey.Length = 24, True, False)
    End Sub

    Private Sub butRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRegister.Click
        ' Only surrounding whitespace is trimmed, so the key is checked and stored with its
        ' dashes. Load later checks this stored text in the same way.
        Dim strPK As String = txtProdKey.Text.Trim

        Dim objPKCheck As New clsPKCheck
        If objPKCheck.CheckProductKey(strPK, 1378) Then 'ID = 1378
            Dim rkMyReg As OpenNETCF.Win32.RegistryKey = OpenNETCF.Win32.Registry.CurrentUser.OpenSubKey("Software\Obvomex\NautCalc", True)
            ' Opened writable to store the accepted key. On the next start Load finds it, checks
            ' it again and skips the trial count.
            rkMyReg.SetValue("PRK", strPK)
            rkMyReg.Close()
            Display(DisplayMode.Thanks)
            ' Once registered, the register menu item is removed here, just as Load removes it for
            ' a valid stored key.
            mnuCalcs.MenuItems.Remove(mnuCalcs_Register)
        Else
            MessageBox.Show("Registration Key is invalid.", "Nautical Calculator", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
        objPKCheck = Nothing
    End Sub

    Private Sub butRegLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRegLater.Click
        Display(DisplayMode.Disclaimer)
    End Sub

    Private Sub mnuCalcs_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcs_Register.Click
        ' Stops Paint from drawing the graphic while the registration panel is shown. The next
        ' opening of the calculations menu turns it back on and hides the disclaimer labels.
        m_bFormLoaded = False
        Display(DisplayMode.RegisterSkip)
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Display(DisplayMode.Disclaimer)
    End Sub
End Class
