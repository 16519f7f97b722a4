' Follows the machine's position with a GeoCoordinateWatcher and uses it to compute local sunrise
' and sunset times as "HH:mm" text. Beginning starts the watcher and hooks the position handler,
' which copies each known fix into Latitude and Longitude; Ending stops it. SunRise and SunSet
' read those shared values, so until a fix arrives or the values are set by hand they use 0 and 0.
' The UTC result is shifted to local time with the offset UTCOffSet gives for that day.
Imports System.Device.Location

Public Class Legacy
    Private Shared WithEvents Watcher As GeoCoordinateWatcher
    Private Shared _myLatitude As Double
    Private Shared _myLongitude As Double
    Public Shared Property Latitude As Double
        Get
            Return _myLatitude
        End Get
        Set(value As Double)
            _myLatitude = value
        End Set
    End Property
    Public Shared Property Longitude As Double
        Get
            Return _myLongitude
        End Get
        Set(value As Double)
            _myLongitude = value
        End Set
    End Property
    Public Shared Sub Beginning()
        ' TryStart with False allows the permission prompt and waits up to 15 seconds; only the
        ' Denied case shows a message, and the other cases carry on.
        Watcher = New GeoCoordinateWatcher(GeoPositionAccuracy.High)
        With Watcher
            AddHandler .PositionChanged, AddressOf Watcher_PositionChanged
            .TryStart(False, TimeSpan.FromMilliseconds(15000))
            Select Case .Permission
                Case GeoPositionPermission.Denied
                    MsgBox("Enable location services in Windows settings and allow this desktop app to access your location. Restart your app after you have done this.", vbOKOnly + vbCritical, "Elrolia")
                Case GeoPositionPermission.Unknown
                Case GeoPositionPermission.Granted
            End Select
        End With
    End Sub
    Public Shared Sub Ending()
        Watcher?.Stop()
    End Sub
    Public Shared Function SunRise(dtmInputDate As Date) As String
        Return CalculateSunRiseOrSet(dtmInputDate, True)
    End Function
    Public Shared Function SunSet(dtmInputDate As Date) As String
        Return CalculateSunRiseOrSet(dtmInputDate, False)
    End Function
    ''' <summary>
    ''' Splits TimeSpan text such as "02:00:00" or "-05:00:00" on its colons and rebuilds it with an
    ''' explicit sign, giving "+02:00" or "-05:00".
    ''' </summary>
    Public Shared Function UTCOffSet(dtmWRK As DateTime) As String
        Dim strZN$ = ""
        Dim arrT() As String
        Dim tsOff = TimeZoneInfo.Local.GetUtcOffset(dtmWRK)
        arrT = Split(tsOff.ToString, ":")
        Dim dblZI = Val(arrT(0))
        If dblZI >= 0 Then
            strZN = "+"
        ElseIf dblZI <= 0 Then
            strZN = "-"
        End If
        Return $"{strZN}{arrT(0).TrimStart("-"c)}:{arrT(1)}"
    End Function
    ''' <summary>
    ''' Works in degrees, converted with dblBER and dblUIT. From the day of year and the longitude
    ''' it finds the sun's mean anomaly, true longitude and right ascension, then its declination
    ''' and the hour angle at the rise or set zenith, and sums these into UTC hours before the local
    ''' offset is added. blnSetRise True gives sunrise.
    ''' </summary>
    Private Shared Function CalculateSunRiseOrSet(ByVal dtmInputDate As Date, ByVal blnSetRise As Boolean) As String
        Dim dblBER As Double = Math.PI / 180
        Dim dblUIT As Double = 360 / (2 * Math.PI)
        Dim dblD, dblS, dblC, dblE, dblT, dblU As Double, intU%, intV%
        Dim dblAdjust, dblVergelijking As Double
        Dim dblGemiddeldeAnomalie As Double
        Dim dblSeizoensHoek, dblSeizoensHoekAarde, dblDeclinatie, dblKeerkringsboog As Double
        Dim dblLongitudeHours = Longitude / 15
        ' Formatting and assigning back drops the time of day. The added 4 hours then put the date
        ' at 04:00, which is the moment whose UTC offset is used further on.
        dtmInputDate = Format(dtmInputDate, "yyyy-MM-dd")
        dtmInputDate = DateAdd(DateInterval.Hour, 4, dtmInputDate)
        If blnSetRise Then
            ' This is the approximate event time, 06:00 for rise and 18:00 for set, at the
            ' observer's longitude expressed in hours at 15 degrees per hour.
            dblD = dtmInputDate.DayOfYear + (6 - dblLongitudeHours) / 24
        Else
            dblD = dtmInputDate.DayOfYear + (18 - dblLongitudeHours) / 24
        End If
        dblGemiddeldeAnomalie = 0.9856 * dblD - 3.289
        dblSeizoensHoek = dblGemiddeldeAnomalie + 1.916 * Math.Sin(dblGemiddeldeAnomalie * dblBER) + 0.02 * Math.Sin(2 * dblGemiddeldeAnomalie * dblBER) + 282.634
        If dblSeizoensHoek > 360 Then
            dblSeizoensHoek -= 360
        ElseIf dblSeizoensHoek < 0 Then
            dblSeizoensHoek += 360
        End If
        dblSeizoensHoekAarde = dblUIT * Math.Atan(0.91764 * Math.Tan(dblSeizoensHoek * dblBER))
        If dblSeizoensHoekAarde > 360 Then
            dblSeizoensHoekAarde -= 360
        ElseIf dblSeizoensHoekAarde < 0 Then
            dblSeizoensHoekAarde += 360
        End If
        ' Atan returns only -90 to 90 degrees, so the difference of the two 90-degree floors moves
        ' the right ascension into the same quadrant as the true longitude before it is turned
        ' into hours.
        dblAdjust = Math.Floor(dblSeizoensHoek / 90) * 90
        dblVergelijking = Math.Floor(dblSeizoensHoekAarde / 90) * 90
        dblSeizoensHoekAarde += dblAdjust - dblVergelijking
        dblSeizoensHoekAarde = dblSeizoensHoekAarde / 15
        dblDeclinatie = 0.39782 * Math.Sin(dblSeizoensHoek * dblBER)
        dblS = Math.Cos(Math.Asin(dblDeclinatie))
        ' 90.8333 degrees is 90°50', the zenith used for sunrise and sunset. A value above 1 or
        ' below -1 means no rise or no set that day at this latitude; it is then held at the limit,
        ' so rise and set both fall at noon or twelve hours apart.
        dblC = (Math.Cos(90.83333333333333 * dblBER) - dblDeclinatie * Math.Sin(Latitude * dblBER)) / (dblS * Math.Cos(Latitude * dblBER))
        If dblC > 1 Then
            MsgBox("Sun never rises on " & Format(dtmInputDate, "dddd,MMM d yyyy"), vbOKOnly + vbCritical)
            dblC = 1
        ElseIf dblC < -1 Then
            MsgBox("Sun never sets on  " & Format(dtmInputDate, "dddd,MMM d yyyy"), vbOKOnly + vbCritical)
            dblC = -1
        End If
        If blnSetRise Then
            dblKeerkringsboog = 360 - (dblUIT * Math.Acos(dblC))
        Else
            dblKeerkringsboog = dblUIT * Math.Acos(dblC)
        End If
        dblKeerkringsboog /= 15
        dblE = dblKeerkringsboog + dblSeizoensHoekAarde - 0.06571 * dblD - 6.622 - dblLongitudeHours
        Dim arrT() As String = Split(UTCOffSet(dtmInputDate), ":")
        ' The string parts convert to numbers implicitly, and the minutes take the hours' sign, so
        ' "+05" and "30" give 5.5 and "-03" and "30" give -3.5.
        dblT = arrT(0) + If(arrT(0).StartsWith("-"), -1, 1) * arrT(1) / 60
        dblU = dblE + dblT
        If dblU > 24 Then
            dblU -= 24
        ElseIf dblU < 0 Then
            dblU += 24
        End If
        ' Minutes are truncated, not rounded, so 6.999 hours gives "06:59".
        intU = Math.Floor(dblU)
        intV = Math.Floor((dblU - intU) * 60)
        Return Format(intU, "00:") & Format(intV, "00")
    End Function
    ''' <summary>
    ''' Only a Ready status with a known location updates the shared coordinates; under any other
    ''' status the last values stay.
    ''' </summary>
    Private Shared Sub Watcher_PositionChanged(sender As Object, e As GeoPositionChangedEventArgs(Of GeoCoordinate))
        With Watcher
            Select Case .Status
                Case GeoPositionStatus.Ready
                    If .Position.Location.IsUnknown = False Then
                        Latitude = .Position.Location.Latitude
                        Longitude = .Position.Location.Longitude
                    End If
                Case GeoPositionStatus.Initializing
                Case GeoPositionStatus.NoData
                Case GeoPositionStatus.Disabled
            End Select
        End With
    End Sub

End Class
