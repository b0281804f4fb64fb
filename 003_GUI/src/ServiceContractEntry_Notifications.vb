' Passes thread pool setup, contract values and permission checks unchanged to its
' tabTabNotifications_Contents child control.
Imports System
Imports System.Windows.Forms
Imports Logic

Public Class ServiceContractEntry_Notifications
    Sub New()
        InitializeComponent()
    End Sub
    Public Sub GetUserEdits()
    End Sub
    Public Sub Initialize(threadPool As ThreadPool)
        Me.tabTabNotifications_Contents.Initialize(threadPool)
    End Sub
    Public Sub SetValues(contract As ServiceContract)
        Me.tabTabNotifications_Contents.SetValues(contract)
    End Sub
    ''' <summary>
    ''' permFunc is never called here; it is handed to the child unchanged.
    ''' </summary>
    Public Sub UpdatePerPermissions(ByVal permFunc As Func(Of String, Boolean))
        Me.tabTabNotifications_Contents.UpdatePerPermissions(permFunc)
    End Sub
End Class
