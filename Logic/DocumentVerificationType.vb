''' <summary>What a verification report returns; the value is passed on as the report's return-object code (SPH = 2).</summary>
Public Enum DocumentVerificationType
    SPH = 2
End Enum
