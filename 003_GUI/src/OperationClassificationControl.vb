''' <summary>The operation classifications of a client (OperationClassification) and others typed in.</summary>
Public Class OperationClassificationControl
    Inherits PickListControl

    Protected Overrides Function ListItems() As IEnumerable(Of KeyValuePair(Of Integer, String))
        Return Logic.OperationClassification.List()
    End Function
End Class
