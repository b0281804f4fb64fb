Imports System.Data.SqlClient
Imports Logic

Partial Public Class VendorEntry
    Inherits System.Windows.Forms.Form


    Private Sub LoadVendors()
        Dim cmdTemp As New SqlCommand

        Dim dataReader As SqlDataReader
        Dim conn As New SqlConnection(Database.ConnectionString)
        Try


            Cursor.Current = Cursors.WaitCursor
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
End Class
