Namespace Global.Astronomy
    ''' <summary>
    ''' Sunrise and sunset by the standard sunrise equation, the sun's centre 0.833 degrees below
    ''' the horizon. timeZone is the zone's meridian in degrees (-75 is UTC-5); summer time adds an
    ''' hour.
    ''' </summary>
    Public Class SunCalculator
        Private ReadOnly longitude, latitude, timeZone As Double
        Private ReadOnly useSummerTime As Boolean

        Public Sub New(ByVal longitude As Double, ByVal latitude As Double, ByVal timeZone As Double, ByVal useSummerTime As Boolean)
            Me.longitude = longitude
            Me.latitude = latitude
            Me.timeZone = timeZone
            Me.useSummerTime = useSummerTime
        End Sub

        Public Function CalculateSunRise(ByVal day As Date) As DateTime
            Return CalculateEvent(day, True)
        End Function

        Public Function CalculateSunSet(ByVal day As Date) As DateTime
            Return CalculateEvent(day, False)
        End Function

        ''' <summary>
        ''' Local time of the sunrise or sunset on that day.
        ''' </summary>
        Private Function CalculateEvent(ByVal day As Date, ByVal rising As Boolean) As DateTime
            Dim rad As Double = Math.PI / 180
            Dim lngHour As Double = longitude / 15
            ' Approximate time of the event, in days of the year.
            Dim t As Double = day.DayOfYear + ((If(rising, 6, 18) - lngHour) / 24)
            ' The sun's mean anomaly and true longitude.
            Dim M As Double = 0.9856 * t - 3.289
            Dim L As Double = Normalize(M + 1.916 * Math.Sin(M * rad) + 0.02 * Math.Sin(2 * M * rad) + 282.634, 360)
            ' Right ascension, in the same quadrant as L, in hours.
            Dim RA As Double = Normalize(Math.Atan(0.91764 * Math.Tan(L * rad)) / rad, 360)
            RA = (RA + Math.Floor(L / 90) * 90 - Math.Floor(RA / 90) * 90) / 15
            ' Declination and the local hour angle at 90.833 degrees from the zenith.
            Dim sinDec As Double = 0.39782 * Math.Sin(L * rad)
            Dim cosDec As Double = Math.Cos(Math.Asin(sinDec))
            Dim cosH As Double = (Math.Cos(90.833 * rad) - sinDec * Math.Sin(latitude * rad)) / (cosDec * Math.Cos(latitude * rad))
            Dim H As Double = Math.Acos(cosH) / rad
            If rising Then H = 360 - H
            ' Local mean time, then universal time, then the zone's clock time.
            Dim UT As Double = Normalize(H / 15 + RA - 0.06571 * t - 6.622 - lngHour, 24)
            Dim localHours As Double = Normalize(UT + timeZone / 15 + If(useSummerTime, 1, 0), 24)
            Return day.Date.AddHours(localHours)
        End Function

        Private Shared Function Normalize(ByVal value As Double, ByVal range As Double) As Double
            Return value - Math.Floor(value / range) * range
        End Function
    End Class
End Namespace
