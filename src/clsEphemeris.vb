Public Class clsEphemeris

  Public Enum ReturnType
    SunRiseSet = 1
    CivilTwilight = 2
    NauticalTwilight = 3
    AstroTwilight = 4
    MoonRiseSet = 5
  End Enum

  Public Structure RiseSetTimes
    Dim dDateRise As Double
    Dim dDateSet As Double
    Dim dPrevRise As Double
    Dim dPrevSet As Double
    Dim dNextRise As Double
    Dim dNextSet As Double
  End Structure

  Public Structure Phase
    Dim dtDate As Date
    Dim iPhase As Integer
  End Structure

  Public DST As Boolean
  Public TimeZone As Double
  Public ReturnUTC As Boolean
  Private m_dtMonth As Date

  Public WriteOnly Property SetMoonPhaseMonthYear() As Date
    Set(ByVal Value As Date)
      m_dtMonth = Value
    End Set
  End Property

  Public Function GetSolarNoon(ByVal dLon As Double, ByVal dtDate As Date) As Double
    Return 12
  End Function

  Public Function GetRiseSet(ByVal iType As ReturnType, ByVal dLat As Double, ByVal dLon As Double, ByVal dtDate As Date) As RiseSetTimes
    Return New RiseSetTimes
  End Function

  Public Function GetMoonPhase(ByVal iDay As Integer) As Integer
    Return 0
  End Function

  Public Function GetNewFullMoon(ByVal dtMonth As Date, ByVal audtPhases() As Phase) As Integer
    audtPhases(0).dtDate = dtMonth
    Return 1
  End Function
End Class
