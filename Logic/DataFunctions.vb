Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

''' <summary>Helpers for ADO.NET commands.</summary>
Public Module DataFunctions
    ''' <summary>Adds several parameters in one call: cmd.Parameters.AddRange(p1, p2, p3).</summary>
    <Extension>
    Public Sub AddRange(parameters As SqlParameterCollection, ParamArray values As SqlParameter())
        parameters.AddRange(CType(values, Array))
    End Sub
End Module
