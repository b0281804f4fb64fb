' Reads one application transfer with its application and the customer names of its source and
' target contracts in a single query, and writes back only the page the driver has reached. The
' source is the transfer's previousContractId, and the target is the application's current
' clientId.
Imports System.Data.SqlClient

''' <summary>
''' A driver's move ("transfer") of an application to another company (table web_DriverMoveApplication): the source
''' is the application's previous contract, the target the contract the application now belongs to.
''' </summary>
Public Class DriverMoveApplicationSummary
    Public Property id As Integer
    Public Property appId As Integer
    Public Property currentPage As String = ""
    Public Property driverAccountId As Integer
    ''' <summary>
    ''' The application's clientId, the contract the application now belongs to.
    ''' </summary>
    Public Property targetId As Integer
    Public Property sourceName As String = ""
    Public Property targetName As String = ""
    ''' <summary>
    ''' True once transferCompleteDate is set; DriverApplicationSummary only looks up transfers for
    ''' which this is False.
    ''' </summary>
    Public Property isComplete As Boolean

    ''' <summary>Loads a transfer; an unknown id throws ArgumentOutOfRangeException.</summary>
    Public Sub New(id As Integer)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' Left joins keep the transfer row even when its application, contract or customer is
            ' missing; those columns then come back null.
            Using cmd As New SqlCommand("SELECT xfer.id, xfer.appId, xfer.currentPage, xfer.transferCompleteDate, app.driverAccountId,
                    app.clientId targetId, cust1.Name sourceName, cust2.Name targetName
                    FROM web_DriverMoveApplication xfer
                    LEFT JOIN web_DriverApplication app ON app.id=xfer.appId
                    LEFT JOIN ServiceContract sc1 ON sc1.ID=xfer.previousContractId
                    LEFT JOIN Customer cust1 ON cust1.ID=sc1.CustomerID
                    LEFT JOIN ServiceContract sc2 ON sc2.ID=app.clientId
                    LEFT JOIN Customer cust2 ON cust2.ID=sc2.CustomerID
                    WHERE xfer.id=@id", cn)
                cmd.Parameters.AddWithValue("id", id)
                Using r = cmd.ExecuteReader()
                    ' The message adds the id, for example "No transfer 42".
                    If Not r.Read() Then Throw New ArgumentOutOfRangeException(NameOf(id), "No transfer " & id)
                    Me.id = Conversion.ToInteger(r("id"))
                    appId = Conversion.ToInteger(r("appId"))
                    currentPage = Conversion.ToString(r("currentPage"))
                    ' Completion is read from whether transferCompleteDate is null, not from its
                    ' value.
                    isComplete = Not IsDBNull(r("transferCompleteDate"))
                    driverAccountId = Conversion.ToInteger(r("driverAccountId"))
                    targetId = Conversion.ToInteger(r("targetId"))
                    sourceName = Conversion.ToString(r("sourceName"))
                    targetName = Conversion.ToString(r("targetName"))
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>Saves the page the driver is on.</summary>
    Public Sub Update()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("UPDATE web_DriverMoveApplication SET currentPage=@page WHERE id=@id", cn)
                ' A Nothing page is stored as an empty string.
                cmd.Parameters.AddWithValue("page", If(currentPage, ""))
                cmd.Parameters.AddWithValue("id", id)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
