Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing
Imports Logic
Imports ReportingClass
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Rebuilds a per-application summary table from the employment and unemployment periods. It walks
''' that table from newest to oldest, inserts a MISSING row for every gap over 30 days, and disables
''' the agreement picker when a gap exists or the oldest start is too recent. A label states the
''' required number of years whenever coverage is short. The first request builds and binds this
''' grid. Each postback instead stores the employment history report as a PDF inside one transaction
''' and then runs validation, and only a valid page enables the next step.
''' </summary>
Public Class EmploymentSummary2
    Inherits System.Web.UI.Page
    Private HasEnoughHistory As Boolean = False

    ''' <summary>
    ''' Saving runs on every postback before validation, so the PDF page is stored even while the
    ''' agreement is still unchecked.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not Page.IsPostBack Then 'page load event
                _LoadForm()
                _LoadLists()
            Else
                _SaveAll()
                Page.Validate()
                ' The next step is unlocked only when every validator on the page passed.
                If Page.IsValid Then Master.EnableNextPage()
            End If
        Catch ex As Exception
            ' Logic.Error.Log returns an id, and that id is passed to the error page in the query
            ' string.
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub
    ''' <summary>
    ''' Required coverage is 3 years, or 10 when includeDach is set.
    ''' </summary>
    Private Sub _LoadLists()
        Dim numYears As Short = 3
        Dim hasError As Boolean = False
        If Master.app.includeDach = True Then numYears = 10
        Using conn As New SqlClient.SqlConnection(Database.ConnectionString)
            Dim sql As String = "
