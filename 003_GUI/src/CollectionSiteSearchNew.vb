' Searches vendor collection sites around a typed address or the machine's current location, and
' shows the matches both in the gvVendors grid and as markers on a Google Maps page hosted in a
' WebView2 control. On load the state list is filled and WebView2 starts; its first completed
' navigation replaces the page with the embedded map HTML and registers DotnetInterop as the
' script host object. A search puts a position into _AddressPosition, then _RefreshGridview
' queries and distance-filters vendors, and _LoadMarkers turns the grid rows into map markers
' through script calls. markerPositions mirrors each marker sent to the page so grid clicks can
' recenter the map. Marker clicks come back through DotnetInterop to select the matching grid row.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Device.Location
Imports System.Runtime.InteropServices

Imports Logic
Imports Logic.ControlExtensions
Imports Logic.DataGridViewExtensions
Imports Logic.FormExtensions
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms

Public Class CollectionSiteSearchNew

    ' True if we need to load map content
    Private NeedMapLoad As Boolean = True
    ''' <summary>
    ''' Starts True so the first search always resolves a position, and any address field edit sets
    ''' it back to True. Only a successful geocoding of typed fields clears it, so a search with
    ''' empty fields reads the current location every time.
    ''' </summary>
    Private _AddressChanged As Boolean = True

    ''' <summary>
    ''' Search origin used by the SQL box filter, the distance calculation and the center marker.
    ''' Both coordinates stay NaN until a position is found, and a search stops while either is NaN.
    ''' </summary>
    Private _AddressPosition As GoogleMap.GeoPosition
    ' Position set for addresses

    Public Property APIKey As String
    ' Google Maps API Key

    Public Property CenterIconUri As String = "https://assets.example/_assets/images/center-marker.png"

    ''' <summary>
    ''' Key 0 is shared with AddMarker's default id, so a vendor marker added without an id and the
    ''' center marker overwrite each other's entry. Entries are only removed all at once, by
    ''' ClearMarkers.
    ''' </summary>
    Private markerPositions As New Dictionary(Of Integer, GeoPosition)
    ' Marker positions for each available address by camsId (0 for center location), keeps track of clicked locations

    Public Structure GeoPosition
        Public Property Latitude As Double
        Public Property Longitude As Double
    End Structure

    ''' <summary>
    ''' These are the form's own events, separate from the events of the same names on
    ''' DomManipulationDotnetInterop.
    ''' </summary>
    Public Event MapLoaded()
    Public Event MarkerClicked(camsId As Integer)

    ''' <summary>
    ''' Registered as the script host object named dotnet once the map page is loaded; its
    ''' MarkerClicked event is handled by WebViewMarkerClicked.
    ''' </summary>
    Private WithEvents DotnetInterop As New DomManipulationDotnetInterop
    ' Object to receive webview JS

    Private Const html As String = "<!DOCTYPE html>
