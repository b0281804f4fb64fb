''' <summary>Vendor ids of the laboratories obviVio results name.</summary>
Public Enum ourLabOrganization
    QuestDiagnostics = 1
    LabCorp = 2
    ClinicalReferenceLaboratory = 3
End Enum
