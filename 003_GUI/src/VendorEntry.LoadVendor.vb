' Fills the vendor drop-down from the Vendor table in name order, then shows one vendor by
' selecting its entry there and copying its row into the form's controls. LoadVendor reads the row
' by its ID and matches each column name to a control named with a txt, chk, cmb or ddl prefix.
' After the row it loads the accounts and clears NotSaved.
Imports System.Data.SqlClient
Imports Logic

Partial Public Class VendorEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds ddlVendor with one ListItem per Vendor row, Name as text and ID as value; any error
    ''' is shown in a message box, and the connection is closed in Finally either way.
    ''' </summary>
    Private Sub LoadVendors()
        Dim cmdTemp As New SqlCommand

        Dim dataReader As SqlDataReader
        Dim conn As New SqlConnection(Database.ConnectionString)
        Try


            Cursor.Current = Cursors.WaitCursor
            ' Clearing first keeps repeated calls from adding each vendor twice.
            ddlVendor.Items.Clear()

            'this database connection
            cmdTemp.Connection = conn
            conn.Open()

            cmdTemp.CommandText = "SELECT ID,Name FROM Vendor ORDER BY Name"
            dataReader = cmdTemp.ExecuteReader

            Do While dataReader.Read

                ddlVendor.Items.Add(New ListItem(CStr(dataReader("Name")), CInt(dataReader("ID"))))

            Loop
            dataReader.Close()

            Cursor.Current = Cursors.Default

        Catch ex As Exception

            MessageBox.Show(ex.ToString)
        Finally


            conn.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Shows the vendor of the given ID (the vendor search and the contract's vendor list call it): the vendor is chosen
    ''' in the vendor list and its row's columns fill the boxes named after them (txt/chk/cmb/ddl + column).
    ''' </summary>
    Public Sub LoadVendor(ByVal vendorId As String)
        _LoadLists()
        _vendor = New Logic.Vendor(CInt(vendorId))
        For Each item As ListItem In ddlVendor.Items
            ' If no list entry has this vendor's ID, the drop-down keeps its previous selection.
            If item.Value = _vendor.id Then ddlVendor.SelectedItem = item
        Next
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand("SELECT * FROM Vendor WHERE ID=@ID", conn)
            cmd.Parameters.AddWithValue("@ID", _vendor.id)
            conn.Open()
            Using reader = cmd.ExecuteReader()
                If reader.Read() Then
                    For i = 0 To reader.FieldCount - 1
                        ' Every prefix is tried, so a column named Name fills txtName, chkName,
                        ' cmbName and ddlName where they exist; Find searches nested containers
                        ' and only its first match is set.
                        For Each prefix In {"txt", "chk", "cmb", "ddl"}
                            Dim found = Controls.Find(prefix & reader.GetName(i), True)
                            If found.Length = 0 Then Continue For
                            ' A NULL bit leaves the check box unchecked; NULL or empty text sets
                            ' Text to Nothing.
                            If TypeOf found(0) Is CheckBox Then DirectCast(found(0), CheckBox).Checked = Not IsDBNull(reader(i)) AndAlso CBool(reader(i)) Else found(0).Text = If(IsDBNull(reader(i)) OrElse CStr(reader(i)) = "", Nothing, CStr(reader(i)))
                        Next
                    Next
                End If
            End Using
        End Using
        _LoadAccounts()
        ' Set after the controls are filled, so loading a vendor leaves it marked as saved.
        NotSaved = False
    End Sub
End Class
