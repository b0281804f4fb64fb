' Shows vendor sites as a list rather than a drawn map. Each marker is a row with the site name
' and its great-circle distance in miles from the current center, re-sorted nearest first whenever
' a marker is added or the map is re-centered. Each row's Tag holds the camsId passed to
' AddMarker, and its second cell's Tag holds the position, so distances can be recomputed for any
' new center. Activating a row raises MarkerClicked with that ID. GetLocation is shared and
' separate from the list: it geocodes an address through the JSON geocoding endpoint under
' GoogleApiBaseUrl.
Imports System.ComponentModel
Imports System.Configuration
Imports System.Net
Imports Newtonsoft.Json.Linq

''' <summary>
''' The collection-site map: the vendors' markers around a searched address (listed with their distance from the
''' center, nearest first; double-clicking one raises MarkerClicked), and the address lookup (GetLocation) through
''' Google's geocoding API at GoogleApiBaseUrl (appSettings; this machine's Google stand-in by default).
''' </summary>
Public Class GoogleMap
    Inherits UserControl

    Public Structure GeoPosition
        Public Latitude As Double
        Public Longitude As Double
    End Structure

    ''' <summary>
    ''' Thrown by GetLocation when the geocoder reports a query or daily limit, so callers can tell
    ''' a quota failure from a plain no-match.
    ''' </summary>
    Public Class QuotaExceededException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Event MapLoaded()
    Public Event MarkerClicked(camsId As Integer)

    <Category("Behavior")>
    Public Property APIKey As String = ""
    <Category("Appearance")>
    Public Property CenterIconUri As String = ""

    Private ReadOnly lstMarkers As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
    ''' <summary>
    ''' NaN marks "no center yet". Until AddCenterMarker sets one, every distance is NaN and the
    ''' Miles cells stay blank.
    ''' </summary>
    Private _center As New GeoPosition With {.Latitude = Double.NaN, .Longitude = Double.NaN}

    Public Sub New()
        lstMarkers.Columns.Add("Site", 260)
        lstMarkers.Columns.Add("Miles", 60)
        Controls.Add(lstMarkers)
        ' ItemActivate fires when a row is activated, for example by double-click. With no row
        ' selected, nothing is raised.
        AddHandler lstMarkers.ItemActivate, Sub() If lstMarkers.SelectedItems.Count > 0 Then RaiseEvent MarkerClicked(CInt(lstMarkers.SelectedItems(0).Tag))
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        RaiseEvent MapLoaded()
    End Sub

    Public Sub ClearMarkers()
        lstMarkers.Items.Clear()
    End Sub

    Public Sub AddMarker(name As String, latitude As Double, longitude As Double, camsId As Integer)
        ' The first cell is the name and the second starts blank; _Sort fills in the distance.
        Dim item As New ListViewItem({name, ""}) With {.Tag = camsId}
        item.SubItems(1).Tag = New GeoPosition With {.Latitude = latitude, .Longitude = longitude}
        lstMarkers.Items.Add(item)
        ' Each add re-sorts the whole list, so the new row lands in distance order at once.
        _Sort()
    End Sub

    Public Sub AddCenterMarker(latitude As Double, longitude As Double)
        ' Only records the center. Distances and order change at the next CenterMap or AddMarker.
        _center = New GeoPosition With {.Latitude = latitude, .Longitude = longitude}
    End Sub

    Public Sub CenterMap()
        _Sort()
    End Sub

    Public Sub CenterMap(latitude As Double, longitude As Double)
        AddCenterMarker(latitude, longitude)
        _Sort()
    End Sub

    Public Sub CenterMarker(camsId As Integer)
        For Each item As ListViewItem In lstMarkers.Items
            ' Selects the rows whose Tag equals camsId and deselects all others; with no match,
            ' nothing stays selected.
            item.Selected = (CInt(item.Tag) = camsId)
            If item.Selected Then item.EnsureVisible()
        Next
    End Sub

    Public Sub ZoomToRadius(radius As Double, padding As Integer)
        'The list shows every marker, so there is nothing to zoom.
    End Sub

    ''' <summary>The address's position; NaN for both when Google finds no match.</summary>
    Public Shared Function GetLocation(address As String, city As String, state As String, zip As String, apiKey As String) As GeoPosition
        Dim result As New GeoPosition With {.Latitude = Double.NaN, .Longitude = Double.NaN}
        ' When the appSetting is missing, a fixed default base URL is used. A trailing slash is
        ' trimmed so the path joins with exactly one slash.
        Dim baseUrl = If(ConfigurationManager.AppSettings("GoogleApiBaseUrl"), "http://127.0.0.1:8094/")
        ' The whole address goes as one escaped query value in street, city, state, zip order. The
        ' key is appended only when one is given.
        Dim url = baseUrl.TrimEnd("/"c) & "/maps/api/geocode/json?address=" & Uri.EscapeDataString(address & ", " & city & ", " & state & " " & zip) &
            If(String.IsNullOrEmpty(apiKey), "", "&key=" & Uri.EscapeDataString(apiKey))
        Using client As New WebClient()
            Dim reply = JObject.Parse(client.DownloadString(url))
            ' Any other status, such as a reply with no results, leaves both coordinates NaN.
            Select Case CStr(reply("status"))
                Case "OVER_QUERY_LIMIT", "OVER_DAILY_LIMIT"
                    Throw New QuotaExceededException(CStr(reply("error_message")))
                Case "OK"
                    ' Only the first result is used when the geocoder returns several.
                    Dim location = reply("results")(0)("geometry")("location")
                    result.Latitude = CDbl(location("lat"))
                    result.Longitude = CDbl(location("lng"))
            End Select
        End Using
        Return result
    End Function

    Private Function _Miles(latitude As Double, longitude As Double) As Double
        If Double.IsNaN(_center.Latitude) Then Return Double.NaN
        ' Haversine distance with Earth's mean radius in miles. Two points one degree of latitude
        ' apart on the same meridian give 3958.8 × π/180 ≈ 69.1 miles.
        Const earthMiles = 3958.8
        Dim dLat = (latitude - _center.Latitude) * Math.PI / 180, dLng = (longitude - _center.Longitude) * Math.PI / 180
        Dim a = Math.Sin(dLat / 2) ^ 2 + Math.Cos(_center.Latitude * Math.PI / 180) * Math.Cos(latitude * Math.PI / 180) * Math.Sin(dLng / 2) ^ 2
        Return earthMiles * 2 * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1 - a))
    End Function

    'Shows each marker's distance from the center and lists the nearest first.
    Private Sub _Sort()
        For Each item As ListViewItem In lstMarkers.Items
            Dim position = CType(item.SubItems(1).Tag, GeoPosition)
            Dim miles = _Miles(position.Latitude, position.Longitude)
            item.SubItems(1).Text = If(Double.IsNaN(miles), "", miles.ToString("0.0"))
        Next
        ' Blank distances count as Double.MaxValue, so they sort after every measured one. Because
        ' the shown text is parsed back, ties are judged at the rounded tenth of a mile, and
        ' OrderBy keeps tied rows in their existing order.
        Dim items = lstMarkers.Items.Cast(Of ListViewItem).OrderBy(Function(i) If(i.SubItems(1).Text = "", Double.MaxValue, CDbl(i.SubItems(1).Text))).ToArray()
        ' The ordered rows are held in the array before the list is cleared, then added back in
        ' display order.
        lstMarkers.Items.Clear()
        lstMarkers.Items.AddRange(items)
    End Sub
End Class
