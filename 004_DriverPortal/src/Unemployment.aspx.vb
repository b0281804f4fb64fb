' Keeps the periods of unemployment as rows of web_DriverApplicationUnemployment, shown in gvRows,
' each with a DateTime start, a DateTime end and a comment; Add hands the row being entered to the
' base AddRow.
Imports System.Data

''' <summary>
''' Application step "Unemployment": the periods of unemployment.
''' </summary>
Public Class Unemployment
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Rows("web_DriverApplicationUnemployment", gvRows)
        RowField("StartDate", dtStartDateRow, SqlDbType.DateTime)
        RowField("EndDate", dtEndDateRow, SqlDbType.DateTime)
        RowField("Comments", txtCommentsRow)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddRow()
    End Sub
End Class