<html>
    <head>
        <meta charset='utf-8'>
        <title>Map</title>
        <meta name='viewport' content='initial-scale=1.0'>
        <meta http-equiv='X-UA-Compatible' content='IE=11'>
        <style>
            #map { height: 100% }
            html, body { height: 100%; margin: 0; padding: 0 }
        </style>
    </head>
    <body>
        <div id='map'></div>
        <script>
            var map;
            var markers = [];

            function initMap() {
                map = new google.maps.Map(document.getElementById('map'), {
                    center: {lat: -34.397, lng: 150.644},
                    fullscreenControl: false,
                    zoom: 12
                });
                if (window.external && window.external.OnMapLoaded)
                    window.external.OnMapLoaded();
            }

            function addMarker(lat, lng, title, id) {
                lat = parseFloat(lat);
                lng = parseFloat(lng);
                var marker = new google.maps.Marker({
                    position: {lat: lat, lng: lng},
                    map: map,
                    title: title
                });
                marker.addListener('click', function() {
                    window.chrome.webview.hostObjects.sync.dotnet.SayHello(id);
                });
                markers.push(marker);
            }

            function addCenterMarker(lat, lng) {
                lat = parseFloat(lat);
                lng = parseFloat(lng);
                var marker = new google.maps.Marker({
                    position: {lat: lat, lng: lng},
                    map: map,
                    icon: '#CENTER_ICON_URI#'
                });
                markers.push(marker);
            }

            function clearMarkers() {
                for (var i = 0; i != markers.length; i++)
                    markers[i].setMap(null);
                markers = [];
            }

            function centerMap(lat, lng) {
                if (lat && lng)
                    map.setCenter(new google.maps.LatLng(lat, lng));
                else if (navigator.geolocation)
                    navigator.geolocation.getCurrentPosition(function(position) {
                        centerMap(position.coords.latitude, position.coords.longitude);
                    });
                else
                    centerMap(-34.397, 150.644);
            }

            function getCenterLatitude() {
                return map.getCenter().lat();
            }

            function zoomMap(level) {
                map.setZoom(level);
            }

        </script>
        <script async defer src='https://maps.googleapis.com/maps/api/js?key=#API_KEY#&callback=initMap&v=3.47'></script>
    </body>
