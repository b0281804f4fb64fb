' Two map windows built on the GoogleMap control, both using the API key from the settings.
' MapBuilder waits for the map's MapLoaded event, then geocodes the customer address of every
' active ServiceContract one at a time. It adds a marker for each address that resolves and
' reports the count. GmapTest geocodes one address typed into its top bar and centres a single
' marker on it.
Imports Logic

'The Google map screens of the Service Contracts and Dev menus (the GoogleMap control shows the markers and geocodes).
Public Class MapBuilder
    Inherits Form
    Friend WithEvents map As New GoogleMap With {.Dock = DockStyle.Fill}
    Friend lblStatus As New Label With {.Dock = DockStyle.Bottom, .Height = 24}

    Public Sub New()
        Text = "Google Map Builder"
        Size = New Size(900, 600)
        map.APIKey = My.Settings.GMapsAPIKey
        Controls.Add(map)
        Controls.Add(lblStatus)
    End Sub

    'A marker for each active contract's client at its geocoded address.
    Private Sub map_MapLoaded() Handles map.MapLoaded
        Try
            ' Cleared first so a repeated MapLoaded does not leave duplicate markers.
            map.ClearMarkers()
            Dim placed = 0
            For Each row As DataRow In GridScreen.Query("SELECT ServiceContract.ID, Customer.Name, Customer.Address1, Customer.City, Customer.State, Customer.Zip FROM ServiceContract" &
                                                        " JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ServiceContract.Status='Active' ORDER BY Customer.Name").Rows
                ' One geocoding request per contract row, finished before the next row is read.
                Dim position = GoogleMap.GetLocation(Conversion.ToString(row("Address1")), Conversion.ToString(row("City")), Conversion.ToString(row("State")), Conversion.ToString(row("Zip")), map.APIKey)
                ' A NaN latitude marks an address that did not geocode; the row is skipped and not
                ' counted, e.g. 10 contracts with 2 unresolved report 8.
                If Double.IsNaN(position.Latitude) Then Continue For
                ' The contract ID travels with the marker.
                map.AddMarker(Conversion.ToString(row("Name")), position.Latitude, position.Longitude, Conversion.ToInteger(row("ID")))
                placed += 1
            Next
            map.CenterMap()
            lblStatus.Text = placed & " active contract(s) on the map."
        Catch ex As GoogleMap.QuotaExceededException
            lblStatus.Text = "Geocoding quota exceeded: " & ex.Message
        Catch ex As Exception
            Me.HandleException("Error building the map.", ex)
        End Try
    End Sub
End Class

Public Class GmapTest
    Inherits Form
    Friend WithEvents map As New GoogleMap With {.Dock = DockStyle.Fill}
    Private ReadOnly bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
    Friend txtAddress As New TextBox With {.Width = 200}
    Friend txtCity As New TextBox With {.Width = 120}
    Friend txtState As New TextBox With {.Width = 40}
    Friend txtZip As New TextBox With {.Width = 70}
    Friend WithEvents btnLocate As New Button With {.Text = "Locate", .AutoSize = True}
    Friend lblResult As New Label With {.AutoSize = True, .Margin = New Padding(6, 6, 0, 0)}

    Public Sub New()
        Text = "Map Test"
        Size = New Size(800, 560)
        map.APIKey = My.Settings.GMapsAPIKey
        bar.Controls.AddRange({txtAddress, txtCity, txtState, txtZip, btnLocate, lblResult})
        Controls.Add(map)
        ' The bar is added after the filling map, so it docks first and takes the top strip,
        ' leaving the rest to the map.
        Controls.Add(bar)
    End Sub

    Private Sub btnLocate_Click(sender As Object, e As EventArgs) Handles btnLocate.Click
        Try
            Dim position = GoogleMap.GetLocation(txtAddress.Text, txtCity.Text, txtState.Text, txtZip.Text, map.APIKey)
            If Double.IsNaN(position.Latitude) Then
                lblResult.Text = "Address not found."
                Return
            End If
            lblResult.Text = position.Latitude & ", " & position.Longitude
            ' Old markers are cleared so only the latest address is marked.
            map.ClearMarkers()
            map.AddCenterMarker(position.Latitude, position.Longitude)
            map.CenterMap(position.Latitude, position.Longitude)
        Catch ex As Exception
            Me.HandleException("Error locating the address.", ex)
        End Try
    End Sub
End Class
