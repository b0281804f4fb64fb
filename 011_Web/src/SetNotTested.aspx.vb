' Marks a drug and alcohol test as not tested with a posted reason, after confirming that the
' signed-in client has access to the test's contract, and saves it tagged with that client's
' username.
Imports Logic

Public Class SetNotTested
    Inherits InternalAPIBase

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim testId = Conversion.ToInteger(Request.Form("testId"))
            Dim reason = Conversion.ToString(Request.Form("reason"))
            Dim test As New DrugAlcoholTest(testId)

            ' Access is checked against the contract stored on the loaded test, not against any
            ' posted value.
            VerifyContractAccess(test.contractID)

            test.status = "Not Tested"
            ' The reason goes before the existing notes: reason "Absent" with notes "X" gives
            ' "Reason Not Being Tested: Absent", a blank line, then "X".
            test.notes = "Reason Not Being Tested: " & reason & vbCrLf & vbCrLf & test.notes
            test.Save("[web: " & CurrentClient.username & "]")

            RespondSuccess()
        Catch szex As System.Threading.ThreadAbortException
        Catch ex As Exception
            RespondError(ex)
        End Try
    End Sub

End Class
