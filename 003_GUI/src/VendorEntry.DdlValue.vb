Option Strict Off

Imports System.Data.Odbc
Imports System.Data.SqlClient

Partial Public Class VendorEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Private method to set Default DDL value.
    ''' </summary>
    ''' <param name="ddl">ComboBox</param>
    ''' <param name="value">Object</param>
    Private Sub _SetDdlValue(ByVal ddl As ComboBox, ByVal value As Object)
        If TypeOf (value) Is DBNull Then
            ddl.SelectedIndex = 0 ' Default
        ElseIf value = False Then
            ddl.SelectedIndex = 1
        ElseIf value = True Then
            ddl.SelectedIndex = 2
        Else
            ddl.SelectedIndex = 0
        End If

    End Sub


End Class
