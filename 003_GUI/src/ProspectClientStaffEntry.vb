''' <summary>A contact person of a prospect (ProspectStaff): the client staff entry window on the prospect's staff.</summary>
Public Class ProspectClientStaffEntry
    Inherits ClientStaffEntry

    Sub New()
        Me.Text = "Prospect Staff Entry"
    End Sub

    Protected Overrides Function NewStaff(id As Integer) As Object
        Return If(id = 0, New Logic.ProspectStaff, New Logic.ProspectStaff(id))
    End Function

    Protected Overrides Sub SetOwner(staff As Object, ownerId As Integer)
        staff.prospectID = ownerId
    End Sub
End Class
