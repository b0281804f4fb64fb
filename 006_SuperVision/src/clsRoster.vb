' Builds a CSV driver roster from RosterEntries, uploads it over SFTP and logs the uploaded text
' to the database. PushUpdates drives the flow: _GenerateRoster filters entries and has each
' remaining one write its row, _PushRoster uploads the text under a timestamped name, then
' _SaveToDB records it. Entries failing a date check are left out and collected in SkippedEntries
' with an ErrorMessage.
Imports System.Data.SqlClient
Imports System.IO
Imports Renci.SshNet

Public Class RosterSyncTo

	Public Property RosterEntries As New List(Of RosterEntry)
	Public Property SkippedEntries As New List(Of RosterEntry)

	Public Sub New(ByVal AccountNumber As String, ByVal Host As String, ByVal Username As String, ByVal Password As String)
		_accountno = AccountNumber
		_host = Host
		_username = Username
		_password = Password
	End Sub

	Public Sub PushUpdates()
		Dim sRoster As String = _GenerateRoster()

		Using oClient As New SftpClient(_host, My.Settings.SftpPort, _username, _password)
			AddHandler oClient.HostKeyReceived, AddressOf SftpHostKey.Check
			oClient.Connect()
			' If the upload throws, _SaveToDB is skipped and the client is still disposed, so the
			' log records only rosters whose upload returned.
			_PushRoster(oClient, sRoster)
			_SaveToDB(sRoster)
		End Using
	End Sub

	Private Sub _SaveToDB(ByVal content As String)
		Try
			Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
				conn.Open()
				Dim cmd As New SqlCommand("INSERT INTO SuperVision_RosterLog (RosterDate,RosterData) VALUES (GETDATE(),@RosterData)", conn)
				cmd.Parameters.AddWithValue("RosterData", content)
				cmd.ExecuteNonQuery()
			End Using
		Catch ex As Exception
			Throw
		End Try
	End Sub

	Private Function _GenerateRoster() As String
		Dim oContent As New Text.StringBuilder()
		oContent.AppendLine("Clientid ,State,Lic#,First Name,Middle Name,Last Name,DOB,Division Names,Division Tags,Driver Reference Number,CDL Driver,Last MVR Date,SSN,Postal Code,Work Start Date,Custom Date 1")
		' The first failing check sets the message; SkippedEntries is not cleared here, so a
		' second call appends the same entries again.
		For Each ro As RosterEntry In RosterEntries
			' Make sure DOB date is valid
			If ro.DOB >= #9/9/9998# Then
				ro.ErrorMessage = "DOB is invalid"
				SkippedEntries.Add(ro)
				Continue For
			End If

			' Make sure DOB isn't in future
			If ro.DOB > Today Then
				ro.ErrorMessage = "DOB is in the future"
				SkippedEntries.Add(ro)
				Continue For
			End If

			' Make sure MVR Date isn't in future
			If ro.LastMVRDate < #9/9/9998# AndAlso ro.LastMVRDate > Today Then
				ro.ErrorMessage = "Last MVR date is in the future"
				SkippedEntries.Add(ro)
				Continue For
			End If

			ro.Write(oContent)
		Next

		Return oContent.ToString()
	End Function

	Private Sub _PushRoster(ByVal sftp As SftpClient, ByVal content As String)
		' The name is the account number, a dot, a 14-digit local timestamp to the second, then
		' .csv, so two pushes for one account within a second share a name.
		Dim sFilename As String = String.Concat(_accountno, ".", Now.ToString("yyyyMMddHHmmss"), ".csv")

		Using oMS As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(content))
			sftp.UploadFile(oMS, String.Concat("/incoming/", sFilename))
		End Using
	End Sub

	Private _accountno As String
	Private _host As String
	Private _username As String
	Private _password As String

End Class

Public Class RosterEntry
	Public Property ClientId As String
	Public Property State As String
	Public Property LicenseNumber As String
	Public Property FirstName As String
	Public Property MiddleName As String
	Public Property LastName As String
	Public Property DOB As Date
	Public Property DivisionNames As String
	Public Property DivisionTags As String
	Public Property DriverReferenceNumber As String
	Public Property CDLDriver As Boolean
	Public Property LastMVRDate As Date?
	Public Property SSN As String
	Public Property PostalCode As String
	Public Property WorkStartDate As Date?
	Public Property CustomDate1 As Date?
	Public Property ErrorMessage As String

	Public Sub Write(ByVal sb As Text.StringBuilder)
		Dim sSSN As String = If(SSN, "").Replace("-", "") ' Send without hyphens
		' Padding before cutting keeps Substring from throwing: "12345-6789" gives "12345", and an
		' empty value becomes five spaces, written as an empty column.
		Dim sPostalCode As String = If(PostalCode, "").PadRight(10).Substring(0, 5) ' Only 5-digit zip codes

		_WriteColumn(sb, ClientId)
		_WriteColumn(sb, State)
		_WriteColumn(sb, LicenseNumber)
		_WriteColumn(sb, FirstName)
		_WriteColumn(sb, MiddleName)
		_WriteColumn(sb, LastName)
		_WriteColumn(sb, DOB)
		_WriteColumn(sb, DivisionNames)
		_WriteColumn(sb, DivisionTags)
		_WriteColumn(sb, DriverReferenceNumber)
		_WriteColumn(sb, CDLDriver)
		_WriteColumn(sb, LastMVRDate)
		_WriteColumn(sb, sSSN)
		_WriteColumn(sb, sPostalCode)
		_WriteColumn(sb, WorkStartDate)
		_WriteColumn(sb, CustomDate1)
		sb.Length -= 1 ' no comma after the last column, as in the header
		sb.AppendLine()
	End Sub

	''' <summary>
	''' A non-blank value is quoted with inner quotes doubled, so Jo"e becomes "Jo""e"; every field
	''' ends with a comma, which is why Write trims exactly one character.
	''' </summary>
	Private Sub _WriteColumn(ByVal sb As Text.StringBuilder, ByVal value As String)
		If String.IsNullOrWhiteSpace(value) Then
			sb.Append(",")
		Else
			sb.Append("""" & value.Replace("""", """""") & """,")
		End If
	End Sub

	Private Sub _WriteColumn(ByVal sb As Text.StringBuilder, ByVal value As Boolean)
		_WriteColumn(sb, If(value, "yes", "no"))
	End Sub

	Private Sub _WriteColumn(ByVal sb As Text.StringBuilder, ByVal value As Date?)
		' Values on or after 9/9/9998 are written empty, matching the cutoff _GenerateRoster
		' applies to DOB.
		If value.HasValue AndAlso value.Value < #9/9/9998# Then
			_WriteColumn(sb, value.Value.ToString("MM/dd/yyyy"))
		Else
			_WriteColumn(sb, "")
		End If
	End Sub

	Private Sub _WriteColumn(ByVal sb As Text.StringBuilder, ByVal value As Integer)
		_WriteColumn(sb, CStr(value))
	End Sub
End Class
