Imports System.Data

''' <summary>
''' Application step "Traffic Violations": whether the applicant had violations, the license they were issued against, and each violation.
''' </summary>
Public Class TrafficViolations
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("ViolationsCertHasViolations", ynViolationsCertHasViolations, SqlDbType.Bit)
        Field("ViolationsCertLicenseNumber", txtViolationsCertLicenseNumber)
        Field("ViolationsCertLicenseState", txtViolationsCertLicenseState)
        Rows("web_DriverApplicationViolations", gvRows)
        RowField("ViolationDate", dtViolationDateRow, SqlDbType.DateTime)
        RowField("Offense", txtOffenseRow)
        RowField("Location", txtLocationRow)
        RowField("VehicleType", txtVehicleTypeRow)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub
End Class
