Imports System.Data

''' <summary>
''' Application step "Conviction Record": the convictions of the applicant.
''' </summary>
Public Class ConvictionRecord
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Rows("web_DriverApplicationConvictions", gvRows)
        RowField("Date", dtDateRow, SqlDbType.DateTime)
        RowField("State", txtStateRow)
        RowField("Charge", txtChargeRow)
        RowField("Penalty", txtPenaltyRow)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub
End Class
