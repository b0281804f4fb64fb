Imports System.Data.SqlClient

''' <summary>
''' Lets the user pick a vendor, listed from the Vendor table when the form loads, and passes the
''' chosen ID to the caller's OnOkay callback. If loading fails, the error is reported and the form
''' closes.
''' </summary>
Public Class VendorSelection

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Delegate Sub OnOkayDelegate(VendorId As Integer)

    Public Property ContractId As Integer = 0

    Public Property OnOkay As OnOkayDelegate = Nothing

    Private Sub VendorSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _RefreshVendors()
        Catch ex As Exception
            Me.HandleException("Unable to load vendors.", ex)
            Me.Close()
        End Try
    End Sub

    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click
        ' OnOkay must be set before Okay is clicked, because it is invoked here without a check
        ' for Nothing.
        OnOkay.Invoke(ddlVendors.SelectedId)
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub _RefreshVendors()
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Dim sql As String = "
                SELECT ID, Name FROM Vendor
                --WHERE ID IN (SELECT VendorID FROM VendorClient WHERE ContractID=@contractId)
                ORDER BY Name, ID"
            Dim command As New SqlCommand(sql, connection)
            ' The active query never uses this parameter, so every vendor is listed, sorted by
            ' name and then by ID.
            command.Parameters.AddWithValue("contractId", ContractId)
            Dim dataReader As SqlDataReader = command.ExecuteReader()

            While dataReader.Read()
                ddlVendors.AddItem(CInt(dataReader(0)), CStr(dataReader(1)))
            End While
        End Using
    End Sub

End Class
