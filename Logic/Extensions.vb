Imports System.Runtime.CompilerServices

Namespace Extensions
    ''' <summary>
    ''' Conversion's rules as extension methods on any value (value.ToInteger()). They live in Logic.Extensions so that
    ''' VB code importing Logic keeps calling the Conversion functions unqualified.
    ''' </summary>
    Public Module ObjectConversionExtensions
        <Extension>
        Public Function ToInteger(value As Object) As Integer
            Return Conversion.ToInteger(value)
        End Function

        <Extension>
        Public Function ToDate(value As Object) As Date
            Return Conversion.ToDate(value)
        End Function
    End Module
End Namespace
