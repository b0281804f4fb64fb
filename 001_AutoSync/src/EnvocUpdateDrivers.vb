' Keeps the EnvocRoster table in step with the drivers who should be enrolled with a remote API
' reached through EnvocApi. Run compares the roster rows with the eligible drivers in Driver. It
' removes drivers who are no longer eligible and re-enrolls drivers whose license number or DOB
' changed, by removing and then adding them. Each add or remove calls the API first and writes
' EnvocRoster only after that call succeeds, inside its own transaction. Per-driver failures are
' collected and queued as one email row. Initialize must run before GetSyncDelay, which only
' returns the value Initialize cached.
Imports System.Data.SqlClient
Imports Newtonsoft.Json

Public Class EnvocUpdateDrivers : Inherits ServiceBase

	''' <summary>
	''' Seconds between runs, set by Initialize from the Company value, which is in milliseconds.
	''' </summary>
	Private SyncDelay As Integer

    Public Sub New()

    End Sub


	Public Overrides Sub Initialize()
		Using conn As New SqlConnection(My.Settings.ConnectionString)
			conn.Open()
			Dim localCommand As New SqlCommand("SELECT TOP 1 SuperVisionSyncToDelay FROM Company", conn)
			' Example: a stored 300000 gives a delay of 300 seconds.
			SyncDelay = localCommand.ExecuteScalar() / 1000
		End Using
	End Sub

	Public Overrides Function GetSyncDelay() As Integer
		Return SyncDelay
	End Function

	Public Overrides Function Run() As String
		Dim curRoster = GetCurrentRoster()
		Dim targetRoster = GetTargetRoster()
        Dim skippedDrivers As New Dictionary(Of Integer, String)

		' Except is a lazy set difference. With target {1,2,5}, current {1,2,3} and changed {2,3}:
		' toAdd is {5}, toRemove is {3}, needingUpdate is {2}. After the Concat calls, toRemove is
		' {3,2} and toAdd is {5,2}.
		Dim toAdd = targetRoster.Except(curRoster)
		Dim toRemove = curRoster.Except(targetRoster)
		' Drivers already being dropped are excluded here so they are not re-added afterwards.
		Dim needingUpdate = getNeedingUpdated().Except(toRemove)
		toRemove = toRemove.Concat(needingUpdate)
        toAdd = toAdd.Concat(needingUpdate)

        Dim drivers_removed As Integer = 0
        ' Removals run before additions so that a changed driver's old roster row is deleted
        ' before AddDriver inserts the new one.
        For Each driverId In toRemove
            Dim skipMsg = RemoveDriver(driverId)
            If skipMsg Is Nothing Then
                drivers_removed += 1
            Else
                skippedDrivers.Add(driverId, skipMsg)
                ' If removing a changed driver fails, its re-add is dropped as well, so its old
                ' roster row is never paired with a second one.
                toAdd = toAdd.Except({driverId})
            End If
        Next

        Dim drivers_added As Integer = 0
        For Each driverId In toAdd
            Dim skipMsg = AddDriver(driverId)
            If skipMsg Is Nothing Then
                drivers_added += 1
            Else
                skippedDrivers.Add(driverId, skipMsg)
            End If
        Next

        EmailSkipped(skippedDrivers)

        ' The error count is the number of skipped drivers, from both the remove and the add
        ' loops.
        Return "Drivers roster update to Envoc complete. " & drivers_added & " added. " & drivers_removed & " removed. " & skippedDrivers.Count() & " errors."
	End Function

	Private Function GetCurrentRoster() As List(Of Integer)
		Dim roster As New List(Of Integer)
		Using conn As New SqlConnection(My.Settings.ConnectionString)
			conn.Open()
			Dim localCommand As New SqlCommand("SELECT ourDriverId FROM EnvocRoster", conn)
			Dim reader As SqlDataReader = localCommand.ExecuteReader()
			While reader.Read()
				roster.Add(reader(0))
			End While
		End Using
		Return roster
	End Function

	Private Function GetTargetRoster() As List(Of Integer)
		Dim roster As New List(Of Integer)
		Using conn As New SqlConnection(My.Settings.ConnectionString)
			conn.Open()
			' A driver is eligible when all of these hold: the contract is Active and checked for
			' the service item named in the query; the driver is not terminated and has the
			' LiveMVR flag at 1 or null; the driver is either not prequal or is both prequal and
			' DPQHired; and the license state is LA. ISNULL supplies the defaults used for null
			' columns.
			Dim localCommand As New SqlCommand("SELECT d.ID
                FROM Driver d

                -- Where contract is active and enrolled in LiveMVR
                WHERE d.ContractID IN (
	                SELECT mp.ServiceContractID FROM ContractServiceMap mp
	                LEFT JOIN ServiceContract sc ON sc.ID=mp.ServiceContractID
	                WHERE mp.ServiceItemID=(SELECT ID FROM ContractServiceItems WHERE InternalCode='LiveMVR')
	                AND sc.[Status]='Active' AND mp.Checked=1)

                -- And driver is active
                AND ISNULL(d.Terminated,0)=0 AND ISNULL(d.LiveMVR,1)=1
                AND ((ISNULL(d.DPQHired,0)=1 AND ISNULL(d.prequal,0)=1) OR ISNULL(d.prequal,0)=0)

                -- And driver is in LA
                AND d.DLState='LA'
                --AND d.ContractID = 1 -- And contract ID = 1 (for testing)

                ", conn)
			Dim reader As SqlDataReader = localCommand.ExecuteReader()
			While reader.Read()
				roster.Add(reader(0))
			End While
		End Using
		Return roster
	End Function

	Private Function getNeedingUpdated() As List(Of Integer)
		Dim roster As New List(Of Integer)
		Using conn As New SqlConnection(My.Settings.ConnectionString)
			conn.Open()
			' When the Driver row no longer exists, the LEFT JOIN yields NULLs and neither <> test
			' is true, so that row is not returned here. It is already in toRemove because it is
			' absent from the target roster.
			Dim localCommand As New SqlCommand("SELECT r.ourDriverId
                FROM EnvocRoster r LEFT JOIN Driver d ON d.ID=r.ourDriverId
                WHERE r.dlNumber<>d.DLNumber OR r.dob<>d.DOB", conn)
			Dim reader As SqlDataReader = localCommand.ExecuteReader()
			While reader.Read()
				roster.Add(reader(0))
			End While
		End Using
		Return roster
	End Function

	''' <summary>
	''' Returns Nothing on success, or a message explaining why the driver was skipped.
	''' </summary>
	Private Function AddDriver(ByVal driverId As Integer) As String
		Using conn As New SqlConnection(My.Settings.ConnectionString)
			conn.Open()
			Using transaction As SqlTransaction = conn.BeginTransaction()
				Dim dbCommand As New SqlCommand("", conn, transaction)
				dbCommand.Parameters.AddWithValue("driverId", driverId)
				dbCommand.CommandText = "SELECT DLNumber, DOB FROM Driver WHERE id=@driverId"

				Dim dlNumber As String
				Dim dob As DateTime
				Using reader As SqlDataReader = dbCommand.ExecuteReader()
					' Returning inside the Using blocks disposes the transaction without a commit.
					' Nothing has been written at that point.
					If Not reader.Read() Then Return "Driver not found."
					dlNumber = Replace(reader(0), vbCrLf, "")
					dob = Logic.Conversion.ToDate(reader(1))
				End Using
				If String.IsNullOrEmpty(dlNumber) Then Return "Driver's license number is empty."
				' A DOB at or after Logic.DateExtensions.NullDate is treated as not set.
				If dob >= Logic.DateExtensions.NullDate Then Return "Driver's DOB is missing."
				If dob >= Today Then Return "Driver's DOB is invalid."

				Dim lmvr As New EnvocApi()
				Dim response As String = lmvr.addDriver(New EnvocApi.AddDriverRequest With {.dateOfBirth = dob, .driversLicenseNumber = dlNumber, .reasonForRequest = "Motor Carrier"})
				Dim apiResponse = JsonConvert.DeserializeObject(Of EnvocApi.AddDriverResponse)(response)
				' On any API error, the joined messages become the skip reason and no roster row
				' is inserted.
				If apiResponse.errors.Count <> 0 Then
					Return String.Join(vbCrLf, apiResponse.errors)
				End If
				' The same command is reused, so the @driverId parameter added above still binds
				' here.
				dbCommand.CommandText = "INSERT INTO EnvocRoster (envocDriverId,ourDriverId,dlNumber,dob)
                    VALUES (@envocDriverId,@driverId,@dlNumber,@dob)"
				dbCommand.Parameters.AddWithValue("envocDriverId", apiResponse.data.Value.id)
				dbCommand.Parameters.AddWithValue("dlNumber", dlNumber)
				dbCommand.Parameters.AddWithValue("dob", dob)
				dbCommand.ExecuteNonQuery()
				transaction.Commit()
			End Using
		End Using
		Return Nothing
	End Function

	Private Function RemoveDriver(ByVal driverId As Integer) As String
		Using conn As New SqlConnection(My.Settings.ConnectionString)
			conn.Open()
			Using transaction As SqlTransaction = conn.BeginTransaction()
				Dim localCommand As New SqlCommand("", conn, transaction)
				localCommand.Parameters.AddWithValue("driverId", driverId)

				localCommand.CommandText = "SELECT envocDriverId FROM EnvocRoster WHERE ourDriverId=@driverId"
				Dim envocId As Integer = localCommand.ExecuteScalar()
				Dim lmvr As New EnvocApi()
				Dim response As String = lmvr.deleteDriver(envocId)

				' Only an empty or whitespace response counts as success. Any other content is
				' parsed as an error, and the roster row is left in place.
				If Not String.IsNullOrWhiteSpace(response) Then
					Dim parsed = JsonConvert.DeserializeObject(Of EnvocApi.DeleteDriverResponse)(response)
					Return "Envoc returned an error while removing driver: " & parsed.errors.FirstOrDefault()
				End If

				localCommand.CommandText = "DELETE FROM EnvocRoster WHERE ourDriverId=@driverId"
				localCommand.ExecuteNonQuery()
				transaction.Commit()
			End Using
		End Using
		Return Nothing
    End Function

    Sub EmailSkipped(ByVal skippedDrivers As Dictionary(Of Integer, String))
        ' Nothing is queued when every driver succeeded.
        If skippedDrivers.Count = 0 Then Return
        Using conn As New SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim cmdDB As New SqlCommand("", conn)
            Dim emailBodyBuilder As New System.Text.StringBuilder
            emailBodyBuilder.AppendLine("Some drivers were skipped in Envoc sync.")
            emailBodyBuilder.AppendLine()
            cmdDB.CommandText = "SELECT d.ContractID, cust.Name[Client], d.ID[DriverID], d.FirstName, d.LastName
                FROM Driver d
                LEFT JOIN ServiceContract sc ON sc.ID=d.ContractID
                LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE d.ID=@ourDriverId"
            ' The parameter is created once and only its value changes for each skipped driver, so
            ' one command serves the whole loop.
            cmdDB.Parameters.Add("ourDriverId", SqlDbType.BigInt)
            For Each kv In skippedDrivers
                cmdDB.Parameters("ourDriverId").Value = kv.Key
                Using reader = cmdDB.ExecuteReader()
                    ' A skipped driver with no Driver row is left out of the body, although Run
                    ' still counts it as an error.
                    If Not (reader.Read()) Then Continue For
                    emailBodyBuilder.AppendFormat("ContractId={0}, Client={1}, DriverId={2}, FirstName={3}, LastName={4}, Error={5}",
                        reader.Item("ContractId"), reader.Item("Client"), reader.Item("DriverID"), reader.Item("FirstName"), reader.Item("LastName"), kv.Value)
                End Using
            Next
            ' The INSERT...SELECT adds one email row per Company row, with the sender taken from
            ' AutomationServerEmailUser and EmailSent set to 0.
            cmdDB.CommandText = "INSERT INTO AutomationServer_EmailsSent (EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent, AttachmentName, AttachmentData, AttachmentLength)
                SELECT AutomationServerEmailUser, AutomationServerEmailUser, @emailTo, @emailSubject, @emailBody, 0, NULL, NULL, NULL
                FROM Company"
            cmdDB.Parameters.AddRange(
                        {
                            New SqlParameter("emailTo", String.Format("{0}", My.Settings.ClientEmail)),
                            New SqlParameter("emailSubject", "Envoc AutoServ Roster Errors"),
                            New SqlParameter("emailBody", emailBodyBuilder.ToString)
                        })
            cmdDB.ExecuteNonQuery()
        End Using
    End Sub
End Class
