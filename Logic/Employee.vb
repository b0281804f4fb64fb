' Builds id-to-name lookups of employees for drop-downs. Each public list differs only in the
' WHERE condition it passes to _List, which runs the query on its own connection and keeps the
' rows in name order. Display names come from _DisplayName, which other code in the assembly can
' also call.
Imports System.Data.SqlClient

''' <summary>Employee lists for the screens' drop-downs: id -> "LastName, FirstName", ordered by name.</summary>
Public Class Employee

    Public Shared Function ListAll() As OrderedDictionary(Of Integer, String)
        Return _List("1=1")
    End Function

    Public Shared Function ListActive() As OrderedDictionary(Of Integer, String)
        Return _List("ISNULL(Inactive,0)=0")
    End Function

    Public Shared Function ListContractManagers() As OrderedDictionary(Of Integer, String)
        Return _List("ISNULL(Inactive,0)=0 AND ContractManager=1")
    End Function

    Public Shared Function ListContractSpecialists() As OrderedDictionary(Of Integer, String)
        Return _List("ISNULL(Inactive,0)=0 AND ContractSpecialist=1")
    End Function

    Public Shared Function ListOBDAVIOEmployees() As OrderedDictionary(Of Integer, String)
        Return _List("ISNULL(Inactive,0)=0 AND ISNULL(OBDAVIOEmployee,0)=1")
    End Function

    Private Shared Function _List(condition As String) As OrderedDictionary(Of Integer, String)
        Dim result As New OrderedDictionary(Of Integer, String)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' The condition text becomes part of the SQL as written, and its only callers are the
            ' fixed expressions above. ISNULL turns missing names into empty strings before
            ' sorting and trimming.
            Using command As New SqlCommand("SELECT ID, ISNULL(LastName,'') AS LastName, ISNULL(FirstName,'') AS FirstName FROM Employee WHERE " & condition & " ORDER BY LastName, FirstName", connection)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        result.Add(Conversion.ToInteger(reader("ID")), _DisplayName(reader("LastName"), reader("FirstName")))
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    Friend Shared Function _DisplayName(lastName As Object, firstName As Object) As String
        Dim last = Conversion.ToString(lastName).Trim, first = Conversion.ToString(firstName).Trim
        ' When either part is blank, the comma is dropped: (" Smith ", "") gives "Smith", while
        ' ("Smith", "Ann") gives "Smith, Ann".
        If last = "" OrElse first = "" Then Return last & first
        Return last & ", " & first
    End Function
End Class
