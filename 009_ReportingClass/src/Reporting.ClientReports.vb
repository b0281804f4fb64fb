' Builds client-facing Crystal Reports from SQL Server data and returns each one in the form the
' caller asks for. Every function loads rows into a typed DataSet or DataTable, binds them with
' SetDataSource, and writes the Setup header lines and usually a logo onto named report objects.
' Rows come either from a generated table adapter pointed at Setup.CS or from a hand-built
' SqlCommand on Database.ConnectionString. The ReturnObject code then picks the result: 0 prints
' and disposes, 1 returns the data, 2 the report document and 3 a ReportViewer; only the training
' quiz report also accepts 4 for PDF bytes.
Imports System.Data.SqlClient
Imports Logic

Partial Public Class Reporting

    ''' <summary>
    ''' Fills quiz results for one TrainingID. ReturnObject 0 prints only when Preview is False; 0
    ''' with Preview True matches no branch and throws the ArgumentException, as does any value
    ''' outside 0 to 4.
    ''' </summary>
    Public Shared Function TrainingQuizResulstReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, TrainingID As Long, Preview As Boolean)
        Dim ds As New dsTrainingQuizResultReport
        Dim ta As New dsTrainingQuizResultReportTableAdapters.TrainingQuizResultsTableAdapter
        Dim theReport As New crptTrainingQuizResultsReport

        ' With constraint checking off, Fill can load rows that break keys or non-null rules
        ' declared on the typed DataSet without throwing.
        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ' TrainingID is the adapter's only filter, so the report holds that one training's
        ' results.
        ta.Fill(ds.TrainingQuizResults, TrainingID)
        theReport.SetDataSource(ds)
        ' The logo and header text are set after binding. The object names Picture1, Company,
        ' Address and CityStateZip must match this report's design, because the lookups are by
        ' string.
        SetPictureToLogo(CType(theReport.ReportDefinition.ReportObjects("Picture1"), CrystalDecisions.CrystalReports.Engine.PictureObject), theReport.DataDefinition.FormulaFields("LogoPath"), 4860)
        Dim txtTemp As CrystalDecisions.CrystalReports.Engine.TextObject
        txtTemp = theReport.ReportDefinition.ReportObjects("Company")
        txtTemp.Text = Setup.Header1
        txtTemp = theReport.ReportDefinition.ReportObjects("Address")
        txtTemp.Text = Setup.Header2
        txtTemp = theReport.ReportDefinition.ReportObjects("CityStateZip")
        txtTemp.Text = Setup.Header3

        If ReturnObject = 0 And Not Preview Then
            ' Prints one collated copy; a page range of 0 to 0 prints all pages. The report is
            ' disposed at once because nothing is returned to own it.
            theReport.PrintToPrinter(1, True, 0, 0)
            theReport.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            ' Returns the whole typed DataSet, not one table, so callers read the
            ' TrainingQuizResults table from it.
            Return ds
        ElseIf ReturnObject = 2 Then
            ' For codes 2 and 3 the report stays alive and passes to the caller, who must dispose
            ' it when done.
            Return theReport
        ElseIf ReturnObject = 3 Then
            Dim viewer = New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = theReport
            Return viewer

        ElseIf ReturnObject = 4 Then
            ' Exports the bound report to PDF in memory and reads the stream from offset 0 into a
            ' buffer of its full length. For a 2048-byte export, bytes is declared with upper
            ' bound 2047 (2048 elements), and the tuple carries (2048, bytes).
            Dim stream = theReport.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
            Dim length As Integer = CInt(stream.Length)
            Dim bytes(length - 1) As Byte
            stream.Read(bytes, 0, length)
            stream.Dispose()
            theReport.Dispose()
            Return New Tuple(Of Integer, Byte())(length, bytes)
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Lists live MVR rows with no filter parameter. The flow matches the training report, except
    ''' that no logo is set and only ReturnObject codes 0 to 3 are accepted.
    ''' </summary>
    Public Shared Function LiveMVRReport(ByRef Setup As SetupClass, ReturnObject As Integer, Preview As Boolean, Optional Export As Boolean = False)
        Dim ds As New dsLiveMVRListing
        Dim ta As New dsLiveMVRListingTableAdapters.LiveMVRTableAdapter
        Dim theReport As New crptContractLiveMVRReport

        ' Constraint checking is disabled before Fill, as in the other adapter-based reports, so
        ' loose rows do not throw.
        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.LiveMVRDataTable)
        theReport.SetDataSource(ds)
        Dim txtTemp As CrystalDecisions.CrystalReports.Engine.TextObject
        txtTemp = theReport.ReportDefinition.ReportObjects("Company")
        txtTemp.Text = Setup.Header1
        txtTemp = theReport.ReportDefinition.ReportObjects("Address")
        txtTemp.Text = Setup.Header2
        txtTemp = theReport.ReportDefinition.ReportObjects("CityStateZip")
        txtTemp.Text = Setup.Header3

        If ReturnObject = 0 And Not Preview Then
            theReport.PrintToPrinter(1, True, 0, 0)
            theReport.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return theReport
        ElseIf ReturnObject = 3 Then
            Dim viewer = New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = theReport
            Return viewer

        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' The Tier1 customer list follows the same pattern: an unfiltered Fill, header lines only, no
    ''' logo, and ReturnObject codes 0 to 3.
    ''' </summary>
    Public Shared Function Tier1CustomerReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, Preview As Boolean)
        Dim ds As New dsTier1CustomerReport
        Dim ta As New dsTier1CustomerReportTableAdapters.Tier1CustomerTableAdapter
        Dim theReport As New crptTier1CustomerReport

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.Tier1CustomerDataTable)
        theReport.SetDataSource(ds)
        Dim txtTemp As CrystalDecisions.CrystalReports.Engine.TextObject
        txtTemp = theReport.ReportDefinition.ReportObjects("Company")
        txtTemp.Text = Setup.Header1
        txtTemp = theReport.ReportDefinition.ReportObjects("Address")
        txtTemp.Text = Setup.Header2
        txtTemp = theReport.ReportDefinition.ReportObjects("CityStateZip")
        txtTemp.Text = Setup.Header3

        If ReturnObject = 0 And Not Preview Then
            theReport.PrintToPrinter(1, True, 0, 0)
            theReport.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return theReport
        ElseIf ReturnObject = 3 Then
            Dim viewer = New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = theReport
            Return viewer

        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Both dates reach the adapter as CStr text in the current culture's format. The same culture
    ''' formatting fills txtDateRange, for example "1/1/2024 - 3/31/2024" under en-US.
    ''' </summary>
    Public Shared Function ClientValuationReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, StartDate As Date, EndDate As Date, Preview As Boolean, Export As Boolean)
        Dim ds As New dsClientValuation
        Dim ta As New dsClientValuationTableAdapters.ClientValuationTableAdapter
        Dim theReport As New crptClientValuationReport

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.ClientValuationDataTable, CStr(StartDate), CStr(EndDate))
        theReport.SetDataSource(ds)
        Dim txtTemp As CrystalDecisions.CrystalReports.Engine.TextObject
        txtTemp = theReport.ReportDefinition.ReportObjects("Company")
        txtTemp.Text = Setup.Header1
        txtTemp = theReport.ReportDefinition.ReportObjects("Address")
        txtTemp.Text = Setup.Header2
        txtTemp = theReport.ReportDefinition.ReportObjects("CityStateZip")
        txtTemp.Text = Setup.Header3
        txtTemp = theReport.ReportDefinition.ReportObjects("txtDateRange")
        txtTemp.Text = StartDate & " - " & EndDate

        ' Both branches set EnableSuppress explicitly: Section7 and Section8 are hidden for export
        ' and shown otherwise, whatever the design's default.
        If Export Then
            theReport.Section7.SectionFormat.EnableSuppress = True
            theReport.Section8.SectionFormat.EnableSuppress = True
        Else
            theReport.Section7.SectionFormat.EnableSuppress = False
            theReport.Section8.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Not Preview Then
            theReport.PrintToPrinter(1, True, 0, 0)
            theReport.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return theReport
        ElseIf ReturnObject = 3 Then
            Dim viewer = New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = theReport
            Return viewer

        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    Public Shared Function AuditVehicleReport2(ByRef Setup As SetupClass, ReturnObject As Integer, ContractIDs As String, Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim theReport As New crptAuditVehicleReport2

        Dim contractIdValues() As String = ContractIDs.Split(","c)
        Dim contractIdParams As New List(Of String)
        For i As Integer = 0 To contractIdValues.Length - 1
            contractIdParams.Add("@ContractID" & i)
        Next

        ' Not-in-service and suspended dates are built on the server as month/day/year text
        ' without zero padding, for example 3/7/2024, or as an empty string when the flag is not
        ' 1. The LEFT JOINs keep vehicles that lack a type, contract or customer.
        Dim sql1 As String = "SELECT Customer.Name,Vehicle.Unit,Vehicle.UnitYear,Vehicle.Make,Vehicle.Model,Vehicle.VIN,Vehicle.PAIDue,Vehicle.TagNumber,Vehicle.TagExpiration,Vehicle.TireSize,VehicleType.Name AS TypeName,Vehicle.Location,
            CASE WHEN Vehicle.NotInService=1 THEN CAST(MONTH(Vehicle.NotInServiceDate) AS VARCHAR) + '/' + CAST(DAY(Vehicle.NotInServiceDate) AS VARCHAR) + '/' + CAST(YEAR(Vehicle.NotInServiceDate) AS VARCHAR) ELSE '' END AS NotInServiceDate,
            CASE WHEN Vehicle.Suspended=1 THEN CAST(MONTH(Vehicle.SuspendedDate) AS VARCHAR) + '/' + CAST(DAY(Vehicle.SuspendedDate) AS VARCHAR) + '/' + CAST(YEAR(Vehicle.SuspendedDate) AS VARCHAR) ELSE '' END AS SuspendedDate,
            Vehicle.OwnedLeased , Vehicle.Notes, Vehicle.gvwr
            FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID = VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
            WHERE Vehicle.ContractID IN (" & String.Join(",", contractIdParams) & ") ORDER BY Customer.Name,Vehicle.Unit,Vehicle.ID"

        ' This report reads through Database.ConnectionString, so the connection string carried by
        ' Setup is not used here.
        Using Connection As New SqlClient.SqlConnection(Database.ConnectionString)
            Connection.Open()

            Dim sqlcmd1 As New Data.SqlClient.SqlCommand(sql1, Connection)
            For i As Integer = 0 To contractIdValues.Length - 1
                ' AddWithValue sends each trimmed piece as a string parameter, in the same order
                ' as the generated names.
                sqlcmd1.Parameters.AddWithValue(contractIdParams(i), contractIdValues(i).Trim())
            Next
            Dim da1 As New Data.SqlClient.SqlDataAdapter(sqlcmd1)
            Dim ds1 As New dsAuditVehicleReport2.DataTable1DataTable
            da1.Fill(ds1)
            ' The single DataTable is cast and bound, then ReadRecords loads it into the report
            ' before the logo and section suppression are applied.
            theReport.SetDataSource(CType(ds1, DataTable))
            theReport.ReadRecords()
            SetPictureToLogo(CType(theReport.ReportDefinition.ReportObjects("Picture1"), CrystalDecisions.CrystalReports.Engine.PictureObject), theReport.DataDefinition.FormulaFields("LogoPath"), 4860)

            If Export Then
                theReport.Section8.SectionFormat.EnableSuppress = True
                theReport.Section7.SectionFormat.EnableSuppress = True
            Else
                theReport.Section8.SectionFormat.EnableSuppress = False
                theReport.Section7.SectionFormat.EnableSuppress = False
            End If

            ' Returning inside the Using block disposes the connection on the way out. Fill has
            ' already copied every row into ds1, so the returned table and report no longer need
            ' the connection.
            If (ReturnObject = 0 And Not Preview) Then
                theReport.PrintToPrinter(1, True, 0, 0)
                theReport.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds1
            ElseIf ReturnObject = 2 Then
                Return theReport
            ElseIf ReturnObject = 3 Then
                Dim viewer = New ReportViewer
                viewer.CrystalReportViewer1.ReportSource = theReport
                Return viewer

            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function


    ''' <summary>
    ''' Reads every row of tmpBillingReport with no filter. EndDate only feeds the txtAsOf label, so
    ''' the table's current contents decide which rows appear.
    ''' </summary>
    Public Shared Function BillingReport(Setup As SetupClass, ReturnObject As Integer, EndDate As Date, Preview As Boolean)
        Dim theReport As New crptBillingReport
        Using Connection As New SqlClient.SqlConnection(Database.ConnectionString)
            Connection.Open()

            Dim sqlcmd1 As New Data.SqlClient.SqlCommand("SELECT * FROM tmpBillingReport", Connection)
            Dim da1 As New Data.SqlClient.SqlDataAdapter(sqlcmd1)
            Dim ds1 As New dsBillingReport.tmpBillingReportDataTable
            da1.Fill(ds1)
            theReport.SetDataSource(CType(ds1, DataTable))
            theReport.ReadRecords()
            SetPictureToLogo(CType(theReport.ReportDefinition.ReportObjects("Picture1"), CrystalDecisions.CrystalReports.Engine.PictureObject), theReport.DataDefinition.FormulaFields("LogoPath"), 4860)
            Dim txtTemp As CrystalDecisions.CrystalReports.Engine.TextObject
            txtTemp = theReport.ReportDefinition.ReportObjects("Company")
            txtTemp.Text = Setup.Header1
            txtTemp = theReport.ReportDefinition.ReportObjects("Address")
            txtTemp.Text = Setup.Header2
            txtTemp = theReport.ReportDefinition.ReportObjects("CityStateZip")
            txtTemp.Text = Setup.Header3
            txtTemp = theReport.ReportDefinition.ReportObjects("PrintDateTime")
            ' Stamps the current user's name and the local time, formatted as the current
            ' culture's default date-time text.
            txtTemp.Text = User.current.username & " - " & Now()
            txtTemp = theReport.ReportDefinition.ReportObjects("txtAsOf")
            ' The M/d/yyyy format gives unpadded dates, for example 3/31/2024.
            txtTemp.Text = EndDate.ToString("M/d/yyyy")

            If (ReturnObject = 0 And Preview = False) Then
                theReport.PrintToPrinter(1, True, 0, 0)
                theReport.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds1
            ElseIf ReturnObject = 2 Then
                Return theReport
            ElseIf ReturnObject = 3 Then
                Dim viewer = New ReportViewer
                viewer.CrystalReportViewer1.ReportSource = theReport
                Return viewer

            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function
    Public Shared Function ClientAttritionReport(ByRef Setup As SetupClass, ReturnObject As Integer, StartDate As Date, EndDate As Date, Preview As Boolean)
        ' Both dates are cut down to unpadded year-month strings before being passed to the
        ' adapter; March 2024 becomes "2024-3". The label below uses MMM yyyy instead, giving "Mar
        ' 2024 to Jun 2024".
        Dim stDate As String = StartDate.ToString("yyyy-M")
        Dim EnDate As String = EndDate.ToString("yyyy-M")
        Dim Ds As New dsClientAttritionReport
        Ds.EnforceConstraints = False
        Dim TA As New dsClientAttritionReportTableAdapters.ClientAttritionTableAdapter()
        TA.Connection.ConnectionString = Setup.CS
        TA.Fill(Ds.ClientAttrition, stDate, EnDate)
        Dim theReport As New crptClientAttritionReport
        theReport.SetDataSource(Ds)
        ' This design names its logo objects picLogo and logoPath, not Picture1 and LogoPath.
        SetPictureToLogo(CType(theReport.ReportDefinition.ReportObjects("picLogo"), CrystalDecisions.CrystalReports.Engine.PictureObject), theReport.DataDefinition.FormulaFields("logoPath"), 4860)
        CType(theReport.ReportDefinition.ReportObjects("Company"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Setup.Header1
        CType(theReport.ReportDefinition.ReportObjects("Address"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Setup.Header2
        CType(theReport.ReportDefinition.ReportObjects("CityStateZip"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Setup.Header3
        CType(theReport.ReportDefinition.ReportObjects("DateRange"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = String.Format("{0:MMM yyyy} to {1:MMM yyyy}", StartDate, EndDate)

        If (ReturnObject = 0 And Preview = False) Then
            theReport.PrintToPrinter(1, True, 0, 0)
            theReport.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return Ds
        ElseIf ReturnObject = 2 Then
            Return theReport
        ElseIf ReturnObject = 3 Then
            Dim viewer = New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = theReport
            Return viewer

        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function


    ''' <summary>
    ''' Only the SortBy value "Specialist" orders by specialist first; any other value orders by
    ''' billing state, client, contract, category and staff name. ShowInactives False keeps only
    ''' contracts whose Status is 'Active'.
    ''' </summary>
    Public Shared Function ClientContactExportReport(ByRef Setup As SetupClass, ReturnObject As Integer, SortBy As String, ShowInactives As Boolean, Preview As Boolean)
        Dim theReport As New crptClientContactExportReport

        Dim SortBySpecialist As Boolean = SortBy = "Specialist"
        Dim SQL As String

        ' The LEFT JOINs keep contracts that have no staff, category, load row or specialist, so
        ' those contracts still appear with null contact fields. Specialist is built as "Last,
        ' First" and is null when no employee matches.
        SQL = "SELECT SC.ID AS ContractID,Customer.Name AS ClientName,
