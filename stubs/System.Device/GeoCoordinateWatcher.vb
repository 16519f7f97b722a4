' Stand-in for the system's location service (System.Device, which Mono does not have). It holds
' only the members that SDC's Legacy class calls. The position comes from the environment
' variables GEO_LATITUDE and GEO_LONGITUDE; without both, the watcher has no data.
Imports System.Globalization

Namespace System.Device.Location

    Public Enum GeoPositionAccuracy
        [Default] = 0
        High = 1
    End Enum

    Public Enum GeoPositionPermission
        Unknown = 0
        Granted = 1
        Denied = 2
    End Enum

    Public Enum GeoPositionStatus
        Ready = 0
        Initializing = 1
        NoData = 2
        Disabled = 3
    End Enum

    Public Class GeoCoordinate
        Public Shared ReadOnly Unknown As New GeoCoordinate(Double.NaN, Double.NaN)
        Public Sub New(latitude As Double, longitude As Double)
            Me.Latitude = latitude
            Me.Longitude = longitude
        End Sub
        Public ReadOnly Property Latitude As Double
        Public ReadOnly Property Longitude As Double
        Public ReadOnly Property IsUnknown As Boolean
            Get
                Return Double.IsNaN(Latitude) OrElse Double.IsNaN(Longitude)
            End Get
        End Property
    End Class

    Public Class GeoPosition(Of T)
        Public Sub New(location As T)
            Me.Location = location
        End Sub
        Public ReadOnly Property Location As T
    End Class

    Public Class GeoPositionChangedEventArgs(Of T)
        Inherits EventArgs
        Public Sub New(position As GeoPosition(Of T))
            Me.Position = position
        End Sub
        Public ReadOnly Property Position As GeoPosition(Of T)
    End Class

    Public Class GeoCoordinateWatcher
        Public Event PositionChanged As EventHandler(Of GeoPositionChangedEventArgs(Of GeoCoordinate))

        Public Sub New(desiredAccuracy As GeoPositionAccuracy)
            Position = New GeoPosition(Of GeoCoordinate)(GeoCoordinate.Unknown)
            Status = GeoPositionStatus.Disabled
        End Sub

        Public ReadOnly Property Permission As GeoPositionPermission = GeoPositionPermission.Unknown
        Public ReadOnly Property Position As GeoPosition(Of GeoCoordinate)
        Public ReadOnly Property Status As GeoPositionStatus

        ''' <summary>
        ''' Reads GEO_LATITUDE and GEO_LONGITUDE (invariant culture). With both, the watcher is
        ''' Ready and raises PositionChanged before it returns True; otherwise it reports NoData.
        ''' </summary>
        Public Function TryStart(suppressPermissionPrompt As Boolean, timeout As TimeSpan) As Boolean
            Dim lat, lon As Double
            Dim style = NumberStyles.Float
            Dim culture = CultureInfo.InvariantCulture
            If Not Double.TryParse(Environment.GetEnvironmentVariable("GEO_LATITUDE"), style, culture, lat) OrElse
               Not Double.TryParse(Environment.GetEnvironmentVariable("GEO_LONGITUDE"), style, culture, lon) Then
                _Status = GeoPositionStatus.NoData
                Return False
            End If
            _Permission = GeoPositionPermission.Granted
            _Status = GeoPositionStatus.Ready
            _Position = New GeoPosition(Of GeoCoordinate)(New GeoCoordinate(lat, lon))
            RaiseEvent PositionChanged(Me, New GeoPositionChangedEventArgs(Of GeoCoordinate)(_Position))
            Return True
        End Function

        Public Sub [Stop]()
            _Status = GeoPositionStatus.Disabled
        End Sub
    End Class

End Namespace