</html>"

    ''' <summary>
    ''' Runs when a vendor marker is clicked in the page. The first grid row whose colId equals the
    ''' id becomes the only selected row; if no row matches, the selection is just cleared.
    ''' </summary>
    Private Sub WebViewMarkerClicked(camsId As Integer) Handles DotnetInterop.MarkerClicked
        gvVendors.ClearSelection()
        For Each r As DataGridViewRow In gvVendors.Rows
            Dim rowId As Object = r.Cells("colId").Value
            If rowId = camsId Then
                r.Selected = True
                Exit For
            End If
        Next r
    End Sub

    ''' <summary>
    ''' Sets the map zoom through the page's zoomMap function using the level held in g_zoom; the
    ''' script call is not awaited.
    ''' </summary>
    Public Sub ZoomToRadius(miRadius As Double, Optional pxPadding As Double = 10)
        Dim g_zoom As String = "10"
        WebView21.CoreWebView2.ExecuteScriptAsync("zoomMap(" & g_zoom & ")")
    End Sub

    Public Sub AddCenterMarker(lat As Double, lng As Double)
        ' Coordinates are formatted with the invariant culture so the decimal separator in the
        ' script text is always a dot. They are also rounded to three decimals, e.g. 40.71278
        ' becomes 40.713, while the unrounded position is stored under key 0.
        WebView21.CoreWebView2.ExecuteScriptAsync(FormattableString.Invariant($"addCenterMarker({lat:0.000},{lng:0.000})"))
        Dim pos As New GeoPosition With {.Latitude = lat, .Longitude = lng}
        If markerPositions.ContainsKey(0) Then
            markerPositions(0) = pos
        Else
            markerPositions.Add(0, pos)
        End If
    End Sub

    Public Sub AddMarker(title As String, lat As Double, lng As Double, Optional id As Integer = 0)
        ' Backslashes are doubled before quotes are escaped so the single-quoted JavaScript string
        ' stays intact; in the reverse order the backslash added before each quote would be
        ' doubled as well. For example, O'Brien is sent as 'O\'Brien'.
        Dim safeTitle As String = If(title, "").Replace("\", "\\").Replace("'", "\'")
        WebView21.CoreWebView2.ExecuteScriptAsync(FormattableString.Invariant($"addMarker({lat:0.000},{lng:0.000},'{safeTitle}',{id})"))
        Dim pos As New GeoPosition With {.Latitude = lat, .Longitude = lng}
        ' An existing entry for the same id is overwritten with the new position.
        If markerPositions.ContainsKey(id) Then
            markerPositions(id) = pos
        Else
            markerPositions.Add(id, pos)
        End If
    End Sub

    ''' <summary>
    ''' Removes the page's markers and forgets all stored positions, so CenterMarker ignores every
    ''' id until markers are added again.
    ''' </summary>
    Public Sub ClearMarkers()
        WebView21.CoreWebView2.ExecuteScriptAsync("clearMarkers()")
        markerPositions.Clear()
    End Sub

    ''' <summary>
    ''' Recenters on a stored marker position; ids not added since the last ClearMarkers are ignored
    ''' without error. Id 0 centers on the search origin unless a vendor marker has reused that key.
    ''' </summary>
    Public Sub CenterMarker(id As Integer)
        If Not markerPositions.ContainsKey(id) Then Exit Sub
        Dim position As GeoPosition = markerPositions(id)
        CenterMap(position.Latitude, position.Longitude)
    End Sub

    Public Sub CenterMap(lat As Double, lng As Double)
        ' The page's centerMap treats a coordinate of exactly 0 as missing and then tries the
        ' browser's geolocation instead.
        WebView21.CoreWebView2.ExecuteScriptAsync(FormattableString.Invariant($"centerMap({lat:0.000},{lng:0.000})"))
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Starting both coordinates at NaN makes a search that finds no position stop at the NaN
        ' check in btnSearch_Click.
        _AddressPosition.Latitude = Double.NaN
        _AddressPosition.Longitude = Double.NaN
    End Sub

    Private Sub CollectionSiteSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Get GoogleMaps API Key
        APIKey = My.Settings.GMapsAPIKey

        ' Fill out state DDL
        Try
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmd As New SqlCommand("SELECT State FROM State ORDER BY State", cn)
                Using reader = cmd.ExecuteReader
                    ' An empty first item lets index 0 mean no state; btnClear_Click resets the
                    ' list to it.
                    ddlState.Items.Add("")
                    While reader.Read
                        ddlState.Items.Add(reader.Item(0))
                    End While
                End Using
            End Using
            ddlState.SelectedIndex = 0
            ' Starts WebView2 initialization without waiting for it; the map page itself is loaded
            ' in WebView21_NavigationCompleted. Because it sits in the same Try, a failing state
            ' query skips this call.
            WebView21.EnsureCoreWebView2Async()
        Catch ex As Exception
            Me.HandleException("Unable to load Collection Site Search", ex)
        End Try
    End Sub

    Private Sub address_Changed() _
Handles txtAddress.TextChanged, txtCity.TextChanged, ddlState.SelectedIndexChanged, txtZip.TextChanged
        ' We set the flag to indicate we should re-search for coordinates on next refresh
        _AddressChanged = True
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            If _AddressChanged Then
                ' Get location from address information
                Dim aAddress As String = txtAddress.Text
                Dim aCity As String = txtCity.Text
                Dim aState = ddlState.SelectedItem
                Dim aZip As String = txtZip.Text
                ' The selected state is part of the concatenation, so only with the empty first
                ' state item and all fields blank is the current location used instead of
                ' geocoding.
                If String.IsNullOrWhiteSpace(aAddress & aCity & aState & aZip) Then
                    Dim coord As GeoCoordinate
                    Using watcher As New GeoCoordinateWatcher
                        ' Waits up to one second for a fix without suppressing the permission
                        ' prompt; if no fix arrives, the location reads as unknown.
                        watcher.TryStart(False, TimeSpan.FromMilliseconds(1000))
                        coord = watcher.Position.Location
                    End Using
                    If coord.IsUnknown Then
                        _AddressPosition.Latitude = Double.NaN
                        _AddressPosition.Longitude = Double.NaN
                        MessageError.ShowDialog("Invalid Address", "Your current location could not be obtained.")
                        Exit Sub
                    Else
                        _AddressPosition.Latitude = coord.Latitude
                        _AddressPosition.Longitude = coord.Longitude
                    End If
                Else
                    ' Only this path clears _AddressChanged, so repeated searches on the same
                    ' typed address reuse the stored position and skip the geocoding call.
                    _AddressPosition = GoogleMap.GetLocation(aAddress, aCity, aState, aZip, Nothing)
                    _AddressChanged = False
                End If
            End If
        Catch expQuotaExceeded As GoogleMap.QuotaExceededException
            Me.HandleException("Quota limit reached on Google services.", expQuotaExceeded)
            Exit Sub
        Catch ex As Exception
            Me.HandleException("Unable to load search results.", ex)
            Exit Sub
        End Try
        ' Perform search for collection centers within the given radius
        If Double.IsNaN(_AddressPosition.Latitude) Or Double.IsNaN(_AddressPosition.Longitude) Then
            ' Stops the search whenever either coordinate of _AddressPosition is still NaN after
            ' the lookup.
            MessageError.ShowDialog("Invalid Address", "The given address could not be found.")
            Exit Sub
        End If

        ' Generate results
        Try
            _RefreshGridview()
        Catch ex As Exception
            Me.HandleException("Unable to load search results.", ex)
            Exit Sub
        End Try

        ' Generate markers on map
        Try
            ' Markers are built from the grid rows, so this must run after _RefreshGridview has
            ' filled the grid; a failure in that step returns before reaching here.
            _LoadMarkers()
            ZoomToRadius(Convert.ToDouble(valRadius.Value))
        Catch ex As Exception
            Me.HandleException("Error while setting markers.", ex)
        End Try
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Try
            ' Reloading the map page drops all page markers and resets its center and zoom.
            ' NeedMapLoad is already False, so WebView21_NavigationCompleted does not load the
            ' page a second time.
            WebView21.CoreWebView2.NavigateToString(html.Replace("#API_KEY#", APIKey).Replace("#CENTER_ICON_URI#", CenterIconUri))
        Catch ex As UriFormatException
            ' The format of the URI could not be determined.
            System.Windows.Forms.MessageBox.Show("It looks like your URL is malformed. It must begin with HTTP[S]://")
        Catch ex As Exception
            ' Some other exception has occurred.
            System.Windows.Forms.MessageBox.Show($"Another exception happened: {ex}")
        End Try
        ' Clear all values
        txtName.Text = ""
        txtAddress.Text = ""
        txtCity.Text = ""
        ddlState.SelectedIndex = 0
        txtZip.Text = ""
        chkPSC.Checked = True
        chkPPN.Checked = True
        chkInNetwork.Checked = True
        chkOutOfNetwork.Checked = True
        chkBreathAlcoholTesting.Checked = False
        chkDOTPhysicalExams.Checked = False
        chkAfterHoursTesting.Checked = False
        chkOnSiteTesting.Checked = False
        chkECCF.Checked = False
        chkFormBox.Checked = False
        chkTruckTrailerParkingAvailable.Checked = False
        ' The radius is in miles; _RefreshGridview converts it to meters.
        valRadius.Value = 50
        gvVendors.Rows.Clear()
        ' Also empties markerPositions so grid clicks cannot recenter on cleared results.
        ClearMarkers()
    End Sub

    Private Sub gvVendors_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvVendors.CellClick
        If e.RowIndex < 0 Then Exit Sub ' Header row

        Try
            Dim row As DataGridViewRow = gvVendors.Rows(e.RowIndex)
            Dim id As Integer = CInt(row.Cells(0).Value)

            ' Center marker on map
            CenterMarker(id)
        Catch ex As Exception
            Me.HandleException("Unable to center location on map.", ex)
        End Try
    End Sub

    Private Sub gvVendors_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) _
            Handles gvVendors.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub ' Header row

        Try
            Dim row As DataGridViewRow = gvVendors.Rows(e.RowIndex)
            Dim id As Integer = CInt(row.Cells("colId").Value)

            ' Open Vendor Entry screen for the selected Collection Site
            VendorEntry.ShowModal(Me)
            VendorEntry.LoadVendor(CStr(id))
        Catch ex As Exception
            Me.HandleException("Error opening Vendor.", ex)
        End Try
    End Sub

    Private Sub gvVendors_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) _
            Handles gvVendors.SortCompare
        ' Handles only pairs where at least one value is DBNull, comparing them as strings with
        ' DBNull treated as empty, so those rows sort before text values in ascending order. All
        ' other pairs use the grid's default comparison.
        If IsDBNull(e.CellValue1) Or IsDBNull(e.CellValue2) Then
            Dim value1 As String = If(IsDBNull(e.CellValue1), "", e.CellValue1.ToString)
            Dim value2 As String = If(IsDBNull(e.CellValue2), "", e.CellValue2.ToString)

            e.SortResult = value1.CompareTo(value2)
            e.Handled = True
        End If
    End Sub

    'This subroutine is responsible for refreshing the datagridview with the latest search values
    Private Sub _RefreshGridview()
        ' Miles to meters: the default 50 mi gives about 80467 m.
        Dim radiusM As Double = Convert.ToDouble(valRadius.Value) * 1609.34
        Dim radRad As Double = (Math.PI / 180) * _AddressPosition.Latitude
        ' Divides the radius by the length of one degree of latitude at the search latitude. At
        ' latitude 0 a degree is about 110574 m, so 50 mi gives about 0.728 degrees; at latitude
        ' 60 it is about 111412 m, giving about 0.722.
        Dim radiusCalculateLat As Double = radiusM / (111132.92 - 559.82 * Math.Cos(2 * radRad) + 1.175 * Math.Cos(4 * radRad) - 0.0023 * Math.Cos(6 * radRad))
        ' Does the same with one degree of longitude, which shrinks with the cosine of latitude.
        ' It is about 111319 m at the equator, giving 0.723 degrees for 50 mi, but about 55800 m
        ' at latitude 60, so the box widens to about 1.442 degrees.
        Dim radiusCalculateLong As Double = radiusM / (111412.84 * Math.Cos(radRad) - 93.5 * Math.Cos(3 * radRad) + 0.118 * Math.Cos(5 * radRad))

        ' Clear gridview of rows
        gvVendors.Rows.Clear()
        ' Rows are collected here and added with a single AddRange call after the reader finishes.
        Dim rows As New List(Of DataGridViewRow)

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' The name filter is a substring LIKE that is skipped when the trimmed name is empty.
            ' If all four type boxes are unchecked, only vendors with no Type2 match; otherwise a
            ' vendor matches when its Type2 equals any checked type. Each feature box filters only
            ' when checked, and then requires that vendor flag to be 1. The latitude and longitude
            ' bounds form a rectangle, which the reader loop trims to a circle.
            Dim cmd As New SqlCommand("
                SELECT ID,Name,Address1,City,State,Zip,Phone1,Latitude,Longitude,
                    FORMAT(CAST(TimeOpen AS DateTime),'h:mm tt')+' - '+FORMAT(CAST(TimeClosed AS DateTime),'h:mm tt') [Hours]
                FROM Vendor WHERE ISNULL(ExcludeFromSearch,0)=0
                    AND (LEN(@name)=0 OR Name LIKE '%'+@name+'%')
                    AND ((@inPPN=0 AND @inPSC=0 AND @inNetwork=0 AND @outOfNetwork=0 AND ISNULL(Type2,'')='')
                        OR (@inPPN=1 AND Type2='PPN')
                        OR (@inPSC=1 AND Type2='PSC')
                        OR (@inNetwork=1 AND Type2='In Network')
                        OR (@outOfNetwork=1 AND Type2='Out of Network'))
                    AND (@breathAlcoholTesting=0 OR BreathAlcoholTesting=1)
                    AND (@dotPhysicalExams=0 OR DotPhysicalExams=1)
                    AND (@afterHoursTesting=0 OR AfterHoursTesting=1)
                    AND (@onSiteTesting=0 OR OnSiteTesting=1)
                    AND (@eCCF=0 OR ECCF=1)
                    AND (@formBox=0 OR FormBox=1)
                    AND (@truckTrailerParkingAvailable=0 OR TruckTrailerParkingAvailable=1)
                    AND ABS(Latitude-@latitude) <= @radiusLat       -- Pulls from a square area
                    AND ABS(Longitude-@longitude) <= @radiusLong    -- We can more easily filter a circle in VB
                ORDER BY ID", cn)
            cmd.Parameters.AddRange({
                                        New SqlParameter("name", SqlDbType.VarChar) With {
                                                .Value = txtName.Text.Trim},
                                        New SqlParameter("inPPN", SqlDbType.Bit) With {.Value = chkPPN.Checked},
                                        New SqlParameter("inPSC", SqlDbType.Bit) With {.Value = chkPSC.Checked},
                                        New SqlParameter("inNetwork", SqlDbType.Bit) With {
                                                .Value = chkInNetwork.Checked},
                                        New SqlParameter("outOfNetwork", SqlDbType.Bit) With {
                                                .Value = chkOutOfNetwork.Checked},
                                        New SqlParameter("breathAlcoholTesting", SqlDbType.Bit) With {
                                                .Value = chkBreathAlcoholTesting.Checked},
                                        New SqlParameter("dotPhysicalExams", SqlDbType.Bit) With {
                                                .Value = chkDOTPhysicalExams.Checked},
                                        New SqlParameter("afterHoursTesting", SqlDbType.Bit) With {
                                                .Value = chkAfterHoursTesting.Checked},
                                        New SqlParameter("onSiteTesting", SqlDbType.Bit) With {
                                                .Value = chkOnSiteTesting.Checked},
                                        New SqlParameter("eCCF", SqlDbType.Bit) With {.Value = chkECCF.Checked},
                                        New SqlParameter("formBox", SqlDbType.Bit) With {.Value = chkFormBox.Checked},
                                        New SqlParameter("truckTrailerParkingAvailable", SqlDbType.Bit) With {
                                                .Value = chkTruckTrailerParkingAvailable.Checked},
                                        New SqlParameter("latitude", SqlDbType.Float) With {
                                                .Value = _AddressPosition.Latitude},
                                        New SqlParameter("longitude", SqlDbType.Float) With {
                                                .Value = _AddressPosition.Longitude},
                                        New SqlParameter("radiusLat", SqlDbType.Float) With {.Value = radiusCalculateLat},
                                        New SqlParameter("radiusLong", SqlDbType.Float) With {.Value = radiusCalculateLong}})
            Dim rdr As SqlDataReader = cmd.ExecuteReader
            While rdr.Read
                Dim lat As Double = Logic.Conversion.ToDouble(rdr.Item("Latitude"))
                Dim lon As Double = Logic.Conversion.ToDouble(rdr.Item("Longitude"))
                Dim latDistance As Double = Math.Abs(lat - _AddressPosition.Latitude)
                Dim lonDistance As Double = Math.Abs(lon - _AddressPosition.Longitude)

                ' Per-degree lengths use the search latitude, not the vendor's, which matches the
                ' bounds sent to SQL.
                Dim latDistanceM As Double = latDistance * (111132.92 - 559.82 * Math.Cos(2 * radRad) + 1.175 * Math.Cos(4 * radRad) - 0.0023 * Math.Cos(6 * radRad))
                Dim lonDistanceM As Double = lonDistance * (111412.84 * Math.Cos(radRad) - 93.5 * Math.Cos(3 * radRad) + 0.118 * Math.Cos(5 * radRad))
                ' Straight-line distance on the scaled offsets. For example, a vendor at a corner
                ' of the equatorial box for 50 mi is 50 mi north and 50 mi east, about 70.7 mi
                ' away, so it is skipped even though SQL returned it.
                Dim totalDistanceM As Double = Math.Sqrt((latDistanceM * latDistanceM) + (lonDistanceM * lonDistanceM))
                Dim totalDistanceM_2 As Double = totalDistanceM / 1609.34
                If totalDistanceM_2 > Convert.ToDouble(valRadius.Value) Then
                    Continue While
                End If
                Dim newRow As New DataGridViewRow
                ' CreateCells fills cells in the grid's column order: id, distance, name, address,
                ' city, state, zip, phone, latitude, longitude. A NaN distance is shown as an
                ' empty string.
                newRow.CreateCells(gvVendors, rdr.Item("ID"),
                                   If(Double.IsNaN(totalDistanceM_2), "", CObj(totalDistanceM_2)),
                                   rdr.Item("Name"), rdr.Item("Address1"), rdr.Item("City"), rdr.Item("State"),
                                   rdr.Item("Zip"), rdr.Item("Phone1"), rdr.Item("Latitude"), rdr.Item("Longitude"))
                rows.Add(newRow)
            End While
        End Using

        ' Add rows to grid
        gvVendors.Rows.AddRange(rows.ToArray)
        gvVendors.AutoResizeCells(True)
        ' Results are listed nearest first.
        gvVendors.Sort(colDistance, ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub _LoadMarkers()
        ' Clear existing markers
        ClearMarkers()

        ' Add new markers as needed
        For Each row As DataGridViewRow In gvVendors.Rows
            Dim id As Integer = CInt(row.Cells("colId").Value)
            Dim name As String = CStr(row.Cells("colName").Value)
            Dim lat = row.Cells("colLatitude").Value
            Dim lon = row.Cells("colLongitude").Value
            ' Rows with a latitude of 91 or more, or a longitude of 181 or more, lie outside valid
            ' coordinate ranges and get no marker.
            If lat >= 91 Then
                Continue For
            End If
            If lon >= 181 Then
                Continue For
            End If
            ' The title comes from colName; AddMarker escapes it before it goes into the script.
            AddMarker(name, CDbl(lat), CDbl(lon), id)
        Next row

        ' Center map around search address
        AddCenterMarker(_AddressPosition.Latitude, _AddressPosition.Longitude)
        ' The center marker is added after all vendor markers, so a vendor with id 0 would have
        ' its stored position replaced by the search origin.
        CenterMap(_AddressPosition.Latitude, _AddressPosition.Longitude)
    End Sub

    Private Sub WebView21_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs) _
            Handles WebView21.NavigationCompleted
        Try
            ' The map is loaded only once: NavigateToString triggers another NavigationCompleted,
            ' which finds the flag already False and does nothing.
            If NeedMapLoad Then
                ' The HTML placeholders are filled with the API key and the center icon address
                ' before the page is loaded.
                WebView21.CoreWebView2.NavigateToString(html.Replace("#API_KEY#", APIKey).Replace("#CENTER_ICON_URI#", CenterIconUri))
                ' The name dotnet matches window.chrome.webview.hostObjects.sync.dotnet, which the
                ' page's marker click handler calls.
                WebView21.CoreWebView2.AddHostObjectToScript("dotnet", DotnetInterop)
                NeedMapLoad = False
            End If
        Catch ex As UriFormatException
            ' The format of the URI could not be determined.
            System.Windows.Forms.MessageBox.Show("It looks like your URL is malformed. It must begin with HTTP[S]://")
        Catch ex As Exception
            ' Some other exception has occurred.
            System.Windows.Forms.MessageBox.Show($"Another exception happened: {ex}")
        End Try
    End Sub

    ''' <summary>
    ''' Marked ComVisible because WebView2 exposes host objects to page script through COM.
    ''' </summary>
    <ComVisible(True)>
    Public Class DomManipulationDotnetInterop

        ''' <summary>
        ''' Called synchronously from a marker click with the marker id. The value goes through CInt
        ''' before MarkerClicked is raised, so a non-numeric value throws.
        ''' </summary>
        Public Sub SayHello(name As String)
            RaiseEvent MarkerClicked(CInt(name))
        End Sub

        Public Event MapLoaded()

        ''' <summary>
        ''' Named to match the function that initMap looks for on window.external.
        ''' </summary>
        Public Sub OnMapLoaded()
            RaiseEvent MapLoaded()
        End Sub

        Public Event MarkerClicked(camsId As Integer)

        Public Sub OnMarkerClicked(camsId As Integer)
            System.Windows.Forms.MessageBox.Show(CStr(camsId))
            RaiseEvent MarkerClicked(camsId)
        End Sub

    End Class
End Class