SC.DisableEmailNotifications,SC.QBClass,
ClientStaffCategory.Name AS CategoryName,
ClientStaff.Name, ClientStaff.Title, ClientStaff.Phone1, ClientStaff.PhoneType1, ClientStaff.Phone2, ClientStaff.PhoneType2, ClientStaff.Phone3, ClientStaff.PhoneType3, ClientStaff.Email, ClientStaff.Address, ClientStaff.City, ClientStaff.State, ClientStaff.Zip, ClientStaff.Notes, ClientStaff.ENServiceItem, ClientStaff.ENBilling, ClientStaff.ENLiveMVR, ClientStaff.ENNewDriver, ClientStaff.ENSPH, 
ClientStaff.ENDriverApp, ClientStaff.ENDARandom, ClientStaff.ENIssueVehicle, ClientStaff.ENIssueDriver, ClientStaff.ENIssueMVR, ClientStaff.ENIssueAccident, ClientStaff.ENIssueRegDoc, ClientStaff.ENIssueDA, ClientStaff.ENIssueRoadsideInsp, ClientStaff.ENIssueSS, ClientStaff.ENIssueTraining, ClientStaff.ENIssueHazmat, ClientStaff.ENFMCSARoadsideInsp, 
ClientStaff.ENFMCSAAccident, ClientStaff.ENFMCSAViolation, ClientStaff.ENFMCSASS, ClientStaff.EnteredDate, ClientStaff.EnteredBy, ClientStaff.EditedDate, ClientStaff.EditedBy
,Employee.LastName + ', ' + Employee.FirstName AS Specialist,SC.State AS BillingState
FROM ServiceContract SC LEFT JOIN Customer ON SC.CustomerID=Customer.ID 
LEFT JOIN ClientStaff ON SC.ID=ClientStaff.ContractID
LEFT JOIN ClientStaffCategory ON ClientStaff.CategoryID=ClientStaffCategory.ID
LEFT JOIN ContractLoad ON ContractLoad.ContractID=SC.ID
LEFT JOIN Employee ON ContractLoad.ContractSpecialistID=Employee.ID
"
        ' The optional WHERE is appended before either ORDER BY, so the clause order stays valid
        ' in both branches.
        If ShowInactives Then
            'show all contacts
        Else
            'only show active contacts
            SQL &= " WHERE SC.Status='Active'"
        End If

        If SortBySpecialist Then
            ' The sort key is first name then last name, while the selected Specialist column
            ' reads "Last, First".
            SQL &= " ORDER BY Employee.FirstName + ' ' + Employee.LastName,SC.State,Customer.Name,SC.ID,ClientStaffCategory.Name,ClientStaff.Name"
        Else
            'Sort by client name
            SQL &= " ORDER BY SC.State,Customer.Name,SC.ID,ClientStaffCategory.Name,ClientStaff.Name"
        End If

        Using Connection As New SqlClient.SqlConnection(Database.ConnectionString)
            Connection.Open()

            Dim sqlcmd1 As New Data.SqlClient.SqlCommand(SQL, Connection)
            Dim da1 As New Data.SqlClient.SqlDataAdapter(sqlcmd1)
            Dim ds1 As New dsClientContactExportReport.DataTable1DataTable
            da1.Fill(ds1)
            theReport.SetDataSource(CType(ds1, DataTable))
            theReport.ReadRecords()
            ' The logo is set after ReadRecords, as in the other command-based reports.
            SetPictureToLogo(CType(theReport.ReportDefinition.ReportObjects("Picture1"), CrystalDecisions.CrystalReports.Engine.PictureObject), theReport.DataDefinition.FormulaFields("LogoPath"), 4860)
            Dim txtTemp As CrystalDecisions.CrystalReports.Engine.TextObject
            txtTemp = theReport.ReportDefinition.ReportObjects("Company")
            txtTemp.Text = Setup.Header1
            txtTemp = theReport.ReportDefinition.ReportObjects("Address")
            txtTemp.Text = Setup.Header2
            txtTemp = theReport.ReportDefinition.ReportObjects("CityStateZip")
            txtTemp.Text = Setup.Header3
            txtTemp = theReport.ReportDefinition.ReportObjects("PrintDateTime")
            txtTemp.Text = User.current.username & " - " & Now()

            If (ReturnObject = 0 And Preview = False) Then
                theReport.PrintToPrinter(1, True, 0, 0)
                theReport.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds1
            ElseIf ReturnObject = 2 Then
                Return theReport
            ElseIf ReturnObject = 3 Then
                Dim viewer = New ReportViewer
                viewer.CrystalReportViewer1.ReportSource = theReport
                Return viewer

            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function

    ''' <summary>
    ''' A fixed variant of the contact export: active contracts only, ordered by client, contract,
    ''' category and staff name, with no specialist join and no options.
    ''' </summary>
    Public Shared Function ClientContactReport(ByRef Setup As SetupClass, ReturnObject As Integer, Preview As Boolean)
        Dim theReport As New crptClientContactReport
        Dim SQL As String = "
