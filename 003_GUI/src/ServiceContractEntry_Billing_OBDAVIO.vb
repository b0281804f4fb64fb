' Hosts two tab contents, billing information and new contract setup, plus a billing documents
' control, and forwards each setup call to them. Callers should run Initialize with a thread pool
' before SetValues loads a contract.
Imports Logic

Public Class ServiceContractEntry_Billing_OBDAVIO

    ''' <summary>
    ''' Stores nothing itself: reads and writes go straight to the billing information tab contents.
    ''' </summary>
    Public Property onValidation As ServiceContractEntry_BillingInformation_OBDAVIO.OnValidationDelegate
        Get
            Return tabBillingInformation_Contents.onValidation
        End Get
        Set(value As ServiceContractEntry_BillingInformation_OBDAVIO.OnValidationDelegate)
            tabBillingInformation_Contents.onValidation = value
        End Set
    End Property

    Public Sub GetUserEdits()
    End Sub

    Public Sub Initialize(threadPool As ThreadPool)
        tabBillingInformation_Contents.Initialize(threadPool)
        tabNewContractSetup_Contents.Initialize(threadPool)
    End Sub

    Public Sub SetValues(contract As ServiceContract)
        ' Both tabs receive the same contract; the billing documents reload only after both tabs
        ' are filled.
        tabBillingInformation_Contents.SetValues(contract)
        tabNewContractSetup_Contents.SetValues(contract)
        BillingDocuments1.LoadDocuments()
    End Sub

    Public Sub UpdatePerPermissions(ByVal permFunc As Func(Of String, Boolean))
        ' Both tabs check the same permission function.
        tabBillingInformation_Contents.UpdatePerPermissions(permFunc)
        tabNewContractSetup_Contents.UpdatePerPermissions(permFunc)
    End Sub

    Private Sub ServiceContractEntry_Billing_OBDAVIO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Public Sub SelectTabNewContractSetup()
        ' Index 1 is the second tab page (zero-based), so reordering the tabs changes which page
        ' opens.
        TabControl1.SelectTab(1)
    End Sub

    Private Sub tabBillingInformation_Contents_Load(sender As Object, e As EventArgs) Handles tabBillingInformation_Contents.Load
    End Sub

End Class
