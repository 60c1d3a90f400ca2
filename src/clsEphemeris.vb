''' <summary>
''' Sun and moon positions, rise, set and twilight times, solar noon and moon phases. Times are
''' decimal hours in UT when ReturnUTC is set, otherwise in UT + TimeZone, plus 1 with DST. The
''' sun follows Meeus ch. 25 (low accuracy), the moon the largest periodic terms of Meeus ch. 47,
''' and sidereal time Meeus eq. 12.4.
''' </summary>
Public Class clsEphemeris

  Public Enum ReturnType
    SunRiseSet = 1
    CivilTwilight = 2
    NauticalTwilight = 3
    AstroTwilight = 4
    MoonRiseSet = 5
  End Enum

  ''' <summary>
  ''' Events of the date's own day and of the days before and after, each in hours from its own
  ''' day's midnight. -1: that crossing does not happen that day; -2: above the altitude all that
  ''' day; -3: below it all that day.
  ''' </summary>
  Public Structure RiseSetTimes
    Dim dDateRise As Double
    Dim dDateSet As Double
    Dim dPrevRise As Double
    Dim dPrevSet As Double
    Dim dNextRise As Double
    Dim dNextSet As Double
  End Structure

  ''' <summary>
  ''' iPhase is 0 for a new moon and 2 for a full moon; dtDate is its UT date.
  ''' </summary>
  Public Structure Phase
    Dim dtDate As Date
    Dim iPhase As Integer
  End Structure

  Public DST As Boolean
  Public TimeZone As Double
  Public ReturnUTC As Boolean
  Private m_dtMoonMonth As Date

  Private Const m_dNO_EVENT As Double = -1
  Private Const m_dALWAYS_ABOVE As Double = -2
  Private Const m_dALWAYS_BELOW As Double = -3

  ''' <summary>
  ''' The month and year whose days GetMoonPhase takes.
  ''' </summary>
  Public WriteOnly Property SetMoonPhaseMonthYear() As Date
    Set(ByVal Value As Date)
      m_dtMoonMonth = Value
    End Set
  End Property

  ''' <summary>
  ''' The sun's upper transit over dLon, in hours after 00:00 of the date in the output time. It is
  ''' not wrapped into 0 to 24.
  ''' </summary>
  Public Function GetSolarNoon(ByVal dLon As Double, ByVal dtDate As Date) As Double
    Dim dJD0 As Double = CalcJD(dtDate) - 0.5
    Dim dHours As Double = 12 - dLon / 15
    Dim dRA, dDec As Double
    Dim i As Integer

    ' The hour angle falls about 15 degrees an hour, so three corrections settle the transit.
    For i = 1 To 3
      SunPosition(dJD0 + dHours / 24, dRA, dDec)
      dHours -= Normalize180(SiderealTime(dJD0 + dHours / 24) + dLon - dRA) / 15
    Next

    GetSolarNoon = dHours + OutputOffset()
  End Function

  Public Function GetRiseSet(ByVal iType As ReturnType, ByVal dLat As Double, ByVal dLon As Double, ByVal dtDate As Date) As RiseSetTimes
    Dim udtResult As RiseSetTimes
    ' Midnight of the date in the output time, as a Julian Day in UT.
    Dim dJDStart As Double = CalcJD(dtDate) - 0.5 - OutputOffset() / 24

    DayEvents(iType, dLat, dLon, dJDStart - 1, udtResult.dPrevRise, udtResult.dPrevSet)
    DayEvents(iType, dLat, dLon, dJDStart, udtResult.dDateRise, udtResult.dDateSet)
    DayEvents(iType, dLat, dLon, dJDStart + 1, udtResult.dNextRise, udtResult.dNextSet)

    GetRiseSet = udtResult
  End Function

  ''' <summary>
  ''' The moon's elongation from the sun in whole degrees, 0 to 359, at 12:00 UT of day iDay of
  ''' the month last given to SetMoonPhaseMonthYear: 0 new, 90 first quarter, 180 full.
  ''' </summary>
  Public Function GetMoonPhase(ByVal iDay As Integer) As Integer
    GetMoonPhase = CInt(Fix(Elongation(CalcJD(DateSerial(m_dtMoonMonth.Year, m_dtMoonMonth.Month, iDay)))))
  End Function

  ''' <summary>
  ''' Fills audtPhases with the new and full moons whose UT date falls in the month, in date
  ''' order, and returns how many there are (1 to 3).
  ''' </summary>
  Public Function GetNewFullMoon(ByVal dtMonth As Date, ByVal audtPhases() As Phase) As Integer
    Dim iCount As Integer = 0
    Dim iDays As Integer = Date.DaysInMonth(dtMonth.Year, dtMonth.Month)
    Dim dJD0 As Double = CalcJD(DateSerial(dtMonth.Year, dtMonth.Month, 1)) - 0.5
    Dim dThis, dNext As Double
    Dim iDay As Integer

    ' The elongation only grows, so a phase lies within a day when the day's 0h and the next
    ' day's 0h values straddle it: 180 for a full moon, the wrap past 360 for a new one.
    dNext = Elongation(dJD0)
    For iDay = 1 To iDays
      dThis = dNext
      dNext = Elongation(dJD0 + iDay)
      If dNext < dThis Or (dThis < 180 And dNext >= 180) Then
        audtPhases(iCount).dtDate = DateSerial(dtMonth.Year, dtMonth.Month, iDay)
        audtPhases(iCount).iPhase = CInt(IIf(dNext < dThis, 0, 2))
        iCount += 1
      End If
    Next

    GetNewFullMoon = iCount
  End Function

  ''' <summary>
  ''' Hours added to UT for the output time.
  ''' </summary>
  Private Function OutputOffset() As Double
    If ReturnUTC Then
      OutputOffset = 0
    Else
      OutputOffset = TimeZone + CDbl(IIf(DST, 1, 0))
    End If
  End Function

  ''' <summary>
  ''' The first upward and downward crossings of the standard altitude in the 24 hours from
  ''' dJDStart, in hours from it, or the markers. The altitude is sampled hourly and a parabola is
  ''' fitted through each three samples.
  ''' </summary>
  Private Sub DayEvents(ByVal iType As ReturnType, ByVal dLat As Double, ByVal dLon As Double, ByVal dJDStart As Double, _
                        ByRef dRise As Double, ByRef dSet As Double)
    Dim adHeight(24) As Double
    Dim iHour As Integer
    Dim dA, dB, dXe, dYe, dDis, dDx, dZ1, dZ2 As Double
    Dim iRoots As Integer

    For iHour = 0 To 24
      adHeight(iHour) = HeightAboveHorizon(iType, dLat, dLon, dJDStart + iHour / 24)
    Next

    dRise = m_dNO_EVENT
    dSet = m_dNO_EVENT
    For iHour = 1 To 23 Step 2
      dA = 0.5 * (adHeight(iHour + 1) + adHeight(iHour - 1)) - adHeight(iHour)
      dB = 0.5 * (adHeight(iHour + 1) - adHeight(iHour - 1))
      dXe = -dB / (2 * dA)
      dYe = (dA * dXe + dB) * dXe + adHeight(iHour)
      dDis = dB * dB - 4 * dA * adHeight(iHour)
      iRoots = 0
      If dDis >= 0 Then
        dDx = 0.5 * Math.Sqrt(dDis) / Math.Abs(dA)
        dZ1 = dXe - dDx
        dZ2 = dXe + dDx
        If Math.Abs(dZ1) <= 1 Then iRoots += 1
        If Math.Abs(dZ2) <= 1 Then iRoots += 1
        If dZ1 < -1 Then dZ1 = dZ2
      End If

      If iRoots = 1 Then
        If adHeight(iHour - 1) < 0 Then
          If dRise = m_dNO_EVENT Then dRise = iHour + dZ1
        Else
          If dSet = m_dNO_EVENT Then dSet = iHour + dZ1
        End If
      ElseIf iRoots = 2 Then
        If dYe < 0 Then
          If dRise = m_dNO_EVENT Then dRise = iHour + dZ2
          If dSet = m_dNO_EVENT Then dSet = iHour + dZ1
        Else
          If dRise = m_dNO_EVENT Then dRise = iHour + dZ1
          If dSet = m_dNO_EVENT Then dSet = iHour + dZ2
        End If
      End If
    Next

    ' A crossing exactly at 24:00 belongs to the next day.
    If dRise >= 24 Then dRise = m_dNO_EVENT
    If dSet >= 24 Then dSet = m_dNO_EVENT

    If dRise = m_dNO_EVENT And dSet = m_dNO_EVENT Then
      dRise = CDbl(IIf(adHeight(0) > 0, m_dALWAYS_ABOVE, m_dALWAYS_BELOW))
      dSet = dRise
    End If
  End Sub

  ''' <summary>
  ''' Altitude minus the standard altitude for the type, in degrees, at an instant in UT.
  ''' </summary>
  Private Function HeightAboveHorizon(ByVal iType As ReturnType, ByVal dLat As Double, ByVal dLon As Double, ByVal dJD As Double) As Double
    Dim dRA, dDec, dDistance, dStandard As Double

    If iType = ReturnType.MoonRiseSet Then
      MoonPosition(dJD, dRA, dDec, dDistance)
      ' Parallax less semi-diameter and refraction, for geocentric coordinates.
      dStandard = 0.7275 * Math.Asin(6378.14 / dDistance) / g_dDEGREES_TO_RADIANS_FACTOR - 0.5667
    Else
      SunPosition(dJD, dRA, dDec)
      dStandard = CDbl(Choose(iType, -0.8333, -6, -12, -18))
    End If

    Dim dH As Double = (SiderealTime(dJD) + dLon - dRA) * g_dDEGREES_TO_RADIANS_FACTOR
    Dim dPhi As Double = dLat * g_dDEGREES_TO_RADIANS_FACTOR
    dDec *= g_dDEGREES_TO_RADIANS_FACTOR
    HeightAboveHorizon = Math.Asin(Math.Sin(dPhi) * Math.Sin(dDec) + Math.Cos(dPhi) * Math.Cos(dDec) * Math.Cos(dH)) / _
                         g_dDEGREES_TO_RADIANS_FACTOR - dStandard
  End Function

  ''' <summary>
  ''' Moon's longitude minus the sun's, 0 to 360 degrees.
  ''' </summary>
  Private Function Elongation(ByVal dJD As Double) As Double
    Dim dSunLon, dMoonLon, dLat, dDistance As Double
    dSunLon = SunLongitude(dJD)
    MoonEcliptic(dJD, dMoonLon, dLat, dDistance)
    Elongation = Normalize360(dMoonLon - dSunLon)
  End Function

  ''' <summary>
  ''' Greenwich mean sidereal time in degrees (Meeus eq. 12.4).
  ''' </summary>
  Private Function SiderealTime(ByVal dJD As Double) As Double
    Dim dT As Double = Centuries(dJD)
    SiderealTime = Normalize360(280.46061837 + 360.98564736629 * (dJD - 2451545.0) + 0.000387933 * dT * dT - dT * dT * dT / 38710000.0)
  End Function

  ''' <summary>
  ''' The sun's apparent longitude in degrees (Meeus ch. 25, low accuracy).
  ''' </summary>
  Private Function SunLongitude(ByVal dJD As Double) As Double
    Dim dT As Double = Centuries(dJD)
    Dim dL0 As Double = 280.46646 + 36000.76983 * dT + 0.0003032 * dT * dT
    Dim dM As Double = (357.52911 + 35999.05029 * dT - 0.0001537 * dT * dT) * g_dDEGREES_TO_RADIANS_FACTOR
    Dim dC As Double = (1.914602 - 0.004817 * dT - 0.000014 * dT * dT) * Math.Sin(dM) + _
                       (0.019993 - 0.000101 * dT) * Math.Sin(2 * dM) + 0.000289 * Math.Sin(3 * dM)
    SunLongitude = Normalize360(dL0 + dC - 0.00569 - 0.00478 * Math.Sin(Omega(dT)))
  End Function

  Private Sub SunPosition(ByVal dJD As Double, ByRef dRA As Double, ByRef dDec As Double)
    Dim dT As Double = Centuries(dJD)
    Dim dEps As Double = (23.439291 - 0.0130042 * dT + 0.00256 * Math.Cos(Omega(dT))) * g_dDEGREES_TO_RADIANS_FACTOR
    Dim dLambda As Double = SunLongitude(dJD) * g_dDEGREES_TO_RADIANS_FACTOR
    dRA = Normalize360(Math.Atan2(Math.Cos(dEps) * Math.Sin(dLambda), Math.Cos(dLambda)) / g_dDEGREES_TO_RADIANS_FACTOR)
    dDec = Math.Asin(Math.Sin(dEps) * Math.Sin(dLambda)) / g_dDEGREES_TO_RADIANS_FACTOR
  End Sub

  Private Sub MoonPosition(ByVal dJD As Double, ByRef dRA As Double, ByRef dDec As Double, ByRef dDistance As Double)
    Dim dLon, dLat As Double
    MoonEcliptic(dJD, dLon, dLat, dDistance)
    Dim dEps As Double = (23.4392911 - 0.0130042 * Centuries(dJD)) * g_dDEGREES_TO_RADIANS_FACTOR
    dLon *= g_dDEGREES_TO_RADIANS_FACTOR
    dLat *= g_dDEGREES_TO_RADIANS_FACTOR
    dRA = Normalize360(Math.Atan2(Math.Sin(dLon) * Math.Cos(dEps) - Math.Tan(dLat) * Math.Sin(dEps), Math.Cos(dLon)) / g_dDEGREES_TO_RADIANS_FACTOR)
    dDec = Math.Asin(Math.Sin(dLat) * Math.Cos(dEps) + Math.Cos(dLat) * Math.Sin(dEps) * Math.Sin(dLon)) / g_dDEGREES_TO_RADIANS_FACTOR
  End Sub

  ' The largest periodic terms of Meeus tables 47.A and 47.B: multiples of D, M, M' and F, then
  ' the coefficient in 0.000001 degree (longitude, latitude) or 0.001 km (distance).
  Private Shared ReadOnly m_aiLONGITUDE_TERMS(,) As Integer = { _
    {0, 0, 1, 0, 6288774, -20905355}, {2, 0, -1, 0, 1274027, -3699111}, {2, 0, 0, 0, 658314, -2955968}, _
    {0, 0, 2, 0, 213618, -569925}, {0, 1, 0, 0, -185116, 48888}, {0, 0, 0, 2, -114332, -3149}, _
    {2, 0, -2, 0, 58793, 246158}, {2, -1, -1, 0, 57066, -152138}, {2, 0, 1, 0, 53322, -170733}, _
    {2, -1, 0, 0, 45758, -204586}, {0, 1, -1, 0, -40923, -129620}, {1, 0, 0, 0, -34720, 108743}, _
    {0, 1, 1, 0, -30383, 104755}, {2, 0, 0, -2, 15327, 10321}, {0, 0, 1, 2, -12528, 0}, _
    {0, 0, 1, -2, 10980, 79661}, {4, 0, -1, 0, 10675, -34782}, {0, 0, 3, 0, 10034, -23210}, _
    {4, 0, -2, 0, 8548, -21636}, {2, 1, -1, 0, -7888, 24208}, {2, 1, 0, 0, -6766, 30824}, _
    {1, 0, -1, 0, -5163, -8379}, {1, 1, 0, 0, 4987, -16675}, {2, -1, 1, 0, 4036, -12831}, _
    {2, 0, 2, 0, 3994, -10445}, {4, 0, 0, 0, 3861, -11650}, {2, 0, -3, 0, 3665, 14403}}
  Private Shared ReadOnly m_aiLATITUDE_TERMS(,) As Integer = { _
    {0, 0, 0, 1, 5128122}, {0, 0, 1, 1, 280602}, {0, 0, 1, -1, 277693}, {2, 0, 0, -1, 173237}, _
    {2, 0, -1, 1, 55413}, {2, 0, -1, -1, 46271}, {2, 0, 0, 1, 32573}, {0, 0, 2, 1, 17198}, _
    {2, 0, 1, -1, 9266}, {0, 0, 2, -1, 8822}, {2, -1, 0, -1, 8216}, {2, 0, -2, -1, 4324}}

  ''' <summary>
  ''' The moon's apparent ecliptic longitude and latitude in degrees and its distance in km
  ''' (Meeus ch. 47).
  ''' </summary>
  Private Sub MoonEcliptic(ByVal dJD As Double, ByRef dLon As Double, ByRef dLat As Double, ByRef dDistance As Double)
    Dim dT As Double = Centuries(dJD)
    Dim dLp As Double = 218.3164477 + 481267.88123421 * dT - 0.0015786 * dT * dT
    Dim adArg() As Double = { _
      297.8501921 + 445267.1114034 * dT - 0.0018819 * dT * dT, _
      357.5291092 + 35999.0502909 * dT - 0.0001536 * dT * dT, _
      134.9633964 + 477198.8675055 * dT + 0.0087414 * dT * dT, _
      93.272095 + 483202.0175233 * dT - 0.0036539 * dT * dT}
    Dim dE As Double = 1 - 0.002516 * dT - 0.0000074 * dT * dT
    Dim dA1 As Double = 119.75 + 131.849 * dT
    Dim dA2 As Double = 53.09 + 479264.29 * dT
    Dim dA3 As Double = 313.45 + 481266.484 * dT
    Dim dSumL, dSumB, dSumR, dAngle, dFactor As Double
    Dim i As Integer

    For i = 0 To m_aiLONGITUDE_TERMS.GetUpperBound(0)
      dAngle = TermAngle(m_aiLONGITUDE_TERMS, i, adArg)
      dFactor = Math.Pow(dE, Math.Abs(m_aiLONGITUDE_TERMS(i, 1)))
      dSumL += dFactor * m_aiLONGITUDE_TERMS(i, 4) * Math.Sin(dAngle)
      dSumR += dFactor * m_aiLONGITUDE_TERMS(i, 5) * Math.Cos(dAngle)
    Next
    For i = 0 To m_aiLATITUDE_TERMS.GetUpperBound(0)
      dFactor = Math.Pow(dE, Math.Abs(m_aiLATITUDE_TERMS(i, 1)))
      dSumB += dFactor * m_aiLATITUDE_TERMS(i, 4) * Math.Sin(TermAngle(m_aiLATITUDE_TERMS, i, adArg))
    Next

    ' Additive terms for Venus, Jupiter and the flattening of the Earth.
    dSumL += 3958 * SinDeg(dA1) + 1962 * SinDeg(dLp - adArg(3)) + 318 * SinDeg(dA2)
    dSumB += -2235 * SinDeg(dLp) + 382 * SinDeg(dA3) + 175 * SinDeg(dA1 - adArg(3)) + 175 * SinDeg(dA1 + adArg(3)) _
             + 127 * SinDeg(dLp - adArg(2)) - 115 * SinDeg(dLp + adArg(2))

    dLon = Normalize360(dLp + dSumL / 1000000.0 - 0.00478 * Math.Sin(Omega(dT)))
    dLat = dSumB / 1000000.0
    dDistance = 385000.56 + dSumR / 1000.0
  End Sub

  Private Function TermAngle(ByVal aiTerms(,) As Integer, ByVal iRow As Integer, ByVal adArg() As Double) As Double
    TermAngle = (aiTerms(iRow, 0) * adArg(0) + aiTerms(iRow, 1) * adArg(1) + aiTerms(iRow, 2) * adArg(2) + _
                 aiTerms(iRow, 3) * adArg(3)) * g_dDEGREES_TO_RADIANS_FACTOR
  End Function

  ''' <summary>
  ''' Longitude of the moon's ascending node, in radians, for the nutation and aberration terms.
  ''' </summary>
  Private Function Omega(ByVal dT As Double) As Double
    Omega = (125.04 - 1934.136 * dT) * g_dDEGREES_TO_RADIANS_FACTOR
  End Function

  Private Function Centuries(ByVal dJD As Double) As Double
    Centuries = (dJD - 2451545.0) / 36525.0
  End Function

  Private Function SinDeg(ByVal dDegrees As Double) As Double
    SinDeg = Math.Sin(dDegrees * g_dDEGREES_TO_RADIANS_FACTOR)
  End Function

  Private Function Normalize360(ByVal dDegrees As Double) As Double
    Normalize360 = dDegrees - 360 * Math.Floor(dDegrees / 360)
  End Function

  Private Function Normalize180(ByVal dDegrees As Double) As Double
    Normalize180 = Normalize360(dDegrees + 180) - 180
  End Function

End Class