SELECT SC.ID AS ContractID,Customer.Name AS ClientName,
SC.DisableEmailNotifications,SC.QBClass,
ClientStaffCategory.Name AS CategoryName,
ClientStaff.Name, ClientStaff.Title, ClientStaff.Phone1, ClientStaff.PhoneType1, ClientStaff.Phone2, ClientStaff.PhoneType2, ClientStaff.Phone3, ClientStaff.PhoneType3, ClientStaff.Email, ClientStaff.Address, ClientStaff.City, ClientStaff.State, ClientStaff.Zip, ClientStaff.Notes, ClientStaff.ENServiceItem, ClientStaff.ENBilling, ClientStaff.ENLiveMVR, ClientStaff.ENNewDriver, ClientStaff.ENSPH, 
ClientStaff.ENDriverApp, ClientStaff.ENDARandom, ClientStaff.ENIssueVehicle, ClientStaff.ENIssueDriver, ClientStaff.ENIssueMVR, ClientStaff.ENIssueAccident, ClientStaff.ENIssueRegDoc, ClientStaff.ENIssueDA, ClientStaff.ENIssueRoadsideInsp, ClientStaff.ENIssueSS, ClientStaff.ENIssueTraining, ClientStaff.ENIssueHazmat, ClientStaff.ENFMCSARoadsideInsp, 
ClientStaff.ENFMCSAAccident, ClientStaff.ENFMCSAViolation, ClientStaff.ENFMCSASS, ClientStaff.EnteredDate, ClientStaff.EnteredBy, ClientStaff.EditedDate, ClientStaff.EditedBy

