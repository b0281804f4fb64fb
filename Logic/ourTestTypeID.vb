''' <summary>DrugAlcoholTestType ids of the obviVio test packages.</summary>
Public Enum ourTestTypeID
    DotU = 1
    DotBAT = 2
    FiveU = 3
    TenU = 4
    FiveH = 5
    FiveOOID = 6
    TenI = 7
    NDotBAT = 8
End Enum
