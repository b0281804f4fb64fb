' Searches vendor collection sites within a chosen number of miles of an entered address, or of
' the device's own location when every address field is blank, and shows the results in a grid and
' as map markers. A search resolves the center point into _AddressPosition, which is reused until
' an address field changes. _RefreshGridview then queries vendors inside a latitude/longitude box
' and keeps only those inside the circle. _LoadMarkers builds the map markers from the grid's
' rows, so it must run after the grid is filled. Grid clicks and marker clicks keep the grid
' selection and the map centering in step through the vendor ID.
Imports System.Data.SqlClient
Imports System.Device.Location
Imports Logic

Public Class CollectionSiteSearch
    
    ''' <summary>
    ''' Starts True so the first search always resolves a position; any edit to the address, city,
    ''' state or zip sets it back to True.
    ''' </summary>
    Private _AddressChanged As Boolean = True
    ''' <summary>
    ''' NaN in either coordinate means no usable center point, and btnSearch_Click stops before
    ''' querying.
    ''' </summary>
    Private _AddressPosition As GoogleMap.GeoPosition
    
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _AddressPosition.Latitude = Double.NaN
        _AddressPosition.Longitude = Double.NaN
    End Sub

    Private Sub CollectionSiteSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Populate State dropdowns
        Try
            Using cx As New SqlConnection(Database.ConnectionString)
                cx.Open()

                Dim cmd As New SqlCommand("SELECT State FROM State ORDER BY State", cx)
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    ' A blank first entry lets index 0 mean "no state", which btnClear_Click
                    ' restores.
                    ddlState.Items.Add("")
                    While reader.Read()
                        ddlState.Items.Add(reader(0))
                    End While
                End Using
            End Using

            ddlState.SelectedIndex = 0
        Catch ex As Exception
            ' A load failure leaves the state list empty or partial; the form stays usable without
            ' a state filter.
            HandleException("Unable to load Collection Site Search", ex)
        End Try
    End Sub
    
    Private Sub address_Changed() Handles txtZip.TextChanged, ddlState.SelectedIndexChanged, txtCity.TextChanged, txtAddress.TextChanged
        _AddressChanged = True
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ' If the address hasn't changed, don't hit the GEO stuff
            If _AddressChanged Then
                Dim address As String = txtAddress.Text
                Dim city As String = txtCity.Text
                Dim state As Object = ddlState.SelectedItem
                Dim zip As String = txtZip.Text

                ' The selected state is an Object, and concatenation turns the blank first entry
                ' into an empty string, so four empty fields choose the device-location path.
                If String.IsNullOrWhiteSpace(address & city & state & zip) Then
                    Using geoWatcher As New GeoCoordinateWatcher()
                    ' False suppresses the permission prompt, and the wait is capped at one
                    ' second, after which Position may still be unknown.
                    geoWatcher.TryStart(False, TimeSpan.FromMilliseconds(1000))
                    Dim coord As GeoCoordinate = geoWatcher.Position.Location
                    If coord.IsUnknown Then
                        _AddressPosition.Latitude = Double.NaN
                        _AddressPosition.Longitude = Double.NaN
                        MessageError.ShowDialog("Invalid Address", "Your current location could not be obtained.")
                        Exit Sub
                    Else
                        ' The flag is not cleared on this path, so each search reads the device
                        ' location again.
                        _AddressPosition.Latitude = coord.Latitude
                        _AddressPosition.Longitude = coord.Longitude
                    End If
                    End Using
                Else
                    _AddressPosition = GoogleMap.GetLocation(address, city, state, zip, Nothing)
                    ' The flag is cleared even when geocoding returns NaN, so searching again
                    ' without an edit repeats the "could not be found" message without calling the
                    ' service. If GetLocation throws, the flag stays True and the next click
                    ' retries.
                    _AddressChanged = False
                End If
            End If
        Catch ex As GoogleMap.QuotaExceededException
            HandleException("Quota limit reached on Google services.", ex)
            Exit Sub
        Catch ex As Exception
            HandleException("Unable to load search results.", ex)
            Exit Sub
        End Try

        ' A NaN here comes from the geocoder, or from the constructor when no position has been
        ' resolved yet.
        If Double.IsNaN(_AddressPosition.Latitude) Or Double.IsNaN(_AddressPosition.Longitude) Then
            MessageError.ShowDialog("Invalid Address", "The given address could not be found.")
            Exit Sub
        End If

        ' A separate Try block lets a failed query stop the search before any markers are drawn
        ' from a stale or empty grid.
        Try
            _RefreshGridview()
        Catch ex As Exception
            HandleException("Unable to load search results.", ex)
            Exit Sub
        End Try

        Try
            _LoadMarkers()
            ' Zooming comes after the markers so that it applies to the newly centered map.
            mpVendors.ZoomToRadius(valRadius.Value, 10)
        Catch ex As Exception
            HandleException("Error while setting markers.", ex)
        End Try
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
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

        ' 50 miles is the default radius.
        valRadius.Value = 50

        gvVendors.Rows.Clear()
        mpVendors.ClearMarkers()
    End Sub
    
    Private Sub gvVendors_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvVendors.CellClick
        ' A RowIndex of -1 is the header row, which has no vendor.
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row As DataGridViewRow = gvVendors.Rows(e.RowIndex)
            Dim vendorId As Integer = row.Cells(0).Value
            mpVendors.CenterMarker(vendorId)
        Catch ex As Exception
            HandleException("Unable to center location on map.", ex)
        End Try
    End Sub

    Private Sub gvVendors_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvVendors.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row As DataGridViewRow = gvVendors.Rows(e.RowIndex)
            Dim vendorId As Integer = row.Cells("colId").Value
            VendorEntry.ShowModal(Me)
            VendorEntry.LoadVendor(vendorId)
        Catch ex As Exception
            HandleException("Error opening Vendor.", ex)
        End Try
    End Sub
    
    ''' <summary>
    ''' When either value is DBNull, both are compared as strings with null treated as "", so a null
    ''' distance sorts before "5" in ascending order. When both values are present, the grid's
    ''' default comparison is used.
    ''' </summary>
    Private Sub gvVendors_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) Handles gvVendors.SortCompare
        ' Don't show errors for null values
        Dim isnull1 As Boolean = IsDBNull(e.CellValue1)
        Dim isnull2 As Boolean = IsDBNull(e.CellValue2)
        If isnull1 Or isnull2 Then
            Dim val1 As String = If(isnull1, "", e.CellValue1.ToString())
            Dim val2 As String = If(isnull2, "", e.CellValue2.ToString())
            e.SortResult = val1.CompareTo(val2)
            e.Handled = True
        End If
    End Sub
    
    Private Sub mpVendors_MapLoaded() Handles mpVendors.MapLoaded
        mpVendors.CenterMap()
    End Sub
    
    Private Sub mpVendors_MarkerClicked(camsId As Integer) Handles mpVendors.MarkerClicked
        ' Select the vendor within the gridview
        gvVendors.ClearSelection()
        For Each row As DataGridViewRow In gvVendors.Rows
            Dim id = row.Cells("colId").Value
            ' Only the first matching row is selected; ClearSelection runs first so that only one
            ' row is highlighted.
            If id = camsId Then
                row.Selected = True
                Exit For
            End If
        Next
    End Sub
    
    Private Sub _RefreshGridview()
        ' Convert to meters
        Dim radiusM As Double = valRadius.Value * 1609.34
        
        ' Meters per degree of latitude and longitude at the given latitude
        Dim lat = Math.PI / 180 * _AddressPosition.Latitude   ' Latitude in radians

        ' These terms form a cosine series giving meters per degree of latitude at the search
        ' latitude: about 110574 m at the equator.
        Dim w1 As Double = 111132.92     ' meters per degree latitude
        Dim w2 As Double = -559.82       ' 2nd order correction minor
        Dim w3 As Double = 1.175         ' 3rd order           tiny
        Dim w4 As Double = -0.0023       ' 4th order           small
        ' For the default 50 miles (80467 m) at latitude 0, this gives 80467 / 110574.27 ≈ 0.7277
        ' degrees.
        Dim radiusLat As Double = radiusM / (w1 + w2 * Math.Cos(2 * lat) + w3 * Math.Cos(4 * lat) + w4 * Math.Cos(6 * lat))
        
        ' Meters per degree of longitude shrink with cos(lat); at latitude 0 the sum is 111319.458
        ' m.
        Dim m1 = 111412.84 * Math.Cos(lat) ' Longitude calculations
        Dim m2 = -93.5 * Math.Cos(3 * lat) ' Longitude calculations
        Dim m3 = 0.118 * Math.Cos(5 * lat) ' Longitude calculations
        ' At latitude 0 with 50 miles this gives 80467 / 111319.458 ≈ 0.7228 degrees. The SQL uses
        ' it with radiusLat to bound a box around the point.
        Dim radiusLong As Double = radiusM / (m1 + m2 + m3)
        
        ' Clear current rows in the gridview
        gvVendors.Rows.Clear()

        ' Rows are collected first and added in one AddRange call. Because the grid was cleared
        ' above, a failing query leaves it empty.
        Dim rows As New List(Of DataGridViewRow)
        Using cx As New SqlConnection(Database.ConnectionString)
            cx.Open()

            ' Filter by form values
            Dim cmd As New SqlCommand("
                SELECT ID,Name,Address1,City,State,Zip,Phone1,Latitude,Longitude,
                    FORMAT(CAST(TimeOpen AS DateTime),'h:mm tt')+' - '+FORMAT(CAST(TimeClosed AS DateTime),'h:mm tt') [Hours]
                FROM Vendor WHERE ISNULL(ExcludeFromSearch,0)=0
                    AND (LEN(@name)=0 OR Name LIKE '%'+@name+'%')
                    AND ((@inPPN=0 AND @inPSC=0 AND @inNetwork=0 AND @outOfNetwork=0 AND ISNULL(DOTDrugTestNetwork,'')='')
                        OR (@inPPN=1 AND DOTDrugTestNetwork='PPN')
                        OR (@inPSC=1 AND DOTDrugTestNetwork='PSC')
                        OR (@inNetwork=1 AND DOTDrugTestNetwork='In Network')
                        OR (@outOfNetwork=1 AND DOTDrugTestNetwork='Out of Network'))
                    AND (@breathAlcoholTesting=0 OR BreathAlcoholTesting=1)
                    AND (@dotPhysicalExams=0 OR DotPhysicalExams=1)
                    AND (@afterHoursTesting=0 OR AfterHoursTesting=1)
                    AND (@onSiteTesting=0 OR OnSiteTesting=1)
                    AND (@eCCF=0 OR ECCF=1)
                    AND (@formBox=0 OR FormBox=1)
                    AND (@truckTrailerParkingAvailable=0 OR TruckTrailerParkingAvailable=1)
                    AND ABS(Latitude-@latitude) <= @radiusLat       -- Pulls from a square area
                    AND ABS(Longitude-@longitude) <= @radiusLong    -- We can more easily filter a circle in VB
                ORDER BY ID", cx)
            ' An empty trimmed name matches every vendor. An unchecked service box removes that
            ' condition, and a checked one requires the flag. If all four network boxes are
            ' unchecked, only vendors with no network match; otherwise a vendor matches if any
            ' checked network matches, and vendors with no network drop out.
            cmd.Parameters.AddRange({
                New SqlParameter("name", SqlDbType.VarChar) With {.Value = txtName.Text.Trim},
                New SqlParameter("inPPN", SqlDbType.Bit) With {.Value = chkPPN.Checked},
                New SqlParameter("inPSC", SqlDbType.Bit) With {.Value = chkPSC.Checked},
                New SqlParameter("inNetwork", SqlDbType.Bit) With {.Value = chkInNetwork.Checked},
                New SqlParameter("outOfNetwork", SqlDbType.Bit) With {.Value = chkOutOfNetwork.Checked},
                New SqlParameter("breathAlcoholTesting", SqlDbType.Bit) With {.Value = chkBreathAlcoholTesting.Checked},
                New SqlParameter("dotPhysicalExams", SqlDbType.Bit) With {.Value = chkDOTPhysicalExams.Checked},
                New SqlParameter("afterHoursTesting", SqlDbType.Bit) With {.Value = chkAfterHoursTesting.Checked},
                New SqlParameter("onSiteTesting", SqlDbType.Bit) With {.Value = chkOnSiteTesting.Checked},
                New SqlParameter("eCCF", SqlDbType.Bit) With {.Value = chkECCF.Checked},
                New SqlParameter("formBox", SqlDbType.Bit) With {.Value = chkFormBox.Checked},
                New SqlParameter("truckTrailerParkingAvailable", SqlDbType.Bit) With {.Value = chkTruckTrailerParkingAvailable.Checked},
                New SqlParameter("latitude", SqlDbType.Float) With {.Value = _AddressPosition.Latitude},
                New SqlParameter("longitude", SqlDbType.Float) With {.Value = _AddressPosition.Longitude},
                New SqlParameter("radiusLat", SqlDbType.Float) With {.Value = radiusLat},
                New SqlParameter("radiusLong", SqlDbType.Float) With {.Value = radiusLong}
                })

            ' Open reader and calc dist from given point
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            ' The box from the query still includes its corners, so each row's real distance is
            ' computed and checked against the radius.
            While reader.Read()
                Dim vendorLatitude As Double = ToDouble(reader("Latitude"))
                Dim vendorLongitude As Double = ToDouble(reader("Longitude"))

                ' Both scale factors below use the search latitude, not the vendor's, which treats
                ' the small area as flat.
                Dim dLat As Double = Math.Abs(vendorLatitude - _AddressPosition.Latitude)  ' Difference in latitudes
                Dim dLong As Double = Math.Abs(vendorLongitude - _AddressPosition.Longitude)  ' Difference in longitudes

                ' This converts the degree differences to meters, for example 0.5 degrees of
                ' latitude at the equator ≈ 55287 m.
                Dim x As Double = dLat * (w1 + w2 * Math.Cos(2 * lat) + w3 * Math.Cos(4 * lat) + w4 * Math.Cos(6 * lat))
                Dim y As Double = dLong * (m1 + m2 + m3)

                ' Pythagoras on the two meter offsets gives the straight-line distance, which is
                ' then converted back to miles with the same 1609.34 factor.
                Dim distance_m As Double = Math.Sqrt(x * x + y * y)
                Dim distance_mi As Double = distance_m / 1609.34

                ' If our calculation isn't within the radius, skip it
                If distance_mi > valRadius.Value Then
                    ' A vendor near the box corner, such as 0.7 degrees off in both directions at
                    ' the equator, passes the SQL filter but lies about 68 miles away, so it is
                    ' dropped here.
                    Continue While
                End If

                Dim row As New DataGridViewRow()
                ' A NaN distance is stored as an empty string so that the cell shows blank.
                row.CreateCells(gvVendors, {
                    reader("ID"), If(Double.IsNaN(distance_mi), "", distance_mi),
                    reader("Name"), reader("Address1"), reader("City"), reader("State"), reader("Zip"), reader("Phone1"),
                    reader("Latitude"), reader("Longitude")
                    })
                rows.Add(row)
            End While
        End Using

        gvVendors.Rows.AddRange(rows.ToArray)
        gvVendors.AutoResizeCells(True)
        ' Sorting by distance means the nearest vendor is listed first, and SortCompare handles
        ' any cells that hold DBNull.
        gvVendors.Sort(colDistance, ComponentModel.ListSortDirection.Ascending)
    End Sub
    
    Private Sub _LoadMarkers()
        ' Clear existing markers
        mpVendors.ClearMarkers()

        ' Load markers from gridview
        For Each row As DataGridViewRow In gvVendors.Rows
            ' The grid is the only source for markers, so the markers always match the rows that
            ' passed the radius check.
            Dim vendorId As Integer = row.Cells("colId").Value
            Dim name As String = row.Cells("colName").Value
            Dim latitude As Object = row.Cells("colLatitude").Value
            Dim longitude As Object = row.Cells("colLongitude").Value

            ' Rows at or above these bounds get no marker but remain in the grid.
            If latitude >= 91 Then Continue For
            If longitude >= 181 Then Continue For

            mpVendors.AddMarker(name, latitude, longitude, vendorId)
        Next

        ' Load Address Marker
        mpVendors.AddCenterMarker(_AddressPosition.Latitude, _AddressPosition.Longitude)
        ' The search point gets its own marker and becomes the map center, whether it came from
        ' geocoding or from the device location.
        mpVendors.CenterMap(_AddressPosition.Latitude, _AddressPosition.Longitude)
    End Sub

    Private Sub address_Changed(sender As Object, e As EventArgs) Handles txtZip.TextChanged, ddlState.SelectedIndexChanged, txtCity.TextChanged, txtAddress.TextChanged

    End Sub
End Class