FROM ServiceContract SC LEFT JOIN Customer ON SC.CustomerID=Customer.ID 
LEFT JOIN ClientStaff ON SC.ID=ClientStaff.ContractID
LEFT JOIN ClientStaffCategory ON ClientStaff.CategoryID=ClientStaffCategory.ID
WHERE SC.Status='Active' 
ORDER BY Customer.Name,SC.ID,ClientStaffCategory.Name,ClientStaff.Name
"

        Using Connection As New SqlClient.SqlConnection(Database.ConnectionString)
            Connection.Open()

            Dim sqlcmd1 As New Data.SqlClient.SqlCommand(SQL, Connection)
            Dim da1 As New Data.SqlClient.SqlDataAdapter(sqlcmd1)
            Dim ds1 As New dsClientContactReport.DataTable1DataTable
            da1.Fill(ds1)
            theReport.SetDataSource(CType(ds1, DataTable))
            theReport.ReadRecords()
            SetPictureToLogo(CType(theReport.ReportDefinition.ReportObjects("Picture1"), CrystalDecisions.CrystalReports.Engine.PictureObject), theReport.DataDefinition.FormulaFields("LogoPath"), 4860)
            Dim txtTemp As CrystalDecisions.CrystalReports.Engine.TextObject
            txtTemp = theReport.ReportDefinition.ReportObjects("Company")
            txtTemp.Text = Setup.Header1
            txtTemp = theReport.ReportDefinition.ReportObjects("Address")
            txtTemp.Text = Setup.Header2
            txtTemp = theReport.ReportDefinition.ReportObjects("CityStateZip")
            txtTemp.Text = Setup.Header3
            txtTemp = theReport.ReportDefinition.ReportObjects("PrintDateTime")
            txtTemp.Text = User.current.username & " - " & Now()

            If (ReturnObject = 0 And Preview = False) Then
                theReport.PrintToPrinter(1, True, 0, 0)
                theReport.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds1
            ElseIf ReturnObject = 2 Then
                Return theReport
            ElseIf ReturnObject = 3 Then
                Dim viewer = New ReportViewer
                viewer.CrystalReportViewer1.ReportSource = theReport
                Return viewer

            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function

End Class
