' Holds the calculator's shared constants and colour palettes, plus helpers for switching screens,
' the Edit menu, checking and computing coordinates, and recording the install date. GoToForm
' creates each function form once, caches it in a field and reuses it afterwards. SetEditMenus
' records the focused control and enables Edit items, and DoEditMenus then acts on that control
' through a private text clipboard, so SetEditMenus must run first. SetColours copies the selected
' palette into the public colour fields before painting a form. GetID reads the install file, or
' creates it through SetID, which uses CalcJD. Option Compare Text makes every string comparison
' here case-insensitive, so "s", "w", "lat" and "deg" match too.
Option Compare Text
Imports System.IO

Module modCommon
  Public Const g_cAPP_TITLE As String = "Nautical Calculator"
  Public Const g_iProductCode As Integer = 1378

  Public Const g_iTrialDays As Integer = 7

  ''' <summary>
  ''' Path of the help page on the device, followed by the anchors of its sections.
  ''' </summary>
  Public Const g_cHELP_FNAME As String = "\Windows\NautCalcPPCHelp.htm"
  Public Const g_cHELP_MAIN As String = "#Main_Contents"
  Public Const g_cHELP_TIMECALC As String = "#TimeConversions"
  Public Const g_cHELP_UNITCONV As String = "#DistanceConversion"
  Public Const g_cHELP_BRGDST2COORD As String = "#BearingDistanceBetweenTwoCoordinates"
  Public Const g_cHELP_SETDRIFT As String = "#SetAndDrift"
  Public Const g_cHELP_CRSTOSTEER As String = "#CourseToSteer"
  Public Const g_cHELP_LATLONFROMCOORD As String = "#LatLonFromCoordBearingDistance"
  Public Const g_cHELP_DISTHORIZ As String = "#DistanceToHorizonFeature"
  Public Const g_cHELP_DISTSPEED As String = "#DistanceAndSpeed"
  Public Const g_cHELP_ETEETA As String = "#ETEETA"
  Public Const g_cHELP_LATLONCONV As String = "#LatLonConversion"
  Public Const g_cHELP_TIMER As String = "#Chronometer"
  Public Const g_cHELP_RISESET As String = "#SunMoonRiseSet"
  Public Const g_cHELP_MOONPHASE As String = "#MoonPhase"
  Public Const g_cHELP_BEAUFORT As String = "#BeaufortScale"

  ''' <summary>
  ''' Colour scheme indices tested by SetColours; g_iCOLOUR_NONE matches no scheme there, so the
  ''' current colours are kept.
  ''' </summary>
  Public Const g_iCOLOUR_NONE As Integer = -1
  Public Const g_iCOLOUR_DEFAULT As Integer = 0
  Public Const g_iCOLOUR_WHITEBLACK As Integer = 1
  Public Const g_iCOLOUR_REDBLACK As Integer = 2
  Public Const g_iCOLOUR_GREENBLACK As Integer = 3
  ''' <summary>
  ''' Each scheme has a background, a foreground and a button colour; SetColours copies one set into
  ''' the public g_clrColour fields.
  ''' </summary>
  Private m_clrDEFAULT_BACKCOLOUR As Color = Color.FromArgb(228, 238, 255)
  Private m_clrDEFAULT_FORECOLOUR As Color = Color.Black
  Private m_clrDEFAULT_BUTTON As Color = System.Drawing.SystemColors.Control

  Private m_clrWHITEBLACK_BACKCOLOUR As Color = Color.Black
  Private m_clrWHITEBLACK_FORECOLOUR As Color = Color.White
  Private m_clrWHITEBLACK_BUTTON As Color = Color.FromArgb(96, 96, 96)

  Private m_clrREDBLACK_BACKCOLOUR As Color = Color.Black
  Private m_clrREDBLACK_FORECOLOUR As Color = Color.Red
  Private m_clrREDBLACK_BUTTON As Color = Color.FromArgb(96, 0, 0)

  Private m_clrGREENBLACK_BACKCOLOUR As Color = Color.Black
  Private m_clrGREENBLACK_FORECOLOUR As Color = Color.Green
  Private m_clrGREENBLACK_BUTTON As Color = Color.FromArgb(0, 64, 0)

  ''' <summary>
  ''' Current palette; these fields only hold meaningful values after SetColours has run.
  ''' </summary>
  Public g_clrColourBackGround As Color
  Public g_clrColourForeGround As Color
  Public g_clrColourButton As Color
  Public g_iColourSelectionIndex As Integer = g_iCOLOUR_DEFAULT
  ''' <summary>
  ''' Key under the current user; GetID creates it if it is missing.
  ''' </summary>
  Public Const g_cREGKEY As String = "Software\Obvomex\NautCalc"
  Public Const g_cREG_COLOURS As String = "Colours"
  Public Const g_cREG_INSTALLDATE As String = "ID"
  Public Const g_cREG_PRK As String = "PRK"
  Public Const g_cREG_LAT As String = "Lat"
  Public Const g_cREG_LON As String = "Lon"
  Public Const g_cREG_GMT As String = "GMT"
  Public Const g_cREG_DST As String = "DST"
  Public Const g_cREG_TZ As String = "TimeZone"

  ''' <summary>
  ''' Distance in nautical miles is this radius times the central angle in radians; 1° of longitude
  ''' on the equator gives 3437.7467707852825 × 0.0174533 ≈ 60.0 nm.
  ''' </summary>
  Public Const g_dEARTH_RADIUS_NM As Double = 3437.7467707852825
  Public Const g_dDEGREES_TO_RADIANS_FACTOR As Double = 0.017453292519943295
  ''' <summary>
  ''' Each factor gives that unit per meter, since the meters factor is 1; for example 1000 m ×
  ''' g_dFACTOR_FEET ≈ 3280.84 ft and 1000 m × g_dFACTOR_NM ≈ 0.54 nm.
  ''' </summary>
  Public Const g_dFACTOR_NM As Double = 0.000539665407447383
  Public Const g_dFACTOR_SM As Double = 0.000621504039776259
  Public Const g_dFACTOR_METERS As Double = 1
  Public Const g_dFACTOR_YARDS As Double = 1.09361329833771
  Public Const g_dFACTOR_FEET As Double = 3.28083989501312
  Public Const g_dFACTOR_FATHOMS As Double = 0.546805453181423
  Public Const g_dFACTOR_LEAGUES As Double = 0.00018

  ''' <summary>
  ''' These also index the Edit menu's sub-items, so that menu must list Cut, Copy, Paste and Clear
  ''' in this order.
  ''' </summary>
  Public Const g_iEDIT_CUT As Integer = 0
  Public Const g_iEDIT_COPY As Integer = 1
  Public Const g_iEDIT_PASTE As Integer = 2
  Public Const g_iEDIT_CLEAR As Integer = 3
  ''' <summary>
  ''' Private text clipboard shared by every form, and the control that DoEditMenus acts on as set
  ''' by SetEditMenus.
  ''' </summary>
  Private m_cTextClipboard As String = ""
  Private m_ctlCurrent As Control

  ''' <summary>
  ''' Screen identifiers for GoToForm; g_iFORM_NONE makes it do nothing.
  ''' </summary>
  Public Const g_iFORM_NONE As Integer = -1
  Public Const g_iFUNC_TIME_CONV As Integer = 0
  Public Const g_iFUNC_DIST_CONV As Integer = 1
  Public Const g_iFUNC_TWO_COORD As Integer = 2
  Public Const g_iFUNC_SET_DRIFT As Integer = 3
  Public Const g_iFUNC_CRS_TO_STEER As Integer = 4
  Public Const g_iFUNC_COORD_BRG_DIST As Integer = 5
  Public Const g_iFUNC_DIST_HORIZ As Integer = 6
  Public Const g_iFUNC_DIST_SPEED As Integer = 7
  Public Const g_iFUNC_ETE_ETA As Integer = 8
  Public Const g_iFUNC_LATLON_CONV As Integer = 9
  Public Const g_iFUNC_TIMER As Integer = 10
  Public Const g_iFUNC_RISESET As Integer = 11
  Public Const g_iFUNC_MOONPHASE As Integer = 12
  Public Const g_iFUNC_BEAUFORT As Integer = 13
  Public Const g_iFORM_ABOUT As Integer = 14
  Public Const g_iFORM_MAIN As Integer = 15

  Public g_bModalDialog As Boolean = False
  ''' <summary>
  ''' Simple name of the running assembly.
  ''' </summary>
  Public g_cApp_Name As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
  Public g_bAppRegistered As Boolean = False
  Public g_bScreenChanging As Boolean = False
  ''' <summary>
  ''' Cached form instances, created on first request by GoToForm and kept afterwards, so a form
  ''' keeps its state while hidden.
  ''' </summary>
  Private m_frmTimeConversion As Form
  Private m_frmUnitConversion As Form
  Private m_frmTwoCoord As Form
  Private m_frmSetDrift As Form
  Private m_frmCrsToSteer As Form
  Private m_frmCoordBrgDist As Form
  Private m_frmDistHoriz As Form
  Private m_frmDistSpeed As Form
  Private m_frmETEETA As Form
  Private m_frmLatLonConv As Form
  Private m_frmTimer As Form
  Private m_frmRiseSet As Form
  Private m_frmMoonPhase As Form
  Public g_frmBeaufort As Form
  Public g_frmAbout As Form

  ''' <summary>
  ''' Values handed between forms; a default structure has bValid False until something fills it.
  ''' </summary>
  Public g_coordClipboard As modCommon.Coordinate

  Public g_timeElapsed As modCommon.ElapsedTime
  Public g_setdriftClipboard As modCommon.SetDrift
  ''' <summary>
  ''' Latitude and longitude kept as text, whole and split into degrees and minutes.
  ''' </summary>
  Public Structure Coordinate
    Dim cLat As String
    Dim cLatDeg As String
    Dim cLatMin As String
    Dim cLon As String
    Dim cLonDeg As String
    Dim cLonMin As String
    Dim bValid As Boolean
  End Structure

  Public Structure ElapsedTime
    Dim lDays As Long
    Dim lHours As Long
    Dim lMinutes As Long
    Dim bValid As Boolean
  End Structure

  Public Structure SetDrift
    Dim dSet As Double
    Dim dDrift As Double
    Dim bValid As Boolean
  End Structure

  ''' <summary>
  ''' Shows the requested screen, creating its form on first use. WaitCursor and g_bScreenChanging =
  ''' True are set only while the switch runs. A value matching no case changes only the cursor and
  ''' the flag.
  ''' </summary>
  Public Sub GoToForm(ByVal iNewForm As Integer)
    If iNewForm <> g_iFORM_NONE Then
      Cursor.Current = Cursors.WaitCursor
      g_bScreenChanging = True

      Select Case iNewForm
        'Available main screen appointments:
        Case g_iFUNC_SET_DRIFT
          If IsNothing(m_frmSetDrift) Then
            m_frmSetDrift = New frmSetDrift
          End If
          m_frmSetDrift.Show()
          m_frmSetDrift.Activate()
        Case g_iFUNC_CRS_TO_STEER
          If IsNothing(m_frmCrsToSteer) Then
            m_frmCrsToSteer = New frmCrsToSteer
          End If
          m_frmCrsToSteer.Show()
          m_frmCrsToSteer.Activate()
        Case g_iFUNC_TIME_CONV
          If IsNothing(m_frmTimeConversion) Then
            m_frmTimeConversion = New frmTimeConversion
          End If
          m_frmTimeConversion.Show()
          m_frmTimeConversion.Activate()
        Case g_iFUNC_DIST_CONV
          If IsNothing(m_frmUnitConversion) Then
            m_frmUnitConversion = New frmUnitConversion
          End If
          m_frmUnitConversion.Show()
          m_frmUnitConversion.Activate()
        Case g_iFUNC_TWO_COORD
          If IsNothing(m_frmTwoCoord) Then
            m_frmTwoCoord = New frmTwoCoord
          End If
          m_frmTwoCoord.Show()
          m_frmTwoCoord.Activate()
        Case g_iFUNC_COORD_BRG_DIST
          If IsNothing(m_frmCoordBrgDist) Then
            m_frmCoordBrgDist = New frmCoordBrgDist
          End If
          m_frmCoordBrgDist.Show()
          m_frmCoordBrgDist.Activate()
        Case g_iFUNC_DIST_HORIZ
          If IsNothing(m_frmDistHoriz) Then
            m_frmDistHoriz = New frmDistHoriz
          End If
          m_frmDistHoriz.Show()
          m_frmDistHoriz.Activate()
        Case g_iFUNC_DIST_SPEED
          If IsNothing(m_frmDistSpeed) Then
            m_frmDistSpeed = New frmDistSpeed
          End If
          m_frmDistSpeed.Show()
          m_frmDistSpeed.Activate()
        Case g_iFUNC_ETE_ETA
          If IsNothing(m_frmETEETA) Then
            m_frmETEETA = New frmETEETA
          End If
          m_frmETEETA.Show()
          m_frmETEETA.Activate()
        Case g_iFUNC_LATLON_CONV
          If IsNothing(m_frmLatLonConv) Then
            m_frmLatLonConv = New frmLatLonConv
          End If
          m_frmLatLonConv.Show()
          m_frmLatLonConv.Activate()
        Case g_iFUNC_TIMER
          If IsNothing(m_frmTimer) Then
            m_frmTimer = New frmTimer
          End If
          m_frmTimer.Show()
          m_frmTimer.Activate()
        Case g_iFUNC_RISESET
          If IsNothing(m_frmRiseSet) Then
            m_frmRiseSet = New frmRiseSet
          End If
          m_frmRiseSet.Show()
          m_frmRiseSet.Activate()
        Case g_iFUNC_MOONPHASE
          If IsNothing(m_frmMoonPhase) Then
            m_frmMoonPhase = New frmMoonPhase
          End If
          m_frmMoonPhase.Show()
          m_frmMoonPhase.Activate()
        ' Beaufort and About are shown but not activated, unlike the other function forms.
        Case g_iFUNC_BEAUFORT
          If IsNothing(g_frmBeaufort) Then
            g_frmBeaufort = New frmBeaufort
          End If
          g_frmBeaufort.Show()
        Case g_iFORM_ABOUT
          If IsNothing(g_frmAbout) Then
            g_frmAbout = New frmAbout
          End If
          g_frmAbout.Show()
        ' Returning to the main screen hides all 13 function forms that exist; Beaufort and About
        ' stay as they are, and no form is shown here.
        Case g_iFORM_MAIN
          If Not IsNothing(m_frmSetDrift) Then
            m_frmSetDrift.Visible = False
          End If
          If Not IsNothing(m_frmCrsToSteer) Then
            m_frmCrsToSteer.Visible = False
          End If
          If Not IsNothing(m_frmTimeConversion) Then
            m_frmTimeConversion.Visible = False
          End If
          If Not IsNothing(m_frmUnitConversion) Then
            m_frmUnitConversion.Visible = False
          End If
          If Not IsNothing(m_frmTwoCoord) Then
            m_frmTwoCoord.Visible = False
          End If
          If Not IsNothing(m_frmCoordBrgDist) Then
            m_frmCoordBrgDist.Visible = False
          End If
          If Not IsNothing(m_frmDistHoriz) Then
            m_frmDistHoriz.Visible = False
          End If
          If Not IsNothing(m_frmDistSpeed) Then
            m_frmDistSpeed.Visible = False
          End If
          If Not IsNothing(m_frmETEETA) Then
            m_frmETEETA.Visible = False
          End If
          If Not IsNothing(m_frmLatLonConv) Then
            m_frmLatLonConv.Visible = False
          End If
          If Not IsNothing(m_frmTimer) Then
            m_frmTimer.Visible = False
          End If
          If Not IsNothing(m_frmRiseSet) Then
            m_frmRiseSet.Visible = False
          End If
          If Not IsNothing(m_frmMoonPhase) Then
            m_frmMoonPhase.Visible = False
          End If

      End Select

      g_bScreenChanging = False
      Cursor.Current = Cursors.Default
    End If
  End Sub
  ''' <summary>
  ''' Runs an Edit command on the control remembered by SetEditMenus. Cut and Copy store its text in
  ''' the private clipboard, not the system clipboard. Clear blanks the text, and Paste replaces all
  ''' of the text.
  ''' </summary>
  Sub DoEditMenus(ByVal iTask As Integer)
    Select Case iTask
      Case g_iEDIT_CUT
        m_cTextClipboard = m_ctlCurrent.Text
        m_ctlCurrent.Text = ""
      Case g_iEDIT_COPY
        m_cTextClipboard = m_ctlCurrent.Text
      Case g_iEDIT_PASTE
        m_ctlCurrent.Text = m_cTextClipboard
        ' Puts the caret after the pasted text.
        With CType(m_ctlCurrent, TextBox)
          .SelectionStart = Len(.Text)
        End With
      Case g_iEDIT_CLEAR
        m_ctlCurrent.Text = ""
    End Select
  End Sub
  ''' <summary>
  ''' Same string that DoEditMenus uses, so text set here can be pasted with the Edit menu.
  ''' </summary>
  Public Property ClipBoard() As String
    Get
      ClipBoard = m_cTextClipboard
    End Get
    Set(ByVal Value As String)
      m_cTextClipboard = Value
    End Set
  End Property
  ''' <summary>
  ''' Enables the Edit items for the control that just got focus and remembers it for DoEditMenus;
  ''' call it on each focus change so the menu and m_ctlCurrent stay in step.
  ''' </summary>
  Public Sub SetEditMenus(ByVal frmCurrent As System.Windows.Forms.Form, _
                          ByVal ctlCurrent As System.Windows.Forms.Control)
    Dim bEditsAvailable As Boolean
    Dim oMIEdit As MenuItem
    Dim tbxCtl As TextBox

    ' The form's second top-level menu item is treated as the Edit menu.
    oMIEdit = frmCurrent.Menu.MenuItems(1)
    If TypeOf ctlCurrent Is TextBox Then
      m_ctlCurrent = ctlCurrent
      ' Copy, Cut and Clear need some text; Paste needs a non-empty internal clipboard.
      bEditsAvailable = m_ctlCurrent.Text <> ""
      oMIEdit.MenuItems(g_iEDIT_COPY).Enabled = bEditsAvailable

      tbxCtl = CType(ctlCurrent, TextBox)
      If tbxCtl.ReadOnly Then
        oMIEdit.MenuItems(g_iEDIT_CUT).Enabled = False
        oMIEdit.MenuItems(g_iEDIT_PASTE).Enabled = False
        oMIEdit.MenuItems(g_iEDIT_CLEAR).Enabled = False
      Else
        oMIEdit.MenuItems(g_iEDIT_CUT).Enabled = bEditsAvailable
        oMIEdit.MenuItems(g_iEDIT_PASTE).Enabled = m_cTextClipboard <> ""
        oMIEdit.MenuItems(g_iEDIT_CLEAR).Enabled = bEditsAvailable
      End If
    ElseIf TypeOf ctlCurrent Is Label Then
      ' A label is remembered as the current control, but every edit item is disabled.
      m_ctlCurrent = ctlCurrent
      oMIEdit.MenuItems(g_iEDIT_CUT).Enabled = False
      oMIEdit.MenuItems(g_iEDIT_COPY).Enabled = False
      oMIEdit.MenuItems(g_iEDIT_PASTE).Enabled = False
      oMIEdit.MenuItems(g_iEDIT_CLEAR).Enabled = False
    Else
      ' Any other control leaves m_ctlCurrent unchanged and disables every edit item.
      oMIEdit.MenuItems(g_iEDIT_CUT).Enabled = False
      oMIEdit.MenuItems(g_iEDIT_COPY).Enabled = False
      oMIEdit.MenuItems(g_iEDIT_PASTE).Enabled = False
      oMIEdit.MenuItems(g_iEDIT_CLEAR).Enabled = False
    End If
    oMIEdit = Nothing
  End Sub
  ''' <summary>
  ''' Loads the palette chosen by g_iColourSelectionIndex into the public colour fields, then paints
  ''' the form with it. Buttons get the button colour, and every other control gets the background
  ''' colour.
  ''' </summary>
  Public Sub SetColours(ByVal frmCurrent As Form)

    ' g_iCOLOUR_NONE or an unknown index matches no case, so the fields keep their previous
    ' values.
    Select Case g_iColourSelectionIndex
      Case g_iCOLOUR_DEFAULT
        g_clrColourBackGround = m_clrDEFAULT_BACKCOLOUR
        g_clrColourForeGround = m_clrDEFAULT_FORECOLOUR
        g_clrColourButton = m_clrDEFAULT_BUTTON
      Case g_iCOLOUR_WHITEBLACK
        g_clrColourBackGround = m_clrWHITEBLACK_BACKCOLOUR
        g_clrColourForeGround = m_clrWHITEBLACK_FORECOLOUR
        g_clrColourButton = m_clrWHITEBLACK_BUTTON
      Case g_iCOLOUR_REDBLACK
        g_clrColourBackGround = m_clrREDBLACK_BACKCOLOUR
        g_clrColourForeGround = m_clrREDBLACK_FORECOLOUR
        g_clrColourButton = m_clrREDBLACK_BUTTON
      Case g_iCOLOUR_GREENBLACK
        g_clrColourBackGround = m_clrGREENBLACK_BACKCOLOUR
        g_clrColourForeGround = m_clrGREENBLACK_FORECOLOUR
        g_clrColourButton = m_clrGREENBLACK_BUTTON
    End Select

    frmCurrent.BackColor = g_clrColourBackGround
    Dim ctlcurrent As Control
    Dim ctlSub As Control
    ' Only top-level controls and the direct children of panels are painted; controls nested
    ' deeper keep their colours.
    For Each ctlSub In frmCurrent.Controls
      ctlSub.ForeColor = g_clrColourForeGround
      If TypeOf ctlSub Is Button Then
        ctlSub.BackColor = g_clrColourButton
      Else
        ctlSub.BackColor = g_clrColourBackGround
      End If

      If TypeOf ctlSub Is Panel Then
        For Each ctlcurrent In ctlSub.Controls
          ctlcurrent.ForeColor = g_clrColourForeGround
          If TypeOf ctlcurrent Is Button Then
            ctlcurrent.BackColor = g_clrColourButton
          Else
            ctlcurrent.BackColor = g_clrColourBackGround
          End If
        Next
      End If
    Next
  End Sub


  ''' <summary>
  ''' Checks one typed degree or minute value and returns "" if it is acceptable, or else the error
  ''' text. For example, ("Lat", "Min", "60") returns the 59.999 message, and "" or "abc" returns
  ''' the numeric message. An unknown cLatLon or cDegMin value passes once the numeric and sign
  ''' checks pass.
  ''' </summary>
  Public Function CheckCoordEntry(ByVal cLatLon As String, _
                                  ByVal cDegMin As String, _
                                  ByVal cValue As String) As String
    Dim cResult As String = ""
    Try
      If Not IsNumeric(cValue) Then
        ' Err.Raise throws an exception, and the Catch below turns its message into the result.
        Err.Raise(100, , "Entry must be numeric.")
      End If
      Dim dEntry As Double = CDbl(cValue)
      If dEntry < 0 Then
        Err.Raise(100, , "Entry must be a positive value.")
      End If
      Select Case cLatLon
        Case g_cREG_LAT
          Select Case cDegMin
            Case "Deg"
              ' Whole and fractional degrees up to 89 pass; 89.5 is rejected.
              If dEntry > 89 Then
                Err.Raise(100, , "Value must be between 0 and 89.")
              End If
            Case "Min"
              If dEntry >= 60 Then
                Err.Raise(100, , "Value must be between 0 and 59.999.")
              End If
          End Select
        Case g_cREG_LON
          Select Case cDegMin
            Case "Deg"
              If dEntry > 180 Then
                Err.Raise(100, , "Value must be between 0 and 180.")
              End If
            Case "Min"
              If dEntry >= 60 Then
                Err.Raise(100, , "Value must be between 0 and 59.999.")
              End If
          End Select
      End Select
    Catch oError As Exception
      cResult = oError.Message
    End Try

    CheckCoordEntry = cResult
  End Function
  ''' <summary>
  ''' Returns "" and sets dDistance (nautical miles) and dCourse (degrees, 0 up to but not including
  ''' 360) from point 1 to point 2; on an error, returns the message and leaves the outputs
  ''' unreliable.
  ''' </summary>
  Public Function CalcDistanceAndCourseFromTwoLatLon(ByVal dLatDeg1 As Double, _
                                                     ByVal dLatMin1 As Double, _
                                                     ByVal cLatNS1 As String, _
                                                     ByVal dLonDeg1 As Double, _
                                                     ByVal dLonMin1 As Double, _
                                                     ByVal cLonEW1 As String, _
                                                     ByVal dLatDeg2 As Double, _
                                                     ByVal dLatMin2 As Double, _
                                                     ByVal cLatNS2 As String, _
                                                     ByVal dLonDeg2 As Double, _
                                                     ByVal dLonMin2 As Double, _
                                                     ByVal cLonEW2 As String, _
                                                     ByRef dDistance As Double, _
                                                     ByRef dCourse As Double) As String
    Dim cResult As String = ""

    Try

      ' Degrees and minutes become decimal degrees, so 45° 30' gives 45.5.
      Dim dLat1 As Double = dLatDeg1 + dLatMin1 / 60
      Dim dLon1 As Double = dLonDeg1 + dLonMin1 / 60
      Dim dLat2 As Double = dLatDeg2 + dLatMin2 / 60
      Dim dLon2 As Double = dLonDeg2 + dLonMin2 / 60

      ' South and west are negative, and any other hemisphere text counts as north or east.
      If cLatNS1 = "S" Then dLat1 *= -1
      If cLonEW1 = "W" Then dLon1 *= -1
      If cLatNS2 = "S" Then dLat2 *= -1
      If cLonEW2 = "W" Then dLon2 *= -1

      '---------------------------------------------------------------------------
      ' Distance calc will work with same position.
      ' Course calc works but is 'uncertain'.
      ' So cut off here.
      '---------------------------------------------------------------------------
      If dLat1 = dLat2 And dLon1 = dLon2 Then
        ' Identical points give distance 0 and course 0.
        dDistance = 0
        dCourse = 0
      Else

        '--------------------------------------------------------------------------
        ' Convert to radians.
        '--------------------------------------------------------------------------
        dLat1 = dLat1 * g_dDEGREES_TO_RADIANS_FACTOR
        dLon1 = dLon1 * g_dDEGREES_TO_RADIANS_FACTOR
        dLat2 = dLat2 * g_dDEGREES_TO_RADIANS_FACTOR
        dLon2 = dLon2 * g_dDEGREES_TO_RADIANS_FACTOR

        ' Spherical law of cosines on the central angle; for 0N 0E to 0N 1E, Acos(Cos(1°)) =
        ' 0.0174533 rad, which gives 60 nm.
        dDistance = g_dEARTH_RADIUS_NM * Math.Acos(Math.Sin(dLat1) * Math.Sin(dLat2) + _
                    Math.Cos(dLat1) * Math.Cos(dLat2) * Math.Cos(dLon1 - dLon2))

        ' The numerator uses lon1 − lon2, so the angle is the negated usual initial bearing,
        ' within −π to π.
        dCourse = Math.Atan2((Math.Sin(dLon1 - dLon2) * Math.Cos(dLat2)), _
                  (Math.Cos(dLat1) * Math.Sin(dLat2) - Math.Sin(dLat1) * _
                  Math.Cos(dLat2) * Math.Cos(dLon1 - dLon2))) Mod (2 * Math.PI)


        ' Worked case: from 0N 0E to 0N 1E the angle is −90°, which is negated to 90 (east). From
        ' 0N 0E to 1N 0E it is 0, so the Else branch gives 360, and that becomes 0 below.
        dCourse /= g_dDEGREES_TO_RADIANS_FACTOR
        'Common formula to set course between 0 and 360.
        If dCourse < 0 Then
          dCourse *= -1
        Else
          dCourse = 360 - dCourse
        End If

        ' Keeps due north as 0, not 360.
        If dCourse = 360 Then dCourse = 0
      End If

    Catch oError As Exception
      ' Errors come back as text, as in CheckCoordEntry.
      cResult = oError.Message
    End Try

    CalcDistanceAndCourseFromTwoLatLon = cResult

  End Function
  ''' <summary>
  ''' Returns a whole-number Julian day for the date part only, with the time of day ignored. For
  ''' 2000-01-01: year 1999 and month 13, A = 19, B = −13, and 2452653 + 428 + 1 − 13 − 1524 =
  ''' 2451545.
  ''' </summary>
  Public Function CalcJD(ByVal dtDate As DateTime) As Double
    ' Convert dt to JD using standard using standard equation

    Dim iA As Integer, iB As Integer
    Dim iYear As Integer = dtDate.Year
    Dim iMonth As Integer = dtDate.Month
    Dim iDay As Integer = dtDate.Day
    ' January and February count as months 13 and 14 of the previous year.
    If iMonth <= 2 Then
      iYear -= 1
      iMonth += 12
    End If

    ' The century correction B is applied for every date.
    iA = Fix(iYear / 100)
    iB = 2 - iA + Fix(iA / 4)

    CalcJD = Fix(365.25 * (iYear + 4716)) + Fix(30.6001 * (iMonth + 1)) + iDay + iB - 1524

  End Function
  ''' <summary>
  ''' Returns the stored install day number, or 0 if the file's first line is not numeric. If there
  ''' is no file, it writes today's day number through SetID and returns that, then makes sure the
  ''' registry key exists.
  ''' </summary>
  Public Function GetID() As Double
    ' Return JD for app installation.

    Dim dResult As Double = 0
    Dim cPathNFile As String = "\Windows\" & g_iProductCode.ToString & ".dat"
    Dim fiID As New FileInfo(cPathNFile)

    ' File exists? Read ID from that.
    If fiID.Exists Then
      ' Use Stream 
      Dim srReader As StreamReader = New StreamReader(cPathNFile)
      ' read a line of text
      Dim cID As String = srReader.ReadLine()
      ' An empty or non-numeric first line leaves the result at 0.
      If IsNumeric(cID) Then
        dResult = CDbl(cID)
      End If
      srReader.Close()
    Else
      ' ID doesn't exist... Save today's JD for the next tries.
      dResult = SetID(Today)

      ' Opens the key read-only only to test whether it exists, creates it if it is missing, and
      ' closes it in either case.
      Dim keyID As OpenNETCF.Win32.RegistryKey
      keyID = OpenNETCF.Win32.Registry.CurrentUser.OpenSubKey(g_cREGKEY, False)
      If keyID Is Nothing Then  ' Doesn't exist
        ' Create the 'key' Subkey
        keyID = OpenNETCF.Win32.Registry.CurrentUser.CreateSubKey(g_cREGKEY)
      End If
      keyID.Close()

    End If

    GetID = dResult

  End Function
  ''' <summary>
  ''' Writes the Julian day of dtDate as the only text in the install file, replacing any earlier
  ''' content, and returns that number.
  ''' </summary>
  Public Function SetID(ByVal dtDate As DateTime) As Double
    ' Save ID for app installation (Julian Date).

    Dim cPathNFile As String = "\Windows\" & g_iProductCode.ToString & ".dat"
    Dim dResult As Double = CalcJD(dtDate)

    Dim swWrite As New StreamWriter(cPathNFile)
    swWrite.Write(dResult)
    swWrite.Close()

    SetID = dResult

  End Function
End Module
