' Runs one random selection in a fixed order. LoadProfile copies the settings, calls BuildPool and
' then computes the targets from PoolSize. BuildSelection draws from CurrentPool using those
' targets. SavePool writes the selected lists, so skipping an earlier step saves empty or stale
' lists. The drug and alcohol draws are separate shuffles of the same pool, so one driver can be
' picked for both. SavePool writes every row and moves the profile's next occurrence on in one
' transaction.
Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' One random drug/alcohol selection for a profile. LoadProfile takes the profile's settings and builds the pool;
''' the target counts are the annual rates spread over the profile's selections per year, rounded up.
''' BuildSelection draws the selected and alternate drivers at random (every pool member has the same chance),
''' SavePool writes the selection (DrugRandomizerTest, DrugRandomizerTestDetail, DrugRandomizerTestReportDetail).
''' </summary>
Public Class DrugSelection

    ''' <summary>A driver in the pool with the number of drug, alcohol and other tests it had this year.</summary>
    Public Class PoolCandidate
        ''' <summary>
        ''' The counts cover the calendar year of TestDate. A test is a drug or an alcohol test by
        ''' matching DrugTestTypeId or AlcoholTestTypeId; any other type counts as other.
        ''' </summary>
        Public Property Id As Integer
        Public Property ContractId As Integer
        Public Property DrugCount As Integer
        Public Property AlcoholCount As Integer
        Public Property OtherCount As Integer
    End Class

    Public Property ProfileId As Integer
    Public Property ProfileName As String = ""
    Public Property Occurrence As String = ""
    Public Property TestDate As Date = Date.Today
    Public Property DueDate As Date = Date.Today
    Public Property Notes As String = ""
    Public Property DrugTestTypeId As Integer
    Public Property AlcoholTestTypeId As Integer
    Public Property TargetDrugRate As Double
    Public Property TargetAlcoholRate As Double
    Public Property TargetDrugCount As Integer
    Public Property TargetAlcoholCount As Integer
    Public Property TargetDrugAlternatesCount As Integer
    Public Property TargetAlcoholAlternatesCount As Integer
    ''' <summary>
    ''' Replaced in full by BuildPool, with one entry per driver id.
    ''' </summary>
    Public Property CurrentPool As New List(Of PoolCandidate)
    Public Property SelectedDrugIds As New List(Of Integer)
    Public Property SelectedAlcoholIds As New List(Of Integer)
    Public Property SelectedAlternateDrugIds As New List(Of Integer)
    Public Property SelectedAlternateAlcoholIds As New List(Of Integer)

    ''' <summary>
    ''' Saved as both the drug and the alcohol pool size, since both draws use the same pool.
    ''' </summary>
    Public ReadOnly Property PoolSize As Integer
        Get
            Return CurrentPool.Count
        End Get
    End Property

    ''' <summary>Takes the profile's settings, builds the pool and sets the target counts from the rates.</summary>
    Public Sub LoadProfile(profileId As Integer)
        Dim profile As New DrugRandomizerProfile(profileId)
        Me.ProfileId = profile.id
        ProfileName = profile.Name
        Occurrence = profile.Occurrence
        Dim periods = DrugRandomizerProfile.PeriodsPerYear(profile.Occurrence)
        ' A NextOccurrence earlier than NullDate is used without its time part; otherwise the test
        ' is dated today.
        TestDate = If(profile.NextOccurrence < DateExtensions.NullDate, profile.NextOccurrence.Date, Date.Today)
        ' One period from the test date, less a day. Quarterly gives 12 \ 4 = 3 months, so a test
        ' on the 1st of a month is due on the last day of the month two months later.
        DueDate = TestDate.AddMonths(12 \ periods).AddDays(-1)
        DrugTestTypeId = profile.DrugTestTypeId
        AlcoholTestTypeId = profile.AlcoholTestTypeId
        TargetDrugRate = profile.DrugSelectionRate
        TargetAlcoholRate = profile.AlcoholSelectionRate
        ' Math.Round rounds halves to even, so 2.5 alternates gives 2 and 3.5 gives 4.
        TargetDrugAlternatesCount = CInt(Math.Round(profile.DrugAlternates))
        TargetAlcoholAlternatesCount = CInt(Math.Round(profile.AlcoholAlternates))
        ' BuildPool reads ProfileId, TestDate and the two type ids set above, and the targets
        ' below need its PoolSize, so this line must stay between them.
        BuildPool()
        TargetDrugCount = TargetCount(PoolSize, TargetDrugRate, periods)
        TargetAlcoholCount = TargetCount(PoolSize, TargetAlcoholRate, periods)
    End Sub

    ''' <summary>Drivers to select in one draw: pool size times the annual rate (percent) over the draws per year, rounded up.</summary>
    Public Shared Function TargetCount(poolSize As Integer, annualRatePercent As Double, periodsPerYear As Integer) As Integer
        ' An empty pool or a zero or negative rate selects nobody.
        If poolSize <= 0 OrElse annualRatePercent <= 0 Then Return 0
        ' Pool 37, 50% a year, quarterly: 37 * 50 / 100 / 4 = 4.625, rounded up to 5. Rounding to
        ' 6 decimals first keeps a result like 5.0000000001 at 5. The result is capped at the pool
        ' size (pool 3 at 400% yearly gives 3), and Max guards against 0 periods.
        Return Math.Min(poolSize, CInt(Math.Ceiling(Math.Round(poolSize * annualRatePercent / 100.0 / Math.Max(1, periodsPerYear), 6))))
    End Function

    ''' <summary>The pool: the profile's drivers that are not terminated or applicants, in active contracts, hired by the test date.</summary>
    Public Sub BuildPool()
        Dim pool As New List(Of PoolCandidate)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' The three subqueries count this driver's tests in the test date's year by type. The
            ' WHERE clause keeps drivers in active contracts who are not terminated or applicants
            ' only. A driver with no HireDate counts as hired.
            Using command As New SqlCommand(
                "SELECT D.ID, D.ContractID, " &
                "(SELECT COUNT(*) FROM DrugAlcoholTest T WHERE T.DriverID=D.ID AND YEAR(T.TestDate)=YEAR(@testDate) AND T.TestTypeID=@drugType), " &
                "(SELECT COUNT(*) FROM DrugAlcoholTest T WHERE T.DriverID=D.ID AND YEAR(T.TestDate)=YEAR(@testDate) AND T.TestTypeID=@alcoholType), " &
                "(SELECT COUNT(*) FROM DrugAlcoholTest T WHERE T.DriverID=D.ID AND YEAR(T.TestDate)=YEAR(@testDate) AND T.TestTypeID<>@drugType AND T.TestTypeID<>@alcoholType) " &
                "FROM DriverProfileMap M JOIN Driver D ON M.driverId=D.ID JOIN ServiceContract SC ON D.ContractID=SC.ID " &
                "WHERE M.profileId=@profileId AND SC.Status='Active' AND ISNULL(D.Terminated,0)=0 AND ISNULL(D.ApplicantOnly,0)=0 " &
                "AND ISNULL(D.HireDate,@testDate)<=@testDate ORDER BY D.ID", connection)
                command.Parameters.AddWithValue("profileId", ProfileId)
                command.Parameters.AddWithValue("testDate", TestDate)
                command.Parameters.AddWithValue("drugType", DrugTestTypeId)
                command.Parameters.AddWithValue("alcoholType", AlcoholTestTypeId)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        pool.Add(New PoolCandidate With {
                            .Id = Conversion.ToInteger(reader(0)), .ContractId = Conversion.ToInteger(reader(1)),
                            .DrugCount = Conversion.ToInteger(reader(2)), .AlcoholCount = Conversion.ToInteger(reader(3)), .OtherCount = Conversion.ToInteger(reader(4))})
                    End While
                End Using
            End Using
        End Using
        ' A driver mapped to the profile more than once comes back once per mapping; only the
        ' first row per id is kept, and the ID order is preserved.
        CurrentPool = pool.GroupBy(Function(c) c.Id).Select(Function(g) g.First()).ToList()
    End Sub

    ''' <summary>Draws the selected and then the alternate drivers for drug and, separately, for alcohol tests.</summary>
    Public Sub BuildSelection()
        ' Both draws shuffle the same id list.
        Dim ids = CurrentPool.Select(Function(c) c.Id).ToList()
        Dim drugOrder = _Shuffled(ids)
        ' Take stops at the end of the list, so a small pool can give fewer than the target.
        ' Alternates come from the positions after the selected ones, so no driver is both. With
        ' 10 drivers, 3 targets and 2 alternates, positions 0-2 are selected and 3-4 are
        ' alternates.
        SelectedDrugIds = drugOrder.Take(TargetDrugCount).ToList()
        SelectedAlternateDrugIds = drugOrder.Skip(SelectedDrugIds.Count).Take(TargetDrugAlternatesCount).ToList()
        ' A fresh shuffle, so alcohol picks are independent of the drug picks and may overlap with
        ' them.
        Dim alcoholOrder = _Shuffled(ids)
        SelectedAlcoholIds = alcoholOrder.Take(TargetAlcoholCount).ToList()
        SelectedAlternateAlcoholIds = alcoholOrder.Skip(SelectedAlcoholIds.Count).Take(TargetAlcoholAlternatesCount).ToList()
    End Sub

    ''' <summary>
    ''' Shuffles a copy from the last position down, swapping each position with one at or before
    ''' it. The input list is left as it was, and a list of 0 or 1 ids comes back unchanged.
    ''' </summary>
    Private Shared Function _Shuffled(ids As List(Of Integer)) As List(Of Integer)
        Dim result = New List(Of Integer)(ids)
        Using random = RandomNumberGenerator.Create()
            Dim bytes(3) As Byte
            For i = result.Count - 1 To 1 Step -1
                random.GetBytes(bytes)
                ' Four random bytes read as an unsigned number, reduced modulo i + 1, give j from
                ' 0 to i. For i = 4, j falls in 0..4.
                Dim j = CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(i + 1))
                Dim swap = result(i) : result(i) = result(j) : result(j) = swap
            Next
        End Using
        Return result
    End Function

    ''' <summary>Writes the selection and its pool; returns the new DrugRandomizerTest id and moves the profile's next occurrence on.</summary>
    Public Function SavePool(by As String) As Integer
        Dim testId As Integer
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                Using command As New SqlCommand(
                    "INSERT INTO DrugRandomizerTest (ProfileID, ProfileName, Occurence, TestDate, DueDate, DrugPoolSize, AlcoholPoolSize, DrugSelected, AlcoholSelected, DrugAlternateSelected, AlcoholAlternateSelected, EnteredBy, EnteredDate) " &
                    "VALUES (@profileId, @profileName, @occurrence, @testDate, @dueDate, @pool, @pool, @drug, @alcohol, @drugAlt, @alcoholAlt, @by, GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", connection, transaction)
                    command.Parameters.AddWithValue("profileId", ProfileId)
                    command.Parameters.AddWithValue("profileName", ProfileName)
                    command.Parameters.AddWithValue("occurrence", Occurrence)
                    command.Parameters.AddWithValue("testDate", TestDate)
                    command.Parameters.AddWithValue("dueDate", DueDate)
                    command.Parameters.AddWithValue("pool", PoolSize)
                    command.Parameters.AddWithValue("drug", SelectedDrugIds.Count)
                    command.Parameters.AddWithValue("alcohol", SelectedAlcoholIds.Count)
                    command.Parameters.AddWithValue("drugAlt", SelectedAlternateDrugIds.Count)
                    command.Parameters.AddWithValue("alcoholAlt", SelectedAlternateAlcoholIds.Count)
                    command.Parameters.AddWithValue("by", If(by, ""))
                    testId = CInt(Conversion.ToDouble(command.ExecuteScalar()))
                End Using
                ' The detail and report rows are written in the same transaction as the header.
                _SaveDetails(testId, connection, transaction)
                Dim periods = DrugRandomizerProfile.PeriodsPerYear(Occurrence)
                ' The next occurrence is one period after this test date, using the Occurrence
                ' copied in LoadProfile; quarterly moves it 3 months on.
                Record.UpdateColumns("DrugRandomizerProfile", ProfileId, New Dictionary(Of String, Object) From {
                    {"NextOccurence", TestDate.AddMonths(12 \ periods)}}, connection, transaction)
                ' Nothing is kept unless every insert and the profile update succeed; a throw
                ' disposes the uncommitted transaction, which rolls it back.
                transaction.Commit()
            End Using
        End Using
        Return testId
    End Function

    Private Sub _SaveDetails(testId As Integer, connection As SqlConnection, transaction As SqlTransaction)
        ' The profiles are built only to use their type-name lookup; each gets just the one type
        ' id it needs.
        Dim drugName = New DrugRandomizerProfile With {.DrugTestTypeId = DrugTestTypeId}.DrugTestTypeName
        Dim alcoholName = New DrugRandomizerProfile With {.AlcoholTestTypeId = AlcoholTestTypeId}.AlcoholTestTypeName
        Dim drivers As New Dictionary(Of Integer, Object())
        ' Reads every driver mapped to the profile, not only the pool, keyed by driver id. The row
        ' order fixes the indexes used below: 1 is the name as "Last, First", 2 the SSN, 3 and 4
        ' the licence number and state, 5 the location, and 6 and 7 the encrypted values.
        Using command As New SqlCommand("SELECT D.ID, ISNULL(D.LastName,'') + ', ' + ISNULL(D.FirstName,''), D.SSN, D.DLNumber, D.DLState, D.Location, D.SSNCrypt, D.DLNumberCrypt FROM DriverProfileMap M JOIN Driver D ON M.driverId=D.ID WHERE M.profileId=@profileId", connection, transaction)
            command.Parameters.AddWithValue("profileId", ProfileId)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    reader.GetValues(values)
                    drivers(Conversion.ToInteger(values(0))) = values
                End While
            End Using
        End Using
        ' Groups the pool's driver ids by contract, for the per-contract counts in the report
        ' rows.
        Dim byContract = CurrentPool.GroupBy(Function(c) c.ContractId).ToDictionary(Function(g) g.Key, Function(g) g.Select(Function(c) c.Id).ToList())
        For Each candidate In CurrentPool
            ' A pool driver missing from the lookup gets eight Nothing values, which Conversion
            ' turns into the stored text.
            Dim info = If(drivers.ContainsKey(candidate.Id), drivers(candidate.Id), New Object(7) {})
            Dim isDrug = SelectedDrugIds.Contains(candidate.Id), isAlcohol = SelectedAlcoholIds.Contains(candidate.Id)
            ' Alternate positions are 1-based: the second drug alternate stores 2. IndexOf returns
            ' -1 for a driver who is not an alternate, which becomes 0.
            Dim drugAlternate = SelectedAlternateDrugIds.IndexOf(candidate.Id) + 1, alcoholAlternate = SelectedAlternateAlcoholIds.IndexOf(candidate.Id) + 1
            Using command As New SqlCommand("INSERT INTO DrugRandomizerTestDetail (TestID, ContractID, DriverID, DriverName, DrugSelection, alcoholSelection, DrugAlternate, AlcoholAlternate, TestName) " &
                "VALUES (@testId, @contractId, @driverId, @driverName, @drug, @alcohol, @drugAlt, @alcoholAlt, @testName)", connection, transaction)
                command.Parameters.AddWithValue("testId", testId)
                command.Parameters.AddWithValue("contractId", candidate.ContractId)
                command.Parameters.AddWithValue("driverId", candidate.Id)
                command.Parameters.AddWithValue("driverName", Conversion.ToString(info(1)))
                command.Parameters.AddWithValue("drug", isDrug)
                command.Parameters.AddWithValue("alcohol", isAlcohol)
                command.Parameters.AddWithValue("drugAlt", drugAlternate)
                command.Parameters.AddWithValue("alcoholAlt", alcoholAlternate)
                ' A driver picked for both draws is named with the drug test type only.
                command.Parameters.AddWithValue("testName", If(isDrug, drugName, If(isAlcohol, alcoholName, "")))
                command.ExecuteNonQuery()
            End Using
            Dim contractIds = byContract(candidate.ContractId)
            ' Every pool driver gets an "Eligible Pool" report row with order 2. Selected drivers
            ' also get a "Selected Participants" row with order 1 in front of it, so they have two
            ' rows.
            Dim groups As New List(Of Tuple(Of String, Integer)) From {Tuple.Create("Random Selection - Eligible Pool", 2)}
            If isDrug OrElse isAlcohol Then groups.Insert(0, Tuple.Create("Random Selection - Selected Participants", 1))
            For Each group In groups
                Using command As New SqlCommand("INSERT INTO DrugRandomizerTestReportDetail (TestID, PoolName, ContractID, GroupName, GroupOrder, DrugPoolSize, DrugSelected, AlcoholPoolSize, AlcoholSelected, DrugAlternateSelected, AlcoholAlternateSelected, " &
                    "DriverID, DriverName, DriverSSN, TestNameDrug, TestNameAlcohol, DrugSelection, AlcoholSelection, DrugPoolSizeContract, DrugSelectedContract, AlcoholPoolSizeContract, AlcoholSelectedContract, DrugAlternateSelectedContract, AlcoholAlternateSelectedContract, " &
                    "DLNumber, DLState, DriverLocation, SSNCrypt, DLNumberCrypt) VALUES (@testId, @poolName, @contractId, @group, @order, @pool, @drugSelected, @pool, @alcoholSelected, @drugAltSelected, @alcoholAltSelected, " &
                    "@driverId, @driverName, @ssn, @drugName, @alcoholName, @drug, @alcohol, @poolContract, @drugContract, @poolContract, @alcoholContract, @drugAltContract, @alcoholAltContract, @dlNumber, @dlState, @location, @ssnCrypt, @dlCrypt)", connection, transaction)
                    With command.Parameters
                        .AddWithValue("testId", testId)
                        .AddWithValue("poolName", ProfileName)
                        .AddWithValue("contractId", candidate.ContractId)
                        .AddWithValue("group", group.Item1)
                        .AddWithValue("order", group.Item2)
                        .AddWithValue("pool", PoolSize)
                        .AddWithValue("drugSelected", SelectedDrugIds.Count)
                        .AddWithValue("alcoholSelected", SelectedAlcoholIds.Count)
                        .AddWithValue("drugAltSelected", SelectedAlternateDrugIds.Count)
                        .AddWithValue("alcoholAltSelected", SelectedAlternateAlcoholIds.Count)
                        .AddWithValue("driverId", candidate.Id)
                        .AddWithValue("driverName", Conversion.ToString(info(1)))
                        .AddWithValue("ssn", Conversion.ToString(info(2)))
                        .AddWithValue("drugName", drugName)
                        .AddWithValue("alcoholName", alcoholName)
                        .AddWithValue("drug", isDrug)
                        .AddWithValue("alcohol", isAlcohol)
                        ' Per-contract counts: for a contract with pool ids 4, 7 and 9 where only
                        ' 7 is drug-selected, poolContract is 3 and drugContract is 1.
                        .AddWithValue("poolContract", contractIds.Count)
                        .AddWithValue("drugContract", contractIds.Where(Function(i) SelectedDrugIds.Contains(i)).Count())
                        .AddWithValue("alcoholContract", contractIds.Where(Function(i) SelectedAlcoholIds.Contains(i)).Count())
                        .AddWithValue("drugAltContract", contractIds.Where(Function(i) SelectedAlternateDrugIds.Contains(i)).Count())
                        .AddWithValue("alcoholAltContract", contractIds.Where(Function(i) SelectedAlternateAlcoholIds.Contains(i)).Count())
                        .AddWithValue("dlNumber", Conversion.ToString(info(3)))
                        .AddWithValue("dlState", Conversion.ToString(info(4)))
                        .AddWithValue("location", Conversion.ToString(info(5)))
                        .AddWithValue("ssnCrypt", Conversion.ToString(info(6)))
                        .AddWithValue("dlCrypt", Conversion.ToString(info(7)))
                    End With
                    command.ExecuteNonQuery()
                End Using
            Next
        Next
    End Sub
End Class
