Imports System.Data

''' <summary>
''' Application step "Driving Experience": the years of driving experience per kind of vehicle.
''' </summary>
Public Class DrivingExperience
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Rows("web_DriverApplicationVehicles", gvRows)
        RowField("Years", txtYearsRow, SqlDbType.Float)
        RowField("RequiredCDL", chkRequiredCDLRow, SqlDbType.Bit)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub
End Class
