' Reads rows from SQL Server, either with inline SQL or with typed table adapters, loads them into
' Crystal Reports documents and delivers each result in one of several forms. The Print-style
' functions take a ReturnObject code: 0 (with Preview off) prints one copy to the default printer
' and disposes the report, 1 returns the filled data, 2 returns the report document and 3 returns
' a ReportViewer already bound to it. The Save-style functions and the drug and alcohol functions
' export the report as PDF and return its bytes. SetupClass carries the connection string and the
' header lines that are written into the report's Company, Address and CityStateZip text objects.
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Imports System.IO
Imports Logic


Partial Public Class Reporting
    ''' <summary>
    ''' Returns Object, because the function has no As clause, so callers must cast by ReturnObject.
    ''' ReturnObject 0 with Preview set matches no branch and throws ArgumentException, just like an
    ''' unknown code such as 4.
    ''' </summary>
    Public Shared Function ProspectStatusReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ActiveOnly As Boolean, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        Dim ProspectReport As New crptProspectListingReport

        ' LEFT JOINs keep prospects with no next action or no assigned employee, and their
        ' NextAction and AssignedTo come back NULL. AssignedTo is built as "Last, First".
        Dim SQL As String = "SELECT Prospect.ID,Prospect.Name,Prospect.Address1,Prospect.City,Prospect.State,Prospect.Zip,Prospect.Phone1,Prospect.Email,Prospect.PrimaryContact,Prospect.Status,ProspectAction.Name AS NextAction,Prospect.ActionDate,Employee.LastName + ', ' + Employee.FirstName AS AssignedTo"
        SQL &= " FROM Prospect LEFT JOIN ProspectAction ON Prospect.NextActionID=ProspectAction.ID LEFT JOIN Employee ON Prospect.AssignedToID=Employee.ID"
        ' LIKE 'Active%' keeps any status that starts with Active, for example "Active" or "Active
        ' - Follow up", and drops all others.
        If ActiveOnly Then SQL &= " WHERE Status LIKE 'Active%'"
        SQL &= " ORDER BY Prospect.Status,Prospect.Name,Prospect.ID"

        Using Conn As New SqlConnection(Database.ConnectionString)
            Conn.Open()
            Dim Cmd As New SqlCommand(SQL, Conn)
            Dim Adapter As New SqlDataAdapter(Cmd)
            Dim DT As New dsProspectListingReport.DataTable1DataTable

            ' Fill copies the rows into DT before the Using block closes the connection, so the
            ' table returned for code 1 is still readable afterwards.
            Adapter.Fill(DT)

            ProspectReport.SetDataSource(DT)
            ' Loads the records before the text objects below are changed and before any printing
            ' or hand-off.
            ProspectReport.ReadRecords()

            SetPictureToLogo(ProspectReport.ReportDefinition.ReportObjects("Picture1"), ProspectReport.DataDefinition.FormulaFields("txtLogoPath"), 4860)

            Dim UpdateText As TextObject

            UpdateText = ProspectReport.ReportDefinition.ReportObjects("Company")
            UpdateText.Text = Setup.Header1

            UpdateText = ProspectReport.ReportDefinition.ReportObjects("Address")
            UpdateText.Text = Setup.Header2

            UpdateText = ProspectReport.ReportDefinition.ReportObjects("CityStateZip")
            UpdateText.Text = Setup.Header3

            ' The print stamp is the current user's name, a dash and the local date and time when
            ' the report is built.
            UpdateText = ProspectReport.ReportDefinition.ReportObjects("PrintDateTime")
            UpdateText.Text = User.current.username & " - " & Now

            ' Export hides Section7 and Section8, and the Else branch shows them again, so each
            ' call sets their state rather than inheriting it from a report designer default.
            If Export Then
                ProspectReport.Section8.SectionFormat.EnableSuppress = True
                ProspectReport.Section7.SectionFormat.EnableSuppress = True
            Else
                ProspectReport.Section8.SectionFormat.EnableSuppress = False
                ProspectReport.Section7.SectionFormat.EnableSuppress = False
            End If


            If ReturnObject = 0 And Not Preview Then
                ProspectReport.PrintToPrinter(1, True, 0, 0)
                ' Only the printed report is disposed here. For codes 2 and 3, the caller owns the
                ' returned report or viewer and must dispose it.
                ProspectReport.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return DT
            ElseIf ReturnObject = 2 Then
                Return ProspectReport
            ElseIf ReturnObject = 3 Then
                Dim ReportViewer As New ReportViewer

                ReportViewer.CrystalReportViewer1.ReportSource = ProspectReport

                Return ReportViewer

            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If


        End Using

    End Function

    ''' <summary>
    ''' Lists only vendors with InActive = 0, ordered by name. Unlike the prospect report, it sets
    ''' no logo or header text.
    ''' </summary>
    Public Shared Function VendorExportReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal Preview As Boolean)

        Dim VendorReport As New crptVendorExportReport


        Dim SQL As String = "SELECT ID, Name, Address1, Address2, City, State, Zip, Phone1, Phone2, Fax, Email, Website, Contact, ContactPhone1, ContactPhone2, ContactFax, ContactEmail, ContactAddress, ContactCity, ContactState, ContactZip, Notes, InActive, Type, Fee, EnteredBy, EnteredDate, EditedBy, EditedDate, DrugCollectionFee, DrugOverageFee, AlcoholCollectionFee, AlcoholOverageFee FROM Vendor WHERE InActive=0 ORDER BY Name"


        Using Conn As New SqlConnection(Database.ConnectionString)
            Conn.Open()
            Dim Cmd As New SqlCommand(SQL, Conn)
            Dim Adapter As New SqlDataAdapter(Cmd)
            Dim DT As New dsVendorExportReport.VendorDataTable


            Adapter.Fill(DT)


            VendorReport.SetDataSource(DT)
            VendorReport.ReadRecords()

            If ReturnObject = 0 And Not Preview Then
                VendorReport.PrintToPrinter(1, True, 0, 0)
                VendorReport.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return DT
            ElseIf ReturnObject = 2 Then
                Return VendorReport
            ElseIf ReturnObject = 3 Then
                Dim ReportViewer As New ReportViewer

                ReportViewer.CrystalReportViewer1.ReportSource = VendorReport

                Return ReportViewer

            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If


        End Using

    End Function

    ''' <summary>
    ''' Fills the typed dataset through its table adapter rather than inline SQL. This function
    ''' opens no connection of its own; the adapter handles it during Fill.
    ''' </summary>
    Public Shared Function DocumentsLogReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ContractID As Long, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        Dim DES As New dsDocumentsLogReport
        Dim DET As New dsDocumentsLogReportTableAdapters.DocumentsLogReportTableAdapter
        Dim DER As New crptDocumentLogReport

        ' Turns off constraint checks so that rows breaking the typed dataset's keys or non-null
        ' columns do not make Fill throw.
        DES.EnforceConstraints = False

        ' The adapter's connection comes from Setup.CS, not Database.ConnectionString, so Setup
        ' must carry a valid connection string before this is called.
        DET.Connection.ConnectionString = Setup.CS
        ' Arguments are passed in the order the adapter's query declares them: StartDate, EndDate,
        ' then ContractID.
        DET.Fill(DES.DocumentsLogReportDataTable, StartDate, EndDate, ContractID)

        DER.SetDataSource(DES)
        ' 81 * 60 equals 4860, the same value the prospect report passes.
        SetPictureToLogo(DER.ReportDefinition.ReportObjects("Picture1"), DER.DataDefinition.FormulaFields("LogoPath"), 81 * 60)


        Dim UpdateText As TextObject

        UpdateText = DER.ReportDefinition.ReportObjects("Company")
        UpdateText.Text = Setup.Header1

        UpdateText = DER.ReportDefinition.ReportObjects("Address")
        UpdateText.Text = Setup.Header2

        UpdateText = DER.ReportDefinition.ReportObjects("CityStateZip")
        UpdateText.Text = Setup.Header3

        If ReturnObject = 0 And Not Preview Then

            DER.PrintToPrinter(1, True, 0, 0)
            DER.Dispose()

            Return Nothing
        ElseIf ReturnObject = 1 Then
            ' Returns the whole dataset, not a single table, unlike the code 1 branch of the
            ' prospect report.
            Return DES
        ElseIf ReturnObject = 2 Then
            Return DER

        ElseIf ReturnObject = 3 Then
            Dim ReportViewer As New ReportViewer

            ReportViewer.CrystalReportViewer1.ReportSource = DER

            Return ReportViewer

        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If


    End Function

    ''' <summary>
    ''' Fills the request data for one PrevEmpID and sets the signature picture from SigID. SigOnly
    ''' decides whether DetailSection3 is shown.
    ''' </summary>
    Public Shared Function SPHRequestReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal PrevEmpID As Long, ByVal SigID As Long, ByVal SigOnly As Boolean, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        Dim DES As New dsSPHRequestReport
        Dim DET As New dsSPHRequestReportTableAdapters.SPHRequestTableAdapter
        Dim DER As New crptSPHRequestReport

        DES.EnforceConstraints = False

        DET.Connection.ConnectionString = Setup.CS
        DET.Fill(DES.SPHRequestDataTable, PrevEmpID)

        DER.SetDataSource(DES)
        ' The picture object and the formula field are looked up by name, so renaming either one
        ' in the report design breaks this call.
        SetPictureToSignature(DER.ReportDefinition.ReportObjects("picSigBackground"), DER.DataDefinition.FormulaFields("pathSigBackground"), SigID, 3600)

        ' SigOnly set to True hides DetailSection3, and False shows it explicitly.
        If SigOnly Then
            DER.DetailSection3.SectionFormat.EnableSuppress = True
        Else
            DER.DetailSection3.SectionFormat.EnableSuppress = False

        End If


        If ReturnObject = 0 And Not Preview Then

            DER.PrintToPrinter(1, True, 0, 0)
            DER.Dispose()

            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return DES
        ElseIf ReturnObject = 2 Then
            Return DER

        ElseIf ReturnObject = 3 Then
            Dim ReportViewer As New ReportViewer

            ReportViewer.CrystalReportViewer1.ReportSource = DER

            Return ReportViewer

        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If


    End Function

    ''' <summary>
    ''' Builds the same report as SPHRequestReportPrint, then returns it as PDF bytes instead of
    ''' printing or handing back objects.
    ''' </summary>
    Public Shared Function SPHRequestReportSave(ByRef Setup As SetupClass, ByVal PrevEmpID As Long, ByVal SigID As Long, ByVal SigOnly As Boolean) As Tuple(Of Int32, Byte())

        Dim DES As New dsSPHRequestReport
        Dim DET As New dsSPHRequestReportTableAdapters.SPHRequestTableAdapter
        Dim DER As New crptSPHRequestReport

        DES.EnforceConstraints = False

        DET.Connection.ConnectionString = Setup.CS
        DET.Fill(DES.SPHRequestDataTable, PrevEmpID)

        DER.SetDataSource(DES)
        SetPictureToSignature(DER.ReportDefinition.ReportObjects("picSigBackground"), DER.DataDefinition.FormulaFields("pathSigBackground"), SigID, 3600)

        If SigOnly Then
            DER.DetailSection3.SectionFormat.EnableSuppress = True
        Else
            DER.DetailSection3.SectionFormat.EnableSuppress = False

        End If

        Dim S As Stream = DER.ExportToStream(ExportFormatType.PortableDocFormat)

        ' VB array bounds are inclusive, so Length - 1 gives exactly Length elements. For example,
        ' a 5000-byte PDF gives B(4999), which holds 5000 bytes.
        Dim B(S.Length() - 1) As Byte
        S.Read(B, 0, S.Length())
        S.Close()

        DER.Dispose()

        ' Item1 is the byte count and Item2 the PDF bytes.
        Return New Tuple(Of Integer, Byte())(B.Length, B)


    End Function
    ''' <summary>
    ''' Uses the same request dataset and adapter as the request report, but lays the data out with
    ''' the response report design.
    ''' </summary>
    Public Shared Function SPHResponseReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal PrevEmpID As Long, ByVal SigID As Long, ByVal SigOnly As Boolean, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        Dim DES As New dsSPHRequestReport
        Dim DET As New dsSPHRequestReportTableAdapters.SPHRequestTableAdapter
        Dim DER As New crptSPHResponseReport

        DES.EnforceConstraints = False

        DET.Connection.ConnectionString = Setup.CS
        DET.Fill(DES.SPHRequestDataTable, PrevEmpID)

        DER.SetDataSource(DES)
        SetPictureToSignature(DER.ReportDefinition.ReportObjects("picSigBackground"), DER.DataDefinition.FormulaFields("pathSigBackground"), SigID, 3600)

        If SigOnly Then
            DER.DetailSection3.SectionFormat.EnableSuppress = True
        Else
            DER.DetailSection3.SectionFormat.EnableSuppress = False

        End If


        If ReturnObject = 0 And Not Preview Then

            DER.PrintToPrinter(1, True, 0, 0)
            DER.Dispose()

            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return DES
        ElseIf ReturnObject = 2 Then
            Return DER

        ElseIf ReturnObject = 3 Then
            Dim ReportViewer As New ReportViewer

            ReportViewer.CrystalReportViewer1.ReportSource = DER

            Return ReportViewer

        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If


    End Function

    ''' <summary>
    ''' PDF counterpart of SPHResponseReportPrint, built from the same data and with the same
    ''' SigOnly handling.
    ''' </summary>
    Public Shared Function SPHResponseReportSave(ByRef Setup As SetupClass, ByVal PrevEmpID As Long, ByVal SigID As Long, ByVal SigOnly As Boolean) As Tuple(Of Int32, Byte())

        Dim DES As New dsSPHRequestReport
        Dim DET As New dsSPHRequestReportTableAdapters.SPHRequestTableAdapter
        Dim DER As New crptSPHResponseReport

        DES.EnforceConstraints = False

        DET.Connection.ConnectionString = Setup.CS
        DET.Fill(DES.SPHRequestDataTable, PrevEmpID)

        DER.SetDataSource(DES)
        SetPictureToSignature(DER.ReportDefinition.ReportObjects("picSigBackground"), DER.DataDefinition.FormulaFields("pathSigBackground"), SigID, 3600)

        If SigOnly Then
            DER.DetailSection3.SectionFormat.EnableSuppress = True
        Else
            DER.DetailSection3.SectionFormat.EnableSuppress = False

        End If

        Dim S As Stream = DER.ExportToStream(ExportFormatType.PortableDocFormat)

        Dim B(S.Length() - 1) As Byte
        S.Read(B, 0, S.Length())

        DER.Dispose()

        ' Item1 is taken from the stream length, which is the same size B was allocated with.
        Return New Tuple(Of Integer, Byte())(S.Length(), B)


    End Function

    ''' <summary>
    ''' Renders one test request by RequestID straight to PDF, with no logo, header text or
    ''' ReturnObject choice.
    ''' </summary>
    Public Shared Function DrugAlcoholTestRequestReportPrint(ByRef Setup As SetupClass, ByVal RequestID As Int64) As Tuple(Of Int32, Byte())

        Dim DES As New dpDrugAlcoholTestRequest
        Dim DET As New dpDrugAlcoholTestRequestTableAdapters.DrugAlcoholTestRequestTableAdapter
        Dim DER As New crptDrugAlcoholTestRequestReport

        DES.EnforceConstraints = False

        DET.Connection.ConnectionString = Setup.CS
        DET.Fill(DES.DrugAlcoholTestRequestDataTable, RequestID)

        DER.SetDataSource(DES)

        Dim S As Stream = DER.ExportToStream(ExportFormatType.PortableDocFormat)

        Dim B(S.Length() - 1) As Byte
        S.Read(B, 0, S.Length())

        DER.Dispose()

        Return New Tuple(Of Integer, Byte())(S.Length(), B)


    End Function
    ''' <summary>
    ''' Same data and flow as DrugAlcoholTestRequestReportPrint, but rendered with the second report
    ''' design.
    ''' </summary>
    Public Shared Function DrugAlcoholTestRequestReportPrint2(ByRef Setup As SetupClass, ByVal RequestID As Int64) As Tuple(Of Int32, Byte())

        Dim DES As New dpDrugAlcoholTestRequest
        Dim DET As New dpDrugAlcoholTestRequestTableAdapters.DrugAlcoholTestRequestTableAdapter
        Dim DER As New crptDrugAlcoholTestRequestReport2

        DES.EnforceConstraints = False

        DET.Connection.ConnectionString = Setup.CS
        DET.Fill(DES.DrugAlcoholTestRequestDataTable, RequestID)

        DER.SetDataSource(DES)

        Dim S As Stream = DER.ExportToStream(ExportFormatType.PortableDocFormat)

        Dim B(S.Length() - 1) As Byte
        S.Read(B, 0, S.Length())

        DER.Dispose()

        Return New Tuple(Of Integer, Byte())(S.Length(), B)


    End Function

End Class

''' <summary>
''' Holds the connection string that the table adapters use and four header lines. Header1 to
''' Header3 fill the Company, Address and CityStateZip objects on reports that show them.
''' </summary>
Public Class SetupClass
    Private mHeader1 As String = ""
    Private mHeader2 As String = ""
    Private mHeader3 As String = ""
    Private mHeader4 As String = ""
    Private mCS As String = ""
    ''' <summary>
    ''' Defaults to True for every instance, including those made with either constructor, until the
    ''' property is set.
    ''' </summary>
    Private mUseNewWasteFactorCalculation As Boolean = True

    Public Sub New(ByVal CS As String, ByVal Header1 As String, ByVal Header2 As String, ByVal Header3 As String, ByVal Header4 As String)
        mHeader1 = Header1
        mHeader2 = Header2
        mHeader3 = Header3
        mHeader4 = Header4
        mCS = CS

    End Sub

    ''' <summary>
    ''' Leaves every string empty, so SetValues or the properties must be set before the instance is
    ''' passed to an adapter-based report.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Replaces all five values at once. It does not touch UseNewWasteFactorCalculation.
    ''' </summary>
    Public Sub SetValues(ByVal CS As String, ByVal Header1 As String, ByVal Header2 As String, ByVal Header3 As String, ByVal Header4 As String)
        mHeader1 = Header1
        mHeader2 = Header2
        mHeader3 = Header3
        mHeader4 = Header4
        mCS = CS

    End Sub

    Public Property CS() As String
        Get
            Return mCS
        End Get
        Set(ByVal value As String)
            mCS = value
        End Set
    End Property

    Public Property Header1() As String
        Get
            Return mHeader1
        End Get
        Set(ByVal value As String)
            mHeader1 = value
        End Set
    End Property

    Public Property Header2() As String
        Get
            Return mHeader2
        End Get
        Set(ByVal value As String)
            mHeader2 = value
        End Set
    End Property

    Public Property Header3() As String
        Get
            Return mHeader3
        End Get
        Set(ByVal value As String)
            mHeader3 = value
        End Set
    End Property

    Public Property Header4() As String
        Get
            Return mHeader4
        End Get
        Set(ByVal value As String)
            mHeader4 = value
        End Set
    End Property

    Public Property UseNewWasteFactorCalculation() As Boolean
        Get
            Return Me.mUseNewWasteFactorCalculation
        End Get
        Set(ByVal value As Boolean)
            Me.mUseNewWasteFactorCalculation = value
        End Set
    End Property


End Class
