Imports Xunit
Imports System.Data.SqlClient

' The database stand-in on this machine (AutoSync's connection string); values go in as parameters @p0, @p1, ...
Module Db
    Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using conn As New SqlConnection(AutoSync.My.MySettings.Default.ConnectionString)
            conn.Open()
            Dim cmd As New SqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' INSERT ... and the new row's ID
    Function Insert(sql As String, ParamArray values() As Object) As Long
        Return CLng(Scalar(sql & "; SELECT @@IDENTITY", values))
    End Function

    ' The company row's SuperVision settings the jobs read at start (as Database/05-automation.sql sets them)
    Sub CompanyReady()
        Scalar("UPDATE Company SET SuperVisionSyncFromTime = ISNULL(SuperVisionSyncFromTime, '2000-01-01'), SuperVisionSyncToTime = ISNULL(SuperVisionSyncToTime, '2000-01-01'),
            SuperVisionWebLogin = 'obdavio', SuperVisionWebPassword = 'obdavio', SuperVisionWebDestination = 'http://127.0.0.1:8081/'")
    End Sub

    ' One job run by name through the engine, as "Run Selected" does; the log lines it wrote
    Function Run(item As String) As List(Of String)
        Dim log As New List(Of String)
        CompanyReady()
        Dim engine As New AutoSync.Engine
        AddHandler engine.LogEntryAdded, Sub(text) log.Add(text)
        engine.Initialize("NO")
        engine.RunItem(item)
        Return log
    End Function

    Function Unique() As Integer
        Return CInt(DateTime.Now.Ticks Mod 900000000) + 100000
    End Function

    ' A LiveMVR contract with a driver who has an MVR release form
    Function LiveMvrDriver(clientId As Integer, state As String, ByRef contractId As Long) As Long
        contractId = Insert("INSERT INTO ServiceContract (CustomerID, Status, SuperVisionClientId) VALUES (1, 'Active', @p0)", clientId)
        Insert("INSERT INTO ContractServiceMap (ServiceContractID, ServiceItemID, Checked) VALUES (@p0, 91, 1)", contractId)
        Return Insert("INSERT INTO Driver (ContractID, FirstName, LastName, DLNumber, DLState, DLClass, DOB, CDL, DocMVRReleaseForm, MVRExpire, Terminated, LiveMVR)
            VALUES (@p0, 'Ann', 'Lee', @p1, @p2, 'A', '1980-03-04', 1, 1, @p3, 0, 1)", contractId, "DL" & clientId, state, Today.AddDays(200))
    End Function
End Module

<CollectionDefinition("database", DisableParallelization:=True)>
Public Class DatabaseCollection
End Class
