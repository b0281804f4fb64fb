Imports SuperVision
Imports Xunit

' Against the SuperVision order stand-in on this machine (.ci/services.d/31-supervision-orders.sh).
Public Class ProductRequestTests

    Private Shared Function Order(licenseNumber As String) As ProductRequest
        Return New ProductRequest With {
            .username = "fleet", .password = "secret",
            .requestDetails = New ProductRequest.RequestDetailsFormat With {
                .requestClientData = New ProductRequest.RequestClientDataFormat With {.clientID = 5150},
                .requestDriverData = New List(Of ProductRequest.RequestDriverDataFormat) From {
                    New ProductRequest.RequestDriverDataFormat With {
                        .licenseNumber = licenseNumber, .licenseState = "TX", .cdlStatus = "Y", .reportType = "3",
                        .firstName = "Ann", .lastName = "Lee", .birthDate = #3/4/1980#, .quoteback = "314", .requestedClientID = 77}}}}
    End Function

    <Fact>
    Public Sub AcceptedOrderEchoesQuotebackAndGetsAReference()
        Dim response = Order("D1234567").Send()
        Assert.Equal("Success", response.requestStatus)
        Assert.Equal("314", response.quoteback)
        Assert.False(String.IsNullOrEmpty(response.externalReference))
        Assert.True(response.timeStamp.HasValue)
    End Sub

    <Fact>
    Public Sub RefusedOrderIsReadFromTheErrorResponse()
        Dim response = Order(Nothing).Send()
        Assert.Equal("Error", response.requestStatus)
        Assert.Contains(response.responseErrors, Function(e) e.errorDescription.Contains("licenseNumber"))
    End Sub

End Class
