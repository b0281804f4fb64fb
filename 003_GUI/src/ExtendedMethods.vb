Imports System.Reflection
Imports System.Windows.Forms
Module ExtendedMethods

    ''' <summary>
    ''' Extends the Datagridview object to allow for a DoubleBuffered property.
    ''' </summary>
    ''' <param name="dgv">The datagridview being extended.</param>
    ''' <param name="setting">The new value setting.</param>
    Public Sub DoubleBuffered(ByVal dgv As DataGridView, ByVal setting As Boolean)
        Dim dgvType As Type = dgv.[GetType]()
        Dim pi As PropertyInfo = dgvType.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi.SetValue(dgv, setting, Nothing)

    End Sub

End Module
