''' <summary>Vendor id of the medical review officer on obviVio results.</summary>
Public Enum ourMroOrganization
    CPU = 4
End Enum
