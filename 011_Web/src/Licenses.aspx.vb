' Maps the current license's six fields to columns of the application row, and the other licenses
' to a grid of number and state rows.
Imports System.Data

''' <summary>
''' Application step "Licenses": the current driver's license and the other licenses held.
''' </summary>
Public Class Licenses
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("license1Number", txtLicense1Number)
        Field("license1State", txtLicense1State)
        Field("license1Class", txtLicense1Class)
        Field("license1Expiration", dtLicense1Expiration, SqlDbType.DateTime)
        Field("license1Endorsements", txtLicense1Endorsements)
        Field("license1Restrictions", txtLicense1Restrictions)
        ' The RowField calls below map columns of the licenses table, not of the application row.
        Rows("web_DriverApplicationLicenses", gvRows)
        RowField("Number", txtNumberRow)
        RowField("State", txtStateRow)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub
End Class
