Imports System.Data

''' <summary>
''' Application step "Certificate of Violations": whether the applicant had violations, the license, each violation and the signature.
''' </summary>
Public Class ViolationsCertificate
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("ViolationsCertHasViolations", ynViolationsCertHasViolations, SqlDbType.Bit)
        Field("ViolationsCertLicenseNumber", txtViolationsCertLicenseNumber)
        Field("ViolationsCertLicenseState", txtViolationsCertLicenseState)
        Field("ViolationsCertSignatureId", sigViolationsCertSignatureId, SqlDbType.BigInt)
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