INSERT INTO OBDAVIO_DriverPortal.dbo.web_DriverEmploymentSummary (AppID,Status,Note,StartDate,EndDate,RefID)
SELECT AppID,'Employed' AS Status,CompanyName AS Note,EmployedFrom AS StartDate, EmployedTo AS EndDate,ID FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationEmploymentHistory WHERE AppID=@AppID
UNION
SELECT AppID,'Unemployed' AS Status,Comments AS Note,StartDate AS StartDate, EndDate AS EndDate,ID FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationUnemployment WHERE AppID=@AppID
ORDER BY EndDate DESC"
            ' This application's summary rows are deleted before the union insert, so each load
            ' rebuilds them and earlier MISSING rows do not pile up.
            Dim deleteSQL As String = "DELETE FROM OBDAVIO_DriverPortal.dbo.web_DriverEmploymentSummary WHERE AppID=@AppID"
            conn.Open()
            Using sqlcmd As New SqlClient.SqlCommand(deleteSQL, conn)
                sqlcmd.Connection = conn
                sqlcmd.Parameters.AddWithValue("AppID", Master.app.id)
                sqlcmd.ExecuteNonQuery()
                ' The one command and its single AppID parameter serve the delete, the union
                ' insert and the read below.
                sqlcmd.CommandText = sql
                sqlcmd.ExecuteNonQuery()
                Dim reader As SqlClient.SqlDataReader
                'check for gaps              
                Dim prevDate As DateTime = DateAdd(DateInterval.Day, 0, Now.Date) ' use today as the initial start point for comparison
                ' Both values start at today, so the newest period is itself checked against
                ' today: a last job that ended 45 days ago yields a 45-day gap.
                Dim oldestStartDate As DateTime = Now.Date 'use today for initiall check
                ' Null start or end dates are read as today, so an open-ended period counts as
                ' reaching today and an ongoing job adds no gap at the top of the timeline.
                sqlcmd.CommandText = "SELECT ID,AppID,Status,Note,CAST(ISNULL(StartDate,GETDATE()) AS DATE) AS StartDate,CAST(ISNULL(EndDate,GETDATE()) AS DATE) AS EndDate,refid FROM OBDAVIO_DriverPortal.dbo.web_DriverEmploymentSummary WHERE AppID=@AppID ORDER BY EndDate DESC"
                reader = sqlcmd.ExecuteReader
                While reader.Read = True
                    ' Rows come newest end date first, so this measures from the current row's end
                    ' to the earliest start of the periods read before it, or to today for the first row.
                    ' Example: the previous period started 100 days ago and this one ended 140
                    ' days ago, so daydiff is 40, which is over 30 and records a gap.
                    Dim daydiff As Double = DateDiff(DateInterval.Day, CDate(reader("EndDate")), prevDate)
                    ' Exactly 30 days is tolerated, and 31 or more is flagged.
                    If daydiff > 30 Then
                        Using insertConn As New SqlClient.SqlConnection(Database.ConnectionString) 'open another connection because current connection is busy with reader
                            Dim insertsql As String = "INSERT INTO OBDAVIO_DriverPortal.dbo.web_DriverEmploymentSummary (AppID,Status,Note,StartDate,EndDate,RefID) VALUES (@AppID,'MISSING','',@StartDate,@EndDate,0)"
                            insertConn.Open()
                            Using insertSqlcmd As New SqlClient.SqlCommand(deleteSQL, conn)
                                insertSqlcmd.Connection = insertConn
                                insertSqlcmd.CommandText = insertsql
                                insertSqlcmd.Parameters.AddWithValue("AppID", Master.app.id)
                                ' The MISSING row spans the uncovered stretch, from this period's
                                ' end to the later period's start.
                                insertSqlcmd.Parameters.AddWithValue("StartDate", CDate(reader("EndDate")))
                                insertSqlcmd.Parameters.AddWithValue("EndDate", prevDate)
                                insertSqlcmd.ExecuteNonQuery()
                            End Using
                        End Using
                        ' Any single gap is enough to block the agreement below.
                        hasError = True
                    End If
                    If reader("StartDate") < oldestStartDate Then oldestStartDate = reader("StartDate")
                    ' The next row is measured against the earliest start read so far, which chains
                    ' the periods backwards in time.
                    prevDate = oldestStartDate
                End While
                reader.Close()
                ' The picker is blocked when the oldest start is later than today minus numYears
                ' years, or when a gap was found. With numYears 3 and an oldest start two years
                ' ago, the picker is unchecked and disabled, so the agreement validator cannot
                ' pass.
                If oldestStartDate > DateAdd(DateInterval.Year, (numYears * -1), Now.Date) Or hasError = True Then
                ynAgree.Checked = False
                ynAgree.Enabled = False
                End If
                ' The years test is repeated without the gap flag, so the message appears only for
                ' too-short coverage. Gaps show up only as yellow rows.
                If oldestStartDate > DateAdd(DateInterval.Year, (numYears * -1), Now.Date) Then
                    ' With includeDach set, this asks for 10 years.
                    lblMinYears.Text = "You have to enter a minimum of " & numYears & " years before continuing."
                    lblMinYears.Visible = True
                Else
                    lblMinYears.Text = ""
                    lblMinYears.Visible = False
                    End If
                Using adapter As New SqlClient.SqlDataAdapter
                        ' The command still holds the summary SELECT, so the grid also shows the
                        ' MISSING rows inserted during the loop.
                        adapter.SelectCommand = sqlcmd
                        Using dt As New DataTable
                            adapter.Fill(dt)
                            DocList.DataSource = dt
                            DocList.DataBind()
                        End Using
                    End Using
                End Using
                End Using
    End Sub
    Protected Sub validateChkAgree_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs)
        args.IsValid = ynAgree.Checked
    End Sub
    Protected Sub OnRowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles DocList.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Only the first cell's text is compared, so highlighting depends on Status being the
            ' first column.
            Dim val As String = e.Row.Cells(0).Text.ToString()
            If val = "MISSING" Then
                e.Row.BackColor = Color.Yellow
            End If
        End If
    End Sub

    Private Sub _LoadForm()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Dim sqlcmd As New SqlCommand("
                SELECT
                    -- driver info
                    isnull(agreement_clientpolicies,0) AS agreement_Clientpolicies
                FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication WHERE id=@appId", connection)
            sqlcmd.Parameters.AddWithValue("appId", Master.app.id)
            Dim reader As SqlDataReader = sqlcmd.ExecuteReader
            reader.Read()
        End Using
    End Sub
    Private Sub _SaveAll()
        Using connection As New SqlClient.SqlConnection(Database.ConnectionString)
            connection.Open()
            ' The form save and the PDF save share one transaction, so both are committed
            ' together, or neither is kept if either throws.
            Using transaction As SqlClient.SqlTransaction = connection.BeginTransaction
                _SaveForm(connection, transaction)
                _SaveDocument(connection, transaction)
                transaction.Commit()
            End Using
        End Using
    End Sub
    Private Sub _SaveForm(connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
    End Sub
    ''' <summary>
    ''' The report data is read on the caller's connection and transaction, so it sees the same
    ''' state that is being saved.
    ''' </summary>
    Private Sub _SaveDocument(connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim dsEmplHistory As New dsDPEmploymentHistory
        Dim dpEmploymentHistoryTA As New TransactionalDPEmploymentTableAdapter
        Dim dpUnemploymentHistoryTA As New TransactionalDPUnemploymentTableAdapter

        Using rpt As New crptDPEmploymentHistory
            dpEmploymentHistoryTA.SetConnection(connection, transaction)
            dpEmploymentHistoryTA.Fill(dsEmplHistory.DPEmploymentDataTable, Master.app.id)
            Dim objSub As ReportDocument
            ' The subreport receives the same dataset through its own SetDataSource call.
            objSub = rpt.OpenSubreport("UnemploymentHistory")
            dpUnemploymentHistoryTA.SetConnection(connection, transaction)
            dpUnemploymentHistoryTA.Fill(dsEmplHistory.DPUnemploymentDataTable, Master.app.id)
            objSub.SetDataSource(dsEmplHistory)
            rpt.SetDataSource(dsEmplHistory)
            Dim pdfData As Byte() = Reporting.StreamToByteArray(rpt)

            ' Update-then-insert keeps one PDF row per appId and pageFileName, so a repeat
            ' postback overwrites the employmenthistory page instead of adding another.
            Dim upsertSql = "
                UPDATE OBDAVIO_DriverPortal.dbo.web_DriverApplicationPdf SET pageTitle=@pageTitle, pdfData=@pdfData, pdfDataSize=@pdfDataSize, pageOrder=@pageOrder
                WHERE appId=@appId AND pageFileName=@pageFileName;
                IF @@ROWCOUNT = 0 BEGIN
                    INSERT INTO OBDAVIO_DriverPortal.dbo.web_DriverApplicationPdf (appId, pageTitle, pageFileName, pdfData, pdfDataSize, pageOrder)
                    VALUES (@appId, @pageTitle, @pageFileName, @pdfData, @pdfDataSize, @pageOrder);
                END"
            Dim sqlcmd As New SqlClient.SqlCommand(upsertSql, connection, transaction)
            sqlcmd.Parameters.AddWithValue("appId", Master.app.id)
            sqlcmd.Parameters.AddWithValue("pageTitle", "Employment History")
            sqlcmd.Parameters.AddWithValue("pageFileName", "employmenthistory")
            sqlcmd.Parameters.AddWithValue("pageOrder", 100)
            sqlcmd.Parameters.AddWithValue("pdfData", pdfData)
            sqlcmd.Parameters.AddWithValue("pdfDataSize", pdfData.Length)
            sqlcmd.ExecuteNonQuery()
        End Using
    End Sub
    Protected Sub btnAddEmployment_Click(sender As Object, e As EventArgs) Handles btnAddEmployment.Click
        ' Passes id 0 and the current application's id in the query string.
        Response.Redirect("EmploymentHistoryAdd.aspx?id=0&appid=" & Master.app.id)
    End Sub
End Class
