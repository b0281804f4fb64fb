'Stands in for System.Device.Location (System.Device.dll of the .NET Framework; Mono lacks it): the members the desktop
'program calls. GetDistanceTo is the haversine distance in meters, as the framework's.
Namespace System.Device.Location

    ''' <summary>
    ''' Equals and ToString are the Object ones here, while the framework's GeoCoordinate compares
    ''' and prints latitude and longitude. Two coordinates with the same values are equal there but
    ''' not in this stub.
    ''' </summary>
    Public Class GeoCoordinate
        Public Shared ReadOnly Unknown As New GeoCoordinate()

        Public Property Latitude As Double = Double.NaN
        Public Property Longitude As Double = Double.NaN

        Public Sub New()
        End Sub

        Public Sub New(latitude As Double, longitude As Double)
            If latitude < -90 OrElse latitude > 90 Then Throw New ArgumentOutOfRangeException(NameOf(latitude))
            If longitude < -180 OrElse longitude > 180 Then Throw New ArgumentOutOfRangeException(NameOf(longitude))
            Me.Latitude = latitude
            Me.Longitude = longitude
        End Sub

        Public ReadOnly Property IsUnknown As Boolean
            Get
                Return Double.IsNaN(Latitude) OrElse Double.IsNaN(Longitude)
            End Get
        End Property

        Public Function GetDistanceTo(other As GeoCoordinate) As Double
            If IsUnknown OrElse other Is Nothing OrElse other.IsUnknown Then Throw New ArgumentException("The coordinate's latitude or longitude is not a number.")
            Dim lat1 = Latitude * Math.PI / 180, lat2 = other.Latitude * Math.PI / 180
            Dim dLat = lat2 - lat1, dLng = (other.Longitude - Longitude) * Math.PI / 180
            Dim a = Math.Sin(dLat / 2) ^ 2 + Math.Cos(lat1) * Math.Cos(lat2) * Math.Sin(dLng / 2) ^ 2
            Return 6376500.0 * 2 * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1 - a))
        End Function
    End Class

    Public Class GeoPosition(Of T)
        Public Property Location As T
        Public Property Timestamp As DateTimeOffset
    End Class

    'This machine has no location source: the watcher never starts and its position stays unknown.
    Public Class GeoCoordinateWatcher
        Implements IDisposable

        Public ReadOnly Property Position As New GeoPosition(Of GeoCoordinate) With {.Location = GeoCoordinate.Unknown}

        Public Function TryStart(suppressPermissionPrompt As Boolean, timeout As TimeSpan) As Boolean
            Return False
        End Function

        Public Sub [Stop]()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
