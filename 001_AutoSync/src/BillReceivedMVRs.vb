' Finds MVR reports that are still flagged for billing. For each one it writes a closed customer
' contact with a single task line, or updates the driver instead, and then clears the billing
' flag. Run fetches the pending list once, then calls BillReport and then FlagReportAsBilled for
' every report, and each of those opens its own connection. If BillReport throws, that report
' keeps NeedsBilled=1. GetSyncDelay uses the same filter as the fetch and returns 0 while any such
' report exists, 86400 otherwise.
Imports System.Data.SqlClient

Public Class BillReceivedMVRs
    Inherits ServiceBase

    ''' <summary>
    ''' Holds one pending report row; LiveMVRMonitorEnrollmentTX is true only when the report's
    ''' RequestedBy is exactly 'Monitoring Request'.
    ''' </summary>
    Structure MvrReportData
        Property reportId As Integer
        Property contractId As Integer
        Property driverId As Integer
        Property DoNotBill As Boolean
        Property LiveMVRMonitorEnrollmentTX As Boolean
    End Structure

    Public Overrides Sub Initialize()

    End Sub

    Public Overrides Function GetSyncDelay() As Integer
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("SELECT COUNT(*) FROM SuperVision_MVRReport 
                WHERE NeedsBilled=1 AND NOT contractId IS NULL", cn)
            ' This is the same WHERE clause as GetNewMvrReports, so a nonzero delay means that
            ' fetch would return nothing.
            If cmd.ExecuteScalar > 0 Then Return 0
            Return 86400
        End Using
    End Function

    Public Overrides Function Run() As String
        Dim reports = GetNewMvrReports()
        ' Flagging comes after billing, so if BillReport throws, the loop stops and that report
        ' stays pending for the next run.
        For Each report In reports
            BillReport(report)
            FlagReportAsBilled(report)
        Next

        ' The count includes reports that BillReport skips for a zero contract, because those are
        ' still flagged as billed.
        Return String.Format("MVR Report Billings.  {0} MVRs billed.", reports.Count)
    End Function

    Private Function GetNewMvrReports() As List(Of MvrReportData)
        Dim rtn As New List(Of MvrReportData)
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            ' The ISNULL defaults let CInt and CBool succeed on NULL columns; contractId comes
            ' back 0 only if it is stored as 0, since NULL contracts are filtered out.
            Dim cmd As New SqlCommand("SELECT id, ISNULL(contractId,0), ISNULL(driverId,0), ISNULL(DoNotBill,0),CASE WHEN RequestedBy='Monitoring Request' THEN 1 ELSE 0 END FROM SuperVision_MVRReport 
                WHERE NeedsBilled=1 AND NOT contractId IS NULL", cn)
            Dim rdr = cmd.ExecuteReader
            Do While rdr.Read
                rtn.Add(New MvrReportData With {
                        .reportId = CInt(rdr(0)),
                        .contractId = CInt(rdr(1)),
                        .driverId = CInt(rdr(2)),
                        .DoNotBill = CBool(rdr(3)),
                        .LiveMVRMonitorEnrollmentTX = CBool(rdr(4))
                        })
            Loop
        End Using
        Return rtn
    End Function

    Private Sub BillReport(report As MvrReportData)
        ' A zero contract produces no billing rows, but Run still clears its NeedsBilled flag.
        If report.contractId = 0 Then Return
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            ' One command is reused for every statement below, so its parameters accumulate
            ' (taskId, then reportId, qty and contactId, then driverid), and later statements rely
            ' on ones added earlier.
            Dim cmd As New SqlCommand("", cn)

            cmd.CommandText = "SELECT ID FROM ContactTaskType WHERE LiveMVR=1"
            ' With no LiveMVR task type, ExecuteScalar returns Nothing and CInt turns it into a
            ' taskId of 0.
            cmd.Parameters.AddWithValue("taskId", CInt(cmd.ExecuteScalar))

            Dim hasNonDriverItems As Boolean = False

            If Not report.DoNotBill Then
                ' Example: a NULL ReportSource with a pre-employment row requested by 'HR' gives
                ' EnteredBy '[MVR] (HR)' and EmployeeID 0; without that row, the request's
                ' sentById becomes EmployeeID. The trailing SELECT @@IDENTITY returns the new
                ' contact ID.
                cmd.CommandText = "INSERT INTO CustomerContact (
                    EnteredBy,EnteredDate,ContractID,EditedBy,EditedDate,EmployeeID,StartTime,EndTime,TravelTime,ContactTypeID,
                    ShortDescription,Description,Location,Status)
               SELECT CASE WHEN ISNULL(DriverPreEmploymentMVR.ID,0)=0 THEN ISNULL(Rep.ReportSource,'[MVR]') ELSE ISNULL(Rep.ReportSource,'[MVR]')+' (' + ISNULL(DriverPreEmploymentMVR.RequestedBy,'') + ')' END,
                    GETDATE(),rep.contractId,
                    CASE WHEN ISNULL(DriverPreEmploymentMVR.ID,0)=0 THEN ISNULL(Rep.ReportSource,'[MVR]') ELSE ISNULL(Rep.ReportSource,'[MVR]')+' (' + ISNULL(DriverPreEmploymentMVR.RequestedBy,'') + ')' END,GETDATE(),
                    CASE WHEN ISNULL(DriverPreEmploymentMVR.ID,0)=0 THEN ISNULL(req.sentById,0) ELSE 0 END,
                    GETDATE(),GETDATE(),0,5,     'MVR - ' + ISNULL(rep.FirstName+' ','')+ISNULL(rep.MiddleName+' ','')+ISNULL(rep.LastName,''),
                    '','','Closed'
                FROM SuperVision_MVRReport rep LEFT JOIN SuperVision_MVRRequest req ON req.reportId=rep.id LEFT JOIN DriverPreEmploymentMVR ON req.ID=DriverPreEmploymentMVR.MVRRequestID
                WHERE rep.id=@reportId
                SELECT @@IDENTITY;"
                cmd.Parameters.AddWithValue("reportId", report.reportId)
                cmd.Parameters.AddWithValue("qty", 1)

                ' contactId exists only when DoNotBill is false, and both task inserts below also
                ' require that.
                cmd.Parameters.AddWithValue("contactId", CInt(cmd.ExecuteScalar))
            End If

            ' Reports with a driver get category 'Driver', others a blank category, but the
            ' inserts are otherwise the same. ItemDesc is 'Last, First Middle', with ' - LiveMVR
            ' Monitoring Request' appended for monitoring requests.
            If report.driverId > 0 And Not report.DoNotBill Then
                cmd.CommandText = "INSERT INTO CustomerContactTask (
                        ContactID,TaskID,Qty,Category,ItemDesc,Notes,Complete,Price,ItemID, MVRState,MVRStateType)
                    SELECT @contactId, @taskId, @qty, 'Driver',
                        ISNULL(LastName+', ','') + ISNULL(FirstName+' ','')+ISNULL(MiddleName,'')+'" & IIf(report.LiveMVRMonitorEnrollmentTX, " - LiveMVR Monitoring Request", "") & "',
                        '" & IIf(report.LiveMVRMonitorEnrollmentTX, "LiveMVR Monitoring Request", "") & "', 1, NULL, SuperVision_MVRReport.driverId, LicenseState,isnull(SuperVision_MVRRequest.ReportType,'') AS ReportType
                    FROM SuperVision_MVRReport left join SuperVision_MVRRequest on SuperVision_MVRReport.id=SuperVision_MVRRequest.reportId WHERE SuperVision_MVRReport.id=@reportId"
                cmd.ExecuteNonQuery()

            ElseIf Not report.DoNotBill Then
                cmd.CommandText = "INSERT INTO CustomerContactTask (
                        ContactID,TaskID,Qty,Category,ItemDesc,Notes,Complete,Price,ItemID, MVRState,MVRStateType)
                    SELECT @contactId, @taskId, @qty, '',
                        ISNULL(LastName+', ','') + ISNULL(FirstName+' ','')+ISNULL(MiddleName,'')+'" & IIf(report.LiveMVRMonitorEnrollmentTX, " - LiveMVR Monitoring Request", "") & "',
                        '" & IIf(report.LiveMVRMonitorEnrollmentTX, "LiveMVR Monitoring Request", "") & "', 1, NULL, SuperVision_MVRReport.driverId, LicenseState,isnull(SuperVision_MVRRequest.ReportType,'') AS ReportType
                    FROM SuperVision_MVRReport left join SuperVision_MVRRequest on SuperVision_MVRReport.id=SuperVision_MVRRequest.reportId WHERE SuperVision_MVRReport.id=@reportId"
                cmd.ExecuteNonQuery()

            End If

            ' An unbilled report with a driver instead marks that driver's DPQ MVR as completed,
            ' stamped with the current date and time, with status 'Completed - Review Needed'.
            If report.DoNotBill And report.driverId > 0 Then
                cmd.CommandText = "UPDATE Driver SET DPQMVRCompleted=1,DPQMVRCompletedDate=GETDATE(),DPQMVRCompletedBy='SUPERVISION - ' + CONVERT(CHAR(30),  GETDATE(), 22),DPQMVRStatus='Completed - Review Needed' WHERE id=@driverid"
                cmd.Parameters.AddWithValue("driverid", report.driverId)
                cmd.ExecuteNonQuery()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Clearing NeedsBilled drops the report from both GetSyncDelay's count and the next fetch.
    ''' </summary>
    Private Sub FlagReportAsBilled(report As MvrReportData)
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("UPDATE SuperVision_MVRReport SET NeedsBilled=0 WHERE id=@reportId", cn)
            cmd.Parameters.AddWithValue("reportId", report.reportId)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
