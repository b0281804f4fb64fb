'Screens that the MDI's menu opens but that are missing from both halves of the program (their own issues write
'them), or whose files are still out of the build (the second list below; My.Forms also hands out a PendingScreen for
'a C# form that GUI.CSharp does not build yet, see MyForms.CSharp.vb). Until then each is a plain empty window saying
'so, so that the MDI builds and starts; delete a class here when its screen is written or its files come in.
Public Class PendingScreen
    Inherits Form

    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(name As String)
        Text = If(name, Me.GetType().Name) & " (not built yet)"
        Size = New Size(420, 160)
        Controls.Add(New Label With {.AutoSize = True, .Location = New Point(12, 12), .Text = "This screen is not part of the program yet."})
    End Sub

    Public Sub LoadNew()
    End Sub
End Class

Public Class AutoServerEmailsSent
    Inherits PendingScreen
End Class

Public Class AutoServerTest
    Inherits PendingScreen
End Class

Public Class CalendarReportScreen
    Inherits PendingScreen
End Class

Public Class ChangeLogEntry
    Inherits PendingScreen
End Class

Public Class ChangeLogView
    Inherits PendingScreen
End Class

Public Class ClientAttritionReportScreen
    Inherits PendingScreen
End Class

Public Class ClientContactExportReportScreen
    Inherits PendingScreen
End Class

Public Class ClientManagementReportScreen
    Inherits PendingScreen
End Class

Public Class ClientTypeEntry
    Inherits PendingScreen
End Class

Public Class DocumentManagerSubCatagoryEntryEdit
    Inherits PendingScreen
End Class

Public Class DPQNavigator
    Inherits PendingScreen
End Class

Public Class DrugRandomizerProgramComplianceReportScreen
    Inherits PendingScreen
End Class

Public Class DrugRandomizerSelection
    Inherits PendingScreen
End Class

Public Class ELDEntryEdit
    Inherits PendingScreen
End Class

Public Class EmployeeTimeNavigator
    Inherits PendingScreen
End Class

Public Class EmployeeTimeTypeEntry
    Inherits PendingScreen
End Class

Public Class EmployerEntry
    Inherits PendingScreen
End Class

Public Class ErrorLookup
    Inherits PendingScreen
End Class

Public Class GARVINEXVendorAuditReportScreen
    Inherits PendingScreen
End Class

Public Class GmapTest
    Inherits PendingScreen
End Class

Public Class GoogleAPIConnectionSetup
    Inherits PendingScreen
End Class

Public Class i3InvoiceProcess
    Inherits PendingScreen
End Class

Public Class ImportDrivers
    Inherits PendingScreen
End Class

Public Class ImportVehicles
    Inherits PendingScreen
End Class

Public Class IncidentCodePointByClient
    Inherits PendingScreen
End Class

Public Class IncidentCodePointEntryEdit
    Inherits PendingScreen
End Class

Public Class MapBuilder
    Inherits PendingScreen
End Class

Public Class NewClientChecklistReportScreen
    Inherits PendingScreen
End Class

Public Class OperationClassificationEntry
    Inherits PendingScreen
End Class

Public Class PartnerAgreementEntry
    Inherits PendingScreen
End Class

Public Class PartnerAgreementReportScreen
    Inherits PendingScreen
End Class

Public Class ProspectActionEntry
    Inherits PendingScreen
End Class

Public Class ProspectSourceEntry
    Inherits PendingScreen
End Class

Public Class RegistrationDocumentTypeEntry
    Inherits PendingScreen
End Class

Public Class ServiceAgreementTemplateEntryNew
    Inherits PendingScreen
End Class

Public Class ServiceContractChildEntryEdit
    Inherits PendingScreen
End Class

Public Class SupervisionInvoiceProcess
    Inherits PendingScreen
End Class

Public Class SuperVisionStateMVRTypes
    Inherits PendingScreen
End Class

Public Class TaskAssignmentsEntry
    Inherits PendingScreen
End Class

Public Class TrainingTopicEntry
    Inherits PendingScreen
End Class

Public Class UnmatchedMVRList
    Inherits PendingScreen
End Class

Public Class UserEntry_OBDAVIO
    Inherits PendingScreen
End Class

Public Class UserPermissionTemplateEntry
    Inherits PendingScreen
End Class

Public Class VehicleFuelTypeEntry
    Inherits PendingScreen
End Class

Public Class VehicleMakeEntry
    Inherits PendingScreen
End Class

Public Class VehicleTireSizeEntry
    Inherits PendingScreen
End Class

Public Class VehicleTypeEntry
    Inherits PendingScreen
End Class

'Screens whose files are still out of the build (the project's NotYetCompiling list says which and the README why).
Public Class ServiceAgreementTemplateEntry
    Inherits PendingScreen
End Class

Public Class CompanySettings_OBDAVIO
    Inherits PendingScreen
End Class

Public Class DrugAndAlcoholTestTypeEntry
    Inherits PendingScreen
End Class

Public Class DrugRandomizerProfileEntry
    Inherits PendingScreen
End Class
