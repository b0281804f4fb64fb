' Holds the company's settings in memory and moves them to and from SQL Server by reflection.
' _Load matches the Company row's columns to the public properties by name, converts each value to
' the property's type and remembers the matched properties in _columns; it then fills the twelve
' scores from SafetyScoreSetup through the column map of _ScoreColumns and measures the server's
' clock offset. Save writes back only the remembered columns and the score columns that exist,
' then makes itself the shared cached instance that LoadCached hands out.
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Reflection

''' <summary>
''' The company's settings: the single Company row (each property below is the column of the same name),
''' the safety score setup (SafetyScoreSetup ID 1) and the server's clock offset.
''' New and LoadFresh read the database; LoadCached reads it once. Save/Update write back every column
''' that the Company row has.
''' </summary>
Public Class CompanySettings
    ''' <summary>
    ''' The shared instance: LoadCached creates it on first use, LoadFresh replaces it, and Save
    ''' sets it to the saved object.
    ''' </summary>
    Private Shared _cached As CompanySettings
    ''' <summary>
    ''' The properties that matched a Company column at load time, in column order; Save updates
    ''' exactly these. It stays empty when Company has no row, and then Save skips the Company
    ''' update.
    ''' </summary>
    Private ReadOnly _columns As New List(Of PropertyInfo)
    ''' <summary>
    ''' The 1x1 placeholder made when no logo was loaded; Save compares by reference, so the
    ''' placeholder goes back as NULL instead of as a tiny PNG.
    ''' </summary>
    Private _noLogo As Image

    ''' <summary>One safety score category: its name and its thresholds for general, hazmat and passenger carriers.</summary>
    Public Class SafetyScore
        Public Property name As String = ""
        Public Property general As Double
        Public Property hazmat As Double
        Public Property passenger As Double
        Public Property warninggeneral As Double
        Public Property warninghazmat As Double
        Public Property warningpassenger As Double
    End Class

    Public Property isOBDAVIO As Boolean
    ''' <summary>Server time minus local time; add it to Now for the server's clock.</summary>
    Public Property serverTimeDifference As TimeSpan
    Public Property logo As Image
    Public Property keypressDelay As Integer
    Public Property taxRate As Double
    Public Property filePreviewMaxSize As Integer
    Public Property QBConnectionStringURL As String = ""
    Public Property QBConnectionStringUser As String = ""
    Public Property QBConnectionStringPW As String = ""
    ''' <summary>
    ''' Twelve slots; index i holds the ScoreN columns with N = i + 1, so the count must match the
    ''' loop in _ScoreColumns.
    ''' </summary>
    Public Property scores As SafetyScore() = Enumerable.Range(0, 12).Select(Function(i) New SafetyScore).ToArray()
    Public Property address1 As String = ""
    Public Property automationServerEmailFooter As String = ""
    Public Property automationServerEmailFrom As String = ""
    Public Property automationServerEmailPassword As String = ""
    Public Property automationServerEmailServer As String = ""
    Public Property automationServerEmailServerPort As String = ""
    Public Property automationServerEmailUser As String = ""
    Public Property automationServerEmailUseSSLTLS As Boolean
    Public Property automationServerPoll As Integer
    Public Property city As String = ""
    Public Property dpqCompleteEmailBody As String = ""
    Public Property dpqCompleteEmailFromId As Integer
    Public Property dpqCompleteEmailisHTML As Boolean
    Public Property dpqCompleteEmailSubject As String = ""
    Public Property dpqCompleteSendEmail As Boolean
    Public Property DriverPortalBaseUrl As String = ""
    Public Property drugTestChangedEmailBody As String = ""
    Public Property drugTestChangedEmailBodyNONDOT As String = ""
    Public Property drugTestChangedEmailFromId As Integer
    Public Property drugTestChangedEmailFromIdNONDOT As Integer
    Public Property drugTestChangedEmailisHTML As Boolean
    Public Property drugTestChangedEmailisHTMLNONDOT As Boolean
    Public Property drugTestChangedEmailSubject As String = ""
    Public Property drugTestChangedEmailSubjectNONDOT As String = ""
    Public Property drugTestChangedSendEmail As Boolean
    Public Property drugTestChangedSendEmailNONDOT As Boolean
    Public Property email As String = ""
    Public Property emailClientPortalInviteBody As String = ""
    Public Property emailClientPortalInviteFromId As Integer
    Public Property emailClientPortalInviteisHTML As Boolean
    Public Property emailClientPortalInviteSubject As String = ""
    Public Property emailContractServicesChangedBMSDecreaseBody As String = ""
    Public Property emailContractServicesChangedBMSDecreaseFromId As Integer
    Public Property emailContractServicesChangedBMSDecreaseisHTML As Boolean
    Public Property emailContractServicesChangedBMSDecreaseSubject As String = ""
    Public Property emailContractServicesChangedBMSIncreaseBody As String = ""
    Public Property emailContractServicesChangedBMSIncreaseFromId As Integer
    Public Property emailContractServicesChangedBMSIncreaseisHTML As Boolean
    Public Property emailContractServicesChangedBMSIncreaseSubject As String = ""
    Public Property emailContractServicesChangedBody As String = ""
    Public Property emailContractServicesChangedFromId As Integer
    Public Property emailContractServicesChangedisHTML As Boolean
    Public Property emailContractServicesChangedSubject As String = ""
    Public Property emailDACHEConsentRequestedBody As String = ""
    Public Property emailDACHEConsentRequestedFromId As Integer
    Public Property emailDACHEConsentRequestedisHTML As Boolean
    Public Property emailDACHEConsentRequestedSubject As String = ""
    Public Property emailDACHProhibitedBody As String = ""
    Public Property emailDACHProhibitedFromId As Integer
    Public Property emailDACHProhibitedisHTML As Boolean
    Public Property emailDACHProhibitedSubject As String = ""
    Public Property emailDPQStatusBody As String = ""
    Public Property emailDPQStatusFromId As Integer
    Public Property emailDPQStatusisHTML As Boolean
    Public Property emailDPQStatusSubject As String = ""
    Public Property emailDriverAppLinkBody As String = ""
    Public Property emailDriverAppLinkFromId As Integer
    Public Property emailDriverAppLinkisHTML As Boolean
    Public Property emailDriverAppLinkSubject As String = ""
    Public Property emailDriverTrainingAssignedBody As String = ""
    Public Property emailDriverTrainingAssignedFromId As Integer
    Public Property emailDriverTrainingAssignedisHTML As Boolean
    Public Property emailDriverTrainingAssignedSubject As String = ""
    Public Property emailDriverTrainingCompletedBody As String = ""
    Public Property emailDriverTrainingCompletedFromId As Integer
    Public Property emailDriverTrainingCompletedisHTML As Boolean
    Public Property emailDriverTrainingCompletedSubject As String = ""
    Public Property emailDrugSelectionDetailsBody As String = ""
    Public Property emailDrugSelectionDetailsFromId As Integer
    Public Property emailDrugSelectionDetailsisHTML As Boolean
    Public Property emailDrugSelectionDetailsSubject As String = ""
    Public Property emailDrugSelectionSummaryBody As String = ""
    Public Property emailDrugSelectionSummaryFromId As Integer
    Public Property emailDrugSelectionSummaryisHTML As Boolean
    Public Property emailDrugSelectionSummarySubject As String = ""
    Public Property emailDrugTestScheduledBody As String = ""
    Public Property emailDrugTestScheduledFromId As Integer
    Public Property emailDrugTestScheduledisHTML As Boolean
    Public Property emailDrugTestScheduledSubject As String = ""
    Public Property emailFMCSAAccidentPostedBody As String = ""
    Public Property emailFMCSAAccidentPostedFromId As Integer
    Public Property emailFMCSAAccidentPostedisHTML As Boolean
    Public Property emailFMCSAAccidentPostedSubject As String = ""
    Public Property emailFMCSARoadsideInspPostedBody As String = ""
    Public Property emailFMCSARoadsideInspPostedFromId As Integer
    Public Property emailFMCSARoadsideInspPostedisHTML As Boolean
    Public Property emailFMCSARoadsideInspPostedSubject As String = ""
    Public Property emailFMCSASSPostedBody As String = ""
    Public Property emailFMCSASSPostedFromId As Integer
    Public Property emailFMCSASSPostedisHTML As Boolean
    Public Property emailFMCSASSPostedSubject As String = ""
    Public Property emailHTMLEditorTestBody As String = ""
    Public Property emailHTMLEditorTestFromId As Integer
    Public Property emailHTMLEditorTestisHTML As Boolean
    Public Property emailHTMLEditorTestSubject As String = ""
    Public Property emailNewDriverBody As String = ""
    Public Property emailNewDriverFromId As Integer
    Public Property emailNewDriverisHTML As Boolean
    Public Property emailNewDriverSubject As String = ""
    Public Property emailReassignDriverBody As String = ""
    Public Property emailReassignDriverFromId As Integer
    Public Property emailReassignDriverisHTML As Boolean
    Public Property emailReassignDriverSubject As String = ""
    Public Property emailReassignedDriverBody As String = ""
    Public Property emailReassignedDriverFromId As Integer
    Public Property emailReassignedDriverisHTML As Boolean
    Public Property emailReassignedDriverSubject As String = ""
    Public Property emailSPHRequestBody As String = ""
    Public Property emailSPHRequestFromId As Integer
    Public Property emailSPHRequestisHTML As Boolean
    Public Property emailSPHRequestSubject As String = ""
    Public Property emailSPHResponseReviewBody As String = ""
    Public Property emailSPHResponseReviewFromId As Integer
    Public Property emailSPHResponseReviewisHTML As Boolean
    Public Property emailSPHResponseReviewSubject As String = ""
    Public Property emailVehicleMaintenanceBody As String = ""
    Public Property emailVehicleMaintenanceFromId As Integer
    Public Property emailVehicleMaintenanceisHTML As Boolean
    Public Property emailVehicleMaintenanceSubject As String = ""
    Public Property emailWebAppSubmittedBody As String = ""
    Public Property emailWebAppSubmittedFromId As Integer
    Public Property emailWebAppSubmittedisHTML As Boolean
    Public Property emailWebAppSubmittedSubject As String = ""
    Public Property fax As String = ""
    Public Property logoFilePath As String = ""
    Public Property name As String = ""
    Public Property phone As String = ""
    Public Property state As String = ""
    Public Property WebAppBaseUrl As String = ""
    Public Property website As String = ""
    Public Property zip As String = ""

    ''' <summary>
    ''' Every New reads the database in full; LoadCached shares one instance instead.
    ''' </summary>
    Public Sub New()
        _Load()
    End Sub

    Public Shared Function LoadFresh() As CompanySettings
        _cached = New CompanySettings
        Return _cached
    End Function

    Public Shared Function LoadCached() As CompanySettings
        ' Reads the database only while nothing is cached; otherwise it returns the shared object,
        ' including any unsaved changes callers made to it.
        If _cached Is Nothing Then _cached = New CompanySettings
        Return _cached
    End Function

    Private Sub _Load()
        ' Public writable instance properties keyed case-insensitively, so a column Name fills the
        ' property name. scores and serverTimeDifference are left out, so no Company column can
        ' overwrite them and Save never writes them to Company.
        Dim byName = GetType(CompanySettings).GetProperties(BindingFlags.Public Or BindingFlags.Instance).
            Where(Function(p) p.CanWrite AndAlso p.Name <> "scores" AndAlso p.Name <> "serverTimeDifference").
            ToDictionary(Function(p) p.Name, StringComparer.OrdinalIgnoreCase)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Only the first row returned is read; with no row every property keeps its default.
            Using command As New SqlCommand("SELECT TOP 1 * FROM Company", connection)
                Using reader = command.ExecuteReader()
                    If reader.Read() Then
                        For i = 0 To reader.FieldCount - 1
                            Dim prop As PropertyInfo = Nothing
                            ' Columns without a property are skipped; properties without a column
                            ' keep their defaults and are never written back.
                            If Not byName.TryGetValue(reader.GetName(i), prop) Then Continue For
                            ' Recorded before the value is converted, so a column that holds NULL
                            ' is still written back by Save.
                            _columns.Add(prop)
                            Dim value = reader.GetValue(i)
                            ' The branches cover every type byName can hold: Image, Boolean,
                            ' Integer, Double, and String in the Else. A new property of another
                            ' type, such as Date, would be handed a string and SetValue would
                            ' throw.
                            If prop.PropertyType Is GetType(Image) Then
                                ' Only non-empty bytes become an image; NULL or zero bytes leave
                                ' logo Nothing for the placeholder below. The MemoryStream is not
                                ' disposed because an image from Image.FromStream needs its stream
                                ' open for as long as the image is used.
                                If TypeOf value Is Byte() AndAlso CType(value, Byte()).Length > 0 Then prop.SetValue(Me, Image.FromStream(New MemoryStream(CType(value, Byte()))))
                            ElseIf prop.PropertyType Is GetType(Boolean) Then
                                prop.SetValue(Me, Conversion.ToBoolean(value))
                            ElseIf prop.PropertyType Is GetType(Integer) Then
                                prop.SetValue(Me, Conversion.ToInteger(value))
                            ElseIf prop.PropertyType Is GetType(Double) Then
                                prop.SetValue(Me, Conversion.ToDouble(value))
                            Else
                                prop.SetValue(Me, Conversion.ToString(value))
                            End If
                        Next
                    End If
                End Using
            End Using
            ' Makes logo non-Nothing after loading, whether the row, the column or the bytes were
            ' missing.
            If logo Is Nothing Then
                _noLogo = New Bitmap(1, 1)
                logo = _noLogo
            End If

            Using command As New SqlCommand("SELECT * FROM SafetyScoreSetup WHERE ID=1", connection)
                Using reader = command.ExecuteReader()
                    If reader.Read() Then
                        ' Indexing the reader by a name it lacks throws, so each mapped column is
                        ' checked against the names the query returned.
                        Dim names = Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader.GetName(i)).ToList()
                        For Each pair In _ScoreColumns()
                            ' Example: column Score3Hazmat maps to (2, hazmat), so its value,
                            ' converted by Record.FromDb to Double, goes into scores(2).hazmat.
                            ' Columns absent from the table leave their score fields at the
                            ' defaults.
                            If names.Contains(pair.Key, StringComparer.OrdinalIgnoreCase) Then pair.Value.Item2.SetValue(scores(pair.Value.Item1), Record.FromDb(reader(pair.Key), pair.Value.Item2.PropertyType))
                        Next
                    End If
                End Using
            End Using

            Using command As New SqlCommand("SELECT GETDATE()", connection)
                ' Server minus local: a server time of 10:00:05 against a local 10:00:00 gives +5
                ' seconds. Date.Now is read after the query returns, so the offset also takes in
                ' the round trip.
                serverTimeDifference = CDate(command.ExecuteScalar()) - Date.Now
            End Using
        End Using
    End Sub

    ''' <summary>Writes the settings back (Company row and safety score setup) and makes them the cached ones.</summary>
    Public Sub Save()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Skipped when loading matched no column, since the SET list would then be empty.
            If _columns.Count > 0 Then
                ' Column and parameter share the property's name, for example [taxRate]=@taxRate.
                ' The statement has no WHERE, so it applies to every Company row.
                Using command As New SqlCommand("UPDATE Company SET " & String.Join(", ", _columns.Select(Function(p) "[" & p.Name & "]=@" & p.Name)), connection)
                    For Each prop In _columns
                        Dim value = prop.GetValue(Me)
                        ' A reference test against the placeholder, not a content test: a blank
                        ' image that a caller assigns is still saved as PNG.
                        If value Is _noLogo Then
                            command.Parameters.Add("@" & prop.Name, SqlDbType.VarBinary).Value = DBNull.Value
                        ElseIf TypeOf value Is Image Then
                            Using stream As New MemoryStream()
                                ' Any other image is re-encoded as PNG on each save, whatever
                                ' format it was loaded in.
                                CType(value, Image).Save(stream, Imaging.ImageFormat.Png)
                                command.Parameters.Add("@" & prop.Name, SqlDbType.VarBinary).Value = stream.ToArray()
                            End Using
                        Else
                            ' A Nothing value, such as a string set to Nothing, is sent as NULL;
                            ' AddWithValue infers the SQL type from the value's .NET type.
                            command.Parameters.AddWithValue("@" & prop.Name, If(value, DBNull.Value))
                        End If
                    Next
                    command.ExecuteNonQuery()
                End Using
            End If
            ' Record.Columns supplies the column names SafetyScoreSetup has on this connection.
            Dim columns = Record.Columns(connection, "SafetyScoreSetup")
            ' Keeps only the score columns the table actually has, so a setup table that lacks
            ' some of them still updates.
            Dim scoreColumns = _ScoreColumns().Where(Function(pair) columns.Contains(pair.Key)).ToList()
            ' Parameters are named by position, @s0, @s1 and so on, in the order of the filtered
            ' list.
            Using command As New SqlCommand("UPDATE SafetyScoreSetup SET " & String.Join(", ", scoreColumns.Select(Function(pair, i) "[" & pair.Key & "]=@s" & i)) & " WHERE ID=1", connection)
                For i = 0 To scoreColumns.Count - 1
                    command.Parameters.AddWithValue("s" & i, scoreColumns(i).Value.Item2.GetValue(scores(scoreColumns(i).Value.Item1)))
                Next
                ' With no score columns the SET list is empty and the statement invalid, so it
                ' runs only when at least one column matched.
                If scoreColumns.Count > 0 Then command.ExecuteNonQuery()
            End Using
        End Using
        ' Later LoadCached calls return this object.
        _cached = Me
    End Sub

    ''' <summary>SafetyScoreSetup column -> (score index, SafetyScore property): ScoreN, ScoreNName, ScoreNHazmat, ScoreNPassenger, ScoreNWarning...</summary>
    Private Shared Function _ScoreColumns() As Dictionary(Of String, Tuple(Of Integer, PropertyInfo))
        ' Case-insensitive like byName, so the keys match the table's columns whatever their case.
        Dim result As New Dictionary(Of String, Tuple(Of Integer, PropertyInfo))(StringComparer.OrdinalIgnoreCase)
        ' Column suffix -> SafetyScore property; the empty suffix is the general threshold.
        Dim suffixes As New Dictionary(Of String, String) From {
            {"", "general"}, {"Name", "name"}, {"Hazmat", "hazmat"}, {"Passenger", "passenger"},
            {"Warning", "warninggeneral"}, {"WarningHazmat", "warninghazmat"}, {"WarningPassenger", "warningpassenger"}}
        For i = 0 To 11
            For Each suffix In suffixes
                ' Example: i = 0 with WarningHazmat gives the key Score1WarningHazmat -> (0,
                ' warninghazmat); 12 indices times 7 suffixes make 84 keys.
                result("Score" & (i + 1) & suffix.Key) = Tuple.Create(i, GetType(SafetyScore).GetProperty(suffix.Value))
            Next
        Next
        Return result
    End Function

    Public Sub Update()
        ' Another name for Save with the same effect, including the cache update.
        Save()
    End Sub
End Class
