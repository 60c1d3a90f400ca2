''' <summary>
''' Starts the program fresh with NewUser and Start and checks the trial and registration prompts,
''' the colour schemes and the home menu. Start fills prompts with the start-up messages and takes
''' the answer to give them. The trial file and the registry values stay in place between two Start
''' calls in one test, which is how the tests check what carries over to the next start.
''' </summary>
<Collection("ui")>
Public Class MainTests

  <Fact>
  Public Sub NewUserIsOfferedTheTrialThenSeesTheDisclaimer()
    NewUser()
    Dim prompts As List(Of String) = Nothing
    Dim frm As frmMain = Start(prompts, DialogResult.No)
    Try
      Assert.Equal(1, prompts.Count)
      ' A new user is offered the full 7-day trial.
      Assert.StartsWith("You have 7 days remaining", prompts(0))
      Run(Sub()
            Assert.True(frm.lblDisclaimer2.Visible)
            Assert.True(frm.mnuCalcs.Enabled)
            ' The first start writes the trial file that later starts count the days from.
            Assert.True(IO.File.Exists(TrialFile))
          End Sub)
    Finally
      Close(frm)
    End Try
  End Sub

  <Fact>
  Public Sub ChosenColourSchemeColoursTheScreenAndIsKeptForTheNextStart()
    NewUser()
    Dim prompts As List(Of String) = Nothing
    Dim frm As frmMain = Start(prompts)
    Run(Sub()
          frm.mnuSettings_Color_RB.PerformClick()
          Assert.Equal(Color.Black, frm.BackColor)
          Assert.Equal(Color.Red, frm.lblAppTitle.ForeColor)
          Assert.True(frm.mnuSettings_Color_RB.Checked)
          Assert.False(frm.mnuSettings_Color_BW.Checked)
          Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Obvomex\NautCalc")
          ' The RB scheme is stored as the string "2" under Colours.
          Assert.Equal("2", key.GetValue("Colours"))
          key.Close()
        End Sub)
    Close(frm)

    ' Resetting the global to the default means the second Start can only show RB if it reads the
    ' scheme back from the registry.
    g_iColourSelectionIndex = g_iCOLOUR_DEFAULT
    frm = Start(prompts)
    Try
      Run(Sub()
            Assert.True(frm.mnuSettings_Color_RB.Checked)
            Assert.Equal(Color.Black, frm.BackColor)
            ' BW goes back so later tests start in the default scheme.
            frm.mnuSettings_Color_BW.PerformClick()
          End Sub)
    Finally
      Close(frm)
    End Try
  End Sub

  <Fact>
  Public Sub EveryComputationsItemOpensItsScreenAndHomeHidesIt()
    NewUser()
    Dim prompts As List(Of String) = Nothing
    Dim frm As frmMain = Start(prompts)
    Try
      For Each cItem As String In {"Distance and Speed...", "ETE and ETA...", "Brg/Dist between 2 Coords...",
                                   "Lat/Lon from Coord/Brg/Dist...", "Set and Drift...", "Course to Steer...",
                                   "Distance to Horizon/Feature...", "Lat/Lon Conversion...",
                                   "Distance Units Conversion...", "Time Calcs and Conversion...", "Chronometer...",
                                   "Sun/Moon Rise/Set...", "Moon Phase...", "Beaufort Scale...", "About..."}
        Dim screen As Form = Nothing
        ' Opening a screen from the computations menu must raise no message box.
        Dim shown As List(Of String) = Answering(Sub() CalcItem(frm, cItem).PerformClick(), DialogResult.OK)
        Assert.Empty(shown)
        screen = Program.Shown()
        Assert.NotNull(screen)
        ' A screen without a menu has no Home item and is closed directly. Any other screen must
        ' be hidden by Home, not closed.
        If screen.Menu Is Nothing Then
          Run(Sub() screen.Close())
        Else
          Run(Sub() CalcItem(screen, "Home...").PerformClick())
          Assert.False(screen.Visible, cItem)
        End If
      Next
    Finally
      Close(frm)
    End Try
  End Sub
  <Fact>
  Public Sub MadeUpProductKeyIsRefusedAndTheTrialGoesOn()
    NewUser()
    Dim prompts As List(Of String) = Nothing
    Dim frm As frmMain = Start(prompts, DialogResult.Yes)
    Try
      Run(Sub()
            Assert.True(frm.txtProdKey.Visible)
            ' With 23 characters Register stays disabled, and the 24th character enables it.
            frm.txtProdKey.Text = "ABCDEFGHJKLMNPQRSTUVWXY"
            Assert.False(frm.butRegister.Enabled)
            frm.txtProdKey.Text = "ABCDEFGHJKLMNPQRSTUVWXYZ"
            Assert.True(frm.butRegister.Enabled)
          End Sub)
      Dim shown As List(Of String) = Answering(Sub() frm.butRegister.PerformClick(), DialogResult.OK)
      Assert.Equal({"Registration Key is invalid."}, shown)
      Run(Sub()
            Assert.False(frm.lblThanks.Visible)
            Assert.Contains(frm.mnuCalcs_Register, frm.mnuCalcs.MenuItems.Cast(Of MenuItem))
            Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Obvomex\NautCalc", True)
            ' A refused key is not written under PRK.
            Assert.Null(key.GetValue("PRK"))
            ' A made-up key is written straight into the registry, so the next start has to check
            ' it rather than trust it.
            key.SetValue("PRK", "ABCDEF-GHJKLM-NPQRST-UVWXYZ")
            key.Close()
          End Sub)
    Finally
      Close(frm)
    End Try

    ' A made-up key stored under PRK does not skip the trial at the next start.
    frm = Start(prompts)
    Try
      Assert.Equal(1, prompts.Count)
      Assert.StartsWith("You have 7 days remaining", prompts(0))
      Run(Sub()
            Assert.Contains(frm.mnuCalcs_Register, frm.mnuCalcs.MenuItems.Cast(Of MenuItem))
            Assert.False(g_bAppRegistered)
          End Sub)
    Finally
      Close(frm)
    End Try
  End Sub

  <Fact>
  Public Sub ExpiredTrialSaysSoAndLeavesComputationsDisabled()
    NewUser()
    ' The trial file holds the start as a Julian Day in text. Ten days back is past the 7-day
    ' trial.
    IO.File.WriteAllText(TrialFile, CStr(CalcJD(Today) - 10))
    Dim prompts As List(Of String) = Nothing
    Dim frm As frmMain = Start(prompts, DialogResult.OK)
    Try
      Assert.Equal(1, prompts.Count)
      Assert.Contains("trial period has now expired", prompts(0))
      Run(Sub()
            Assert.False(frm.mnuCalcs.Enabled)
            Assert.True(frm.txtProdKey.Visible)
            ' Once the trial has expired there is no "later" choice, only the key entry.
            Assert.False(frm.butRegLater.Visible)
          End Sub)
    Finally
      Close(frm)
      ' The back-dated trial file is removed.
      IO.File.Delete(TrialFile)
    End Try
  End Sub
End Class

<Collection("ui")>
Public Class ScreenSwitchTests

  <Fact>
  Public Sub ChoosingAnOpenScreenAgainBringsItToTheFront()
    Dim frmHome As frmMain = Nothing
    Dim frmSetDrift As Form = OpenScreen("Set and Drift...", frmHome)
    Try
      Dim frmTwoCoord As Form = Nothing
      Run(Sub()
            ' A second screen is opened from the first screen's own menu.
            CalcItem(frmSetDrift, "Brg/Dist between 2 Coords...").PerformClick()
            frmTwoCoord = Application.OpenForms.OfType(Of frmTwoCoord).Single()
          End Sub)
      Assert.Same(frmTwoCoord, ActiveAfterWait(frmTwoCoord))
      Run(Sub() CalcItem(frmTwoCoord, "Set and Drift...").PerformClick())
      ' Choosing Set and Drift again brings back the same form instance instead of opening a new
      ' one.
      Assert.Same(frmSetDrift, ActiveAfterWait(frmSetDrift))
    Finally
      Close(frmHome)
    End Try
  End Sub
End Class
