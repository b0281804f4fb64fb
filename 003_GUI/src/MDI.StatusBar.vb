' Runs the main MDI window's title, status-bar clocks and administrative menu. The constructor
' sets the title from the ClickOnce deployment or from the assembly. Two timers each start a
' worker thread. One adds the cached server offset to the local clock; the other asks the database
' how many minutes have passed since the newest automation log row and since the newest successful
' Google sync. Each worker guards itself with its own busy flag and hands its results to label
' setters through Invoke, which show dashes after a failure. The menu handlers open entry forms
' through their default instances, mostly calling LoadNew after ShowNormal.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Google.Apis.Calendar.v3.Data
Imports Logic
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports CompanySettings = Logic.CompanySettings

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    '---------------------------------------
    '--- The following are used globally ---
    '---------------------------------------
    Public DBConn As New SqlClient.SqlConnection
    ''' <summary>
    ''' Like DBConn above, these connections start with an empty connection string and none is
    ''' opened in this class, so each needs ConnectionString set before Open; the status worker
    ''' below opens its own connection from Database.ConnectionString instead.
    ''' </summary>
    Public DBConn2 As New SqlClient.SqlConnection
    Public DBConn3 As New SqlClient.SqlConnection
    Public DBConn4 As New SqlClient.SqlConnection
    Public DBConn5 As New SqlClient.SqlConnection
    Public DBConn6 As New SqlClient.SqlConnection
    Public DBConn9 As New SqlClient.SqlConnection
    Public DBConn10 As New SqlClient.SqlConnection


    Public DBConnectionString As String = ""


    ''' <summary>
    ''' Document category IDs are public Int64 fields rather than constants, so callers read them
    ''' through the MDI instance.
    ''' </summary>
    Public DocCategoryID_Accident As Int64 = 1
    Public DocCategoryID_Billing As Int64 = 2
    Public DocCategoryID_Driver As Int64 = 3
    Public DocCategoryID_DrugAndAlcohol As Int64 = 4
    Public DocCategoryID_Portal As Int64 = 5
    Public DocCategoryID_Registration As Int64 = 6
    Public DocCategoryID_Roadside As Int64 = 7
    Public DocCategoryID_Training As Int64 = 8
    Public DocCategoryID_Vehicle As Int64 = 9
    Public DocCategoryID_ClientContact As Int64 = 10
    Public DocCategoryID_ClientNote As Int64 = 11

    ''' <summary>
    ''' Maintenance uses 15; IDs 12 to 14 have no field here.
    ''' </summary>
    Public DocCategoryID_Maintenance As Int64 = 15

    '--------------------------------------------
    '--- The following are used internally to the MDI ---
    '--------------------------------------------

    Private _IsTimeUpdateBusy As Boolean = False
    ''' <summary>
    ''' Busy flags for the two status workers: each is set when a fetch starts and cleared in its
    ''' Finally, so a tick that finds one set starts no new thread.
    ''' </summary>
    Private _IsAutoServUpdatebusy As Boolean = False

    '--- Form Level Loading Procedures ---

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        With My.Application.Info
            If ClickOnce.IsNetworkDeployed Then
                Text = "CAMS.Net " & ClickOnce.CurrentVersion.ToString()
            Else
                ' Otherwise the assembly's Title attribute is used, falling back to the assembly
                ' file name without extension when Title is empty.
                Text = If(.Title = "", System.IO.Path.GetFileNameWithoutExtension(.AssemblyName), .Title)
            End If
        End With
        ' First throws InvalidOperationException if the form holds no MdiClient; a form becomes an
        ' MDI container by getting one, so this must stay after InitializeComponent.
        _mdiClient = Controls.OfType(Of MdiClient).First
        mainMenu.CanOverflow = True
    End Sub

    Private Sub MDI_FormClosed(sender As Object, e As EventArgs) Handles Me.FormClosed
        ' Closing the main window logs the current user out through Logic.User.
        Logic.User.Logout()
    End Sub

    Private Sub MDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _OnConnectionSet()
    End Sub

    Private Sub MDI_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        ' The menu state follows the dashboard's wrapped control when a dashboard exists,
        ' otherwise the logo control.
        Dim editUI As Control = If(_dashboard IsNot Nothing, _dashboard.WrappedControl, _logo)
        Dim update As New MethodInvoker(Sub() _SetMenuStatus(editUI))
        If editUI IsNot Nothing Then
            ' BeginInvoke queues the update to run after the activation message is handled, so the
            ' menus match whichever child is active by then; nothing is queued when the chosen
            ' control is Nothing.
            BeginInvoke(update)
        End If
    End Sub

