' Adds a nested wrapper to the main MDI window. The wrapper builds a Dashboard for a given form
' and passes placement, parenting, permission refresh and disposal on to it. WrappedControl hands
' out the control itself. The remaining handlers open child windows, either by setting Me as
' MdiParent before Show or through ShowNormal. Report handlers configure a ReportProcessQueue,
' call ProcessReport, and only then parent and show it. Only the Tier1 handler catches failures,
' and it passes them to HandleException with a message.
Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    Class DashboardWrapper
        Private _dashboard As Dashboard
        Public Sub New(mdi As Form)
            _dashboard = New Dashboard(mdi)
        End Sub
        Public ReadOnly Property WrappedControl As UserControl
            Get
                Return _dashboard
            End Get
        End Property
        Public WriteOnly Property Anchor As System.Windows.Forms.AnchorStyles
            Set(value As System.Windows.Forms.AnchorStyles)
                _dashboard.Anchor = value
            End Set
        End Property
        Public WriteOnly Property Height As Integer
            Set(value As Integer)
                _dashboard.Height = value
            End Set
        End Property
        Public WriteOnly Property Left As Integer
            Set(value As Integer)
                _dashboard.Left = value
            End Set
        End Property
        Public WriteOnly Property Parent As Control
            Set(value As Control)
                _dashboard.Parent = value
            End Set
        End Property
        Public WriteOnly Property Top As Integer
            Set(value As Integer)
                _dashboard.Top = value
            End Set
        End Property
        Public WriteOnly Property Width As Integer
            Set(value As Integer)
                _dashboard.Width = value
            End Set
        End Property
        Public Sub Dispose()
            _dashboard.Dispose()
        End Sub
        Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
            _dashboard.UpdatePerPermissions(permFunc)
        End Sub
    End Class

    Private Sub AutoServerTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoServerTestToolStripMenuItem.Click
        AutoServerTest.MdiParent = Me
        AutoServerTest.Show()
        AutoServerTest.BringToFront()
    End Sub

    Private Sub optAdminEDLEntryEdit_Click(sender As Object, e As EventArgs) Handles optAdminEDLEntryEdit.Click
        ELDEntryEdit.MdiParent = Me
        ELDEntryEdit.Show()
        ELDEntryEdit.BringToFront()
    End Sub

    Private Sub ServiceAgreementTemplateEntryEditNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceAgreementTemplateEntryEditNewToolStripMenuItem.Click
        ServiceAgreementTemplateEntryNew.ShowNormal()
    End Sub

    Private Sub optIncidentCodePointEntryEdit_Click(sender As Object, e As EventArgs) Handles optIncidentCodePointEntryEdit.Click
        IncidentCodePointEntryEdit.ShowNormal()
    End Sub

    Private Sub optIncidentCodePointByContract_Click(sender As Object, e As EventArgs) Handles optIncidentCodePointByContract.Click
        IncidentCodePointByClient.ShowNormal()
    End Sub

    Private Sub optTier1CustomerReport_Click(sender As Object, e As EventArgs) Handles optTier1CustomerReport.Click
        Try
            Dim q As New ReportProcessQueue
            q.SetReport_Name("Tier1CustomerReport")
            q.SetReport_Setup(JR.CAMSReportingSetup)
            q.SetReport_Preview(True)
            q.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)
            q.ProcessReport()
            q.MdiParent = Me
            q.Show()
        Catch ex As Exception
            Me.HandleException("Error printing report.", ex)
        End Try
    End Sub

    Private Sub optAdministrative_Web_DriverWebAccountEntry_Click(sender As Object, e As EventArgs) Handles optAdministrative_Web_DriverWebAccountEntry.Click
        DriverWebAccountEdit.ShowNormal()
    End Sub

    Private Sub optSuperVisionMVRTypeEntryEdit_Click(sender As Object, e As EventArgs) Handles optSuperVisionMVRTypeEntryEdit.Click
        SuperVisionStateMVRTypes.ShowNormal()
    End Sub


    Private Sub EASendMialTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EASendMialTestToolStripMenuItem.Click
        EASendMailTest.MdiParent = Me
        EASendMailTest.Show()
        EASendMailTest.BringToFront()
    End Sub

    Private Sub EmailServerGoogleCredentialsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailServerGoogleCredentialsToolStripMenuItem.Click
        EASendMailTest.MdiParent = Me
        EASendMailTest.Show()
        EASendMailTest.BringToFront()
    End Sub

    Private Sub LicensingPermitsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LicensingPermitsToolStripMenuItem.Click

    End Sub

    Private Sub optReport_ClientRegistrationDocumentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReport_ClientRegistrationDocumentsToolStripMenuItem.Click
        Dim q As New ReportProcessQueue
        q.SetReport_Name("ClientRegistrationDocListing")
        q.SetReport_Setup(JR.CAMSReportingSetup)
        q.SetReport_Preview(True)
        q.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)
        q.ProcessReport()
        q.MdiParent = Me
        q.Show()
    End Sub

    Private Sub optReport_ClientIRPIFTAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReport_ClientIRPIFTAToolStripMenuItem.Click
        Dim q As New ReportProcessQueue
        q.SetReport_Name("ClientIRPIFTAListing")
        q.SetReport_Setup(JR.CAMSReportingSetup)
        q.SetReport_Preview(True)
        q.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)
        q.ProcessReport()
        q.MdiParent = Me
        q.Show()
    End Sub

    Private Sub MVRByStateTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MVRByStateTestToolStripMenuItem.Click
        MVRByStateTest.MdiParent = Me
        MVRByStateTest.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        JR.EncryptDriverTable()
        JR.EncryptDrugRandomizerTable()
    End Sub
    Private Sub optReports_CAMSDriverDataReport_Click(sender As Object, e As EventArgs) Handles optReports_CAMSDriverDataReport.Click
        Dim q As New ReportProcessQueue
        q.SetReport_Name("DriverDetail2Report")
        q.SetReport_Setup(JR.CAMSReportingSetup)
        q.SetReport_Preview(True)
        q.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)
        q.ProcessReport()
        q.MdiParent = Me
        q.Show()
    End Sub
    Private Sub optFinancial_ProcessCustomerCCFees_Click(sender As Object, e As EventArgs) Handles optFinancial_ProcessCustomerCCFees.Click
        ProcessCustomerCCFees.MdiParent = Me
        ProcessCustomerCCFees.Show()
    End Sub

End Class
