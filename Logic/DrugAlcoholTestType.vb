Imports System.Data.SqlClient

''' <summary>A kind of drug or alcohol test (table DrugAlcoholTestType); i3PackageCode is the obviVio package code (column i3Name).</summary>
Public Class DrugAlcoholTestType
    Public Property id As Integer
    Public Property name As String = ""
    Public Property i3PackageCode As String = ""
    Public Property isDrugTest As Boolean
    Public Property isTestDOT As Boolean

    ''' <summary>Loads a type; an unknown id leaves an empty type (no package code, not a drug test).</summary>
    Public Sub New(id As Object)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT ID, Name, i3Name, IsDrugTest, IsTestDOT FROM DrugAlcoholTestType WHERE ID=@id", cn)
                cmd.Parameters.AddWithValue("id", Conversion.ToInteger(id))
                Using r = cmd.ExecuteReader()
                    If r.Read() Then
                        Me.id = Conversion.ToInteger(r("ID"))
                        name = Conversion.ToString(r("Name"))
                        i3PackageCode = Conversion.ToString(r("i3Name"))
                        isDrugTest = Conversion.ToBoolean(r("IsDrugTest"))
                        isTestDOT = Conversion.ToBoolean(r("IsTestDOT"))
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>The drug test types: id -> name, by name.</summary>
    Public Shared Function ListDrug() As Dictionary(Of Integer, String)
        Dim list As New Dictionary(Of Integer, String)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using r = New SqlCommand("SELECT ID, Name FROM DrugAlcoholTestType WHERE IsDrugTest=1 ORDER BY Name", cn).ExecuteReader()
                While r.Read()
                    list.Add(Conversion.ToInteger(r("ID")), Conversion.ToString(r("Name")))
                End While
            End Using
        End Using
        Return list
    End Function
End Class