#Region "Time Updater"

    Private Sub clkStatusUpdate_Tick() Handles clkTimeUpdate.Tick
        ' Checking the flag here avoids creating a thread on every tick while a fetch is still
        ' running; the worker checks the flag again itself.
        If _IsTimeUpdateBusy = True Then Exit Sub
        Dim thread As New Threading.Thread(Sub() _FetchServerTime())
        thread.Start()
    End Sub


#End Region

#Region "Automated Server Updater"

    Private Sub clkAutoServUpdate_Tick() Handles clkAutoServUpdate.Tick
        If _IsAutoServUpdatebusy = True Then Exit Sub
        ' Each tick that finds no fetch running starts a new thread, so the two database queries
        ' never block the UI thread.
        Dim thread As New Threading.Thread(Sub() _FetchAutoServStatus())
        thread.Start()
    End Sub

#End Region

    Private Sub _FetchAutoServStatus()
        ' Exchange sets the flag to True and returns its old value, so a second worker that starts
        ' before the first clears it leaves without querying.
        If Interlocked.Exchange(_IsAutoServUpdatebusy, True) Then Exit Sub
        Try
            ' A new connection per run, disposed by Using, keeps this worker apart from the shared
            ' DBConn fields above.
            Using cnn As New SqlClient.SqlConnection(Database.ConnectionString)
                cnn.Open()
                ' Minutes between the newest AutomationServer_Log row's LogDate and the database's
                ' GETDATE(), so the age is measured on the server's clock, not this PC's.
                Dim cmd As New SqlClient.SqlCommand("SELECT TOP 1 DATEDIFF(MINUTE, LogDate, GETDATE())
                    FROM AutomationServer_Log ORDER BY ID DESC", cnn)
                ' The same age for the newest GoogleAPISyncLog row whose Result is 'Success';
                ' failed syncs do not reset it.
                Dim cmd2 As New SqlClient.SqlCommand("SELECT TOP 1 DATEDIFF(MINUTE, LogDate, GETDATE()) FROM GoogleAPISyncLog WHERE Result='Success' ORDER BY ID DESC", cnn)
                ' ExecuteScalar returns Nothing when the table has no matching row, which the
                ' setters show as dashes.
                Dim lastRun As Object = cmd.ExecuteScalar
                Dim lastGoogleRun As Object = cmd2.ExecuteScalar
                ' Invoke runs both setters on the UI thread and waits, so the two labels change
                ' together and the Finally below runs only after they are updated.
                Invoke(New MethodInvoker(Sub()
                                             _SetAutoServStatus(lastRun)
                                             _SetAutoServGoogleStatus(lastGoogleRun)
                                         End Sub))

            End Using
        Catch ex As Exception
            ' Any failure while opening, querying or updating falls back to dashes; the inner Try
            ' drops a second failure, such as Invoke throwing once the form's handle is gone at
            ' shutdown.
            Try
                Invoke(New MethodInvoker(Sub()
                                             _SetAutoServStatus(Nothing)
                                             _SetAutoServGoogleStatus(Nothing)
                                         End Sub))
            Catch
            End Try
        Finally
            ' Clearing in Finally means a failed run cannot leave the flag set and stop every
            ' later tick from refreshing the labels.
            Interlocked.Exchange(_IsAutoServUpdatebusy, False)
        End Try
    End Sub

    Private Sub _FetchServerTime()
        If Interlocked.Exchange(_IsTimeUpdateBusy, True) Then
            Exit Sub
        End If
        Try
            ' The clock is the local time shifted by the cached company setting, with no server
            ' round trip; e.g. a local 9:58 AM with a three-minute difference shows 10:01 AM.
            Dim currTime As Date = Now + CompanySettings.LoadCached.serverTimeDifference
            Invoke(New MethodInvoker(Sub() _SetServerTime(currTime)))
        Catch ex As Exception
            Try
                ' If reading the cached settings throws, the labels show dashes; a failing Invoke
                ' at shutdown is swallowed.
                Invoke(New MethodInvoker(Sub() _SetServerTime(Nothing)))
            Catch
            End Try
        Finally
            Interlocked.Exchange(_IsTimeUpdateBusy, False)
        End Try
    End Sub

    Private Sub _SetServerTime(serverTime As DateTime?)
        If serverTime IsNot Nothing Then
            ' M/d/yyyy drops leading zeros from month and day.
            lblDate.Text = serverTime.Value.ToString("M/d/yyyy")
            ' h:mm tt gives a 12-hour time with its designator, such as 2:05 PM.
            lblTime.Text = serverTime.Value.ToString("h:mm tt")
        Else
            lblDate.Text = "-/-/----"
            lblTime.Text = "--:-- --"
        End If
    End Sub


    Private Sub _SetAutoServStatus(lastRun As Integer?)
        If lastRun IsNot Nothing Then
            ' Minutes since the last automation log entry: 0 to 8 is online, 9 to 15 sluggish,
            ' above 15 offline; e.g. 12 shows Sluggish on yellow, and a negative age also counts
            ' as online.
            If lastRun <= 8 Then
                lblAutoServStatus.Text = "AutoServ: Online"
                lblAutoServStatus.BackColor = SystemColors.Control
                lblAutoServStatus.ForeColor = SystemColors.ControlText
            ElseIf lastRun <= 15 Then
                lblAutoServStatus.Text = "AutoServ: Sluggish"
                lblAutoServStatus.BackColor = Color.Yellow
                lblAutoServStatus.ForeColor = SystemColors.ControlText
            Else
                lblAutoServStatus.Text = "AutoServ: Offline"
                lblAutoServStatus.BackColor = Color.Red
                lblAutoServStatus.ForeColor = Color.GhostWhite
            End If
        Else
            ' Nothing comes from an empty log table or a failed fetch; only the text is changed in
            ' this branch.
            lblAutoServStatus.Text = "AutoServ: --"
        End If
    End Sub

    Private Sub _SetAutoServGoogleStatus(lastRun As Integer?)
        If lastRun IsNot Nothing Then
            ' The Google sync allows up to 180 minutes since the last success, with no middle
            ' state; e.g. 200 shows Offline on red.
            If lastRun <= 180 Then
                lblAutoServGoogleStatus.Text = "Google Sync: Online"
                lblAutoServGoogleStatus.BackColor = SystemColors.Control
                lblAutoServGoogleStatus.ForeColor = SystemColors.ControlText
            Else
                lblAutoServGoogleStatus.Text = "Google Sync: Offline"
                lblAutoServGoogleStatus.BackColor = Color.Red
                lblAutoServGoogleStatus.ForeColor = Color.GhostWhite
            End If
        Else
            lblAutoServGoogleStatus.Text = "Google Sync: --"
        End If
    End Sub

    Private Sub _SetFMCSAServStatus(lastRun As Integer?)
        If lastRun IsNot Nothing Then
            ' Up to 90 minutes counts as online and anything more as offline; Nothing shows
            ' dashes.
            If lastRun <= 90 Then
                lblAutoFMCSAStatus.Text = "FMCSAServ: Online"
                lblAutoFMCSAStatus.BackColor = SystemColors.Control
                lblAutoFMCSAStatus.ForeColor = SystemColors.ControlText
            Else
                lblAutoFMCSAStatus.Text = "FMCSAServ: Offline"
                lblAutoFMCSAStatus.BackColor = Color.Red
                lblAutoFMCSAStatus.ForeColor = Color.GhostWhite
            End If
        Else
            lblAutoFMCSAStatus.Text = "FMCSAServ: --"
        End If
    End Sub

    Private Sub ObviVioBackgroundReportUpdateEntryToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ObviVioBackgroundReportEntry.ShowNormal()
    End Sub

#Region "System"

#Region "Changelog"


    Private Sub ChangeLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeLogToolStripMenuItem.Click
        ChangeLogView.ShowNormal()
    End Sub

    Private Sub ChangeLogEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeLogEntryToolStripMenuItem.Click
        ChangeLogEntry.ShowNormal()
    End Sub

#End Region 'Changelog

#End Region 'System

#Region "mnuServiceAgreement"
    Private Sub ServiceAgreementTemplateEntryEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceAgreementTemplateEntryEditToolStripMenuItem.Click
        ServiceAgreementTemplateEntry.ShowNormal()
    End Sub


#End Region 'mnuServiceAgreement


#Region "System.Administration"

#Region "Administrative - Entry"

    Private Sub optAdministrative_ClientCarrierTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ClientCarrierTypeEntry.Click
        ClientCarrierTypeEntry.ShowNormal()
        ' The form is shown first and LoadNew then runs on that same default instance.
        ClientCarrierTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_ClientContactTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ClientContactTypeEntry.Click
        ClientContactTypeEntry.ShowNormal()
        ClientContactTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_ClientContactTaskTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ClientContactTaskTypeEntry.Click
        ClientContactTaskTypeEntry.ShowNormal()
        ClientContactTaskTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_ClientEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ClientEntry.Click
        ' Reached through My.Forms because this form is one of the C# forms that MyForms exposes;
        ' both reads return the same live form.
        My.Forms.ClientEntry_OBDAVIO.ShowNormal()
        My.Forms.ClientEntry_OBDAVIO.LoadNew()
    End Sub

    Private Sub optAdministrative_ClientServiceTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ClientServiceTypeEntry.Click
        ClientServiceTypeEntry.ShowNormal()
        ClientServiceTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_ClientTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ClientTypeEntry.Click
        ClientTypeEntry.ShowNormal()
        ClientTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_CommodityHauledEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_CommodityHauledEntry.Click
        CommodityHauledEntry.ShowNormal()
        CommodityHauledEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_ContractEndReasonEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ContractEndReasonEntry.Click
        ContractEndReasonEntry.ShowNormal()
        ContractEndReasonEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_DrugAlcoholTestTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_DrugAlcoholTestTypeEntry.Click
        DrugAndAlcoholTestTypeEntry.ShowNormal()
        DrugAndAlcoholTestTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_EmployTimeTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_EmployTimeTypeEntry.Click
        EmployeeTimeTypeEntry.ShowNormal()
        EmployeeTimeTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_OnsiteContractReportTemplate_Click(sender As Object, e As EventArgs) Handles optAdministrative_OnsiteContractReportTemplate.Click
        ' Unlike its neighbours, this opens with ShowDefault and no LoadNew call follows.
        My.Forms.OnsiteContractReportTemplateEntry.ShowDefault()
    End Sub

    Private Sub optAdministrative_ProspectActionEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ProspectActionEntry.Click
        ProspectActionEntry.ShowNormal()
        ProspectActionEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_ProspectSourceEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_ProspectSourceEntry.Click
        ProspectSourceEntry.ShowNormal()
        ProspectSourceEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_RegistrationDocumentTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_RegistrationDocumentTypeEntry.Click
        RegistrationDocumentTypeEntry.ShowNormal()
        RegistrationDocumentTypeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_TrainingTopicEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_TrainingTopicEntry.Click
        TrainingTopicEntry.ShowNormal()
        TrainingTopicEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_UnmatchedMVRs_Click(sender As Object, e As EventArgs) Handles optAdministrative_UnmatchedMVRs.Click
        ' This list and the user screens below are only shown; no LoadNew follows.
        UnmatchedMVRList.ShowNormal()
    End Sub

    Private Sub optAdministrative_UserEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_UserEntry.Click
        UserEntry_OBDAVIO.ShowNormal()
    End Sub

    Private Sub optAdministrative_UserPermissionTemplateEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_UserPermissionTemplateEntry.Click
        UserPermissionTemplateEntry.ShowNormal()
    End Sub

    Private Sub optAdministrative_VehicleMakeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_VehicleMakeEntry.Click
        VehicleMakeEntry.ShowNormal()
        VehicleMakeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_VehicleTireSizeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_VehicleTireSizeEntry.Click
        VehicleTireSizeEntry.ShowNormal()
        VehicleTireSizeEntry.LoadNew()
    End Sub

    Private Sub optAdministrative_VehicleTypeEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_VehicleTypeEntry.Click
        VehicleTypeEntry.ShowNormal()
        VehicleTypeEntry.LoadNew()
    End Sub

#End Region 'Administrative - Entry

#End Region 'System.Administration

End Class
