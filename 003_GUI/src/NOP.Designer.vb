<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nop
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Customer1 = New nsoftware.InQB.Customer(Me.components)
        Me.Invoice1 = New nsoftware.InQB.Invoice(Me.components)
        Me.Creditmemo1 = New nsoftware.InQB.Creditmemo(Me.components)
        Me.SuspendLayout()
        '
        'Customer1
        '
        Me.Customer1.About = "QuickBooks Integrator V6 [Build 5886]"
        Me.Customer1.BillingAddress = "<Addr1></Addr1><Addr2></Addr2><Addr3></Addr3><Addr4></Addr4><City></City><State>" & _
            "</State><PostalCode></PostalCode><Country></Country>"
        Me.Customer1.CreditCard.ExpMonth = 0
        Me.Customer1.CreditLimit = "0.00"
        Me.Customer1.ShippingAddress = "<Addr1></Addr1><Addr2></Addr2><Addr3></Addr3><Addr4></Addr4><City></City><State>" & _
            "</State><PostalCode></PostalCode><Country></Country>"
        '
        'Invoice1
        '
        Me.Invoice1.About = "QuickBooks Integrator V6 [Build 5886]"
        Me.Invoice1.BillingAddress = "<Addr1></Addr1><Addr2></Addr2><Addr3></Addr3><Addr4></Addr4><City></City><State>" & _
            "</State><PostalCode></PostalCode><Country></Country>"
        Me.Invoice1.ShippingAddress = "<Addr1></Addr1><Addr2></Addr2><Addr3></Addr3><Addr4></Addr4><City></City><State>" & _
            "</State><PostalCode></PostalCode><Country></Country>"
        '
        'Creditmemo1
        '
        Me.Creditmemo1.About = "QuickBooks Integrator V6 [Build 5886]"
        Me.Creditmemo1.BillingAddress = "<Addr1></Addr1><Addr2></Addr2><Addr3></Addr3><Addr4></Addr4><City></City><State>" & _
            "</State><PostalCode></PostalCode><Country></Country>"
        Me.Creditmemo1.ShippingAddress = "<Addr1></Addr1><Addr2></Addr2><Addr3></Addr3><Addr4></Addr4><City></City><State>" & _
            "</State><PostalCode></PostalCode><Country></Country>"
        '
        'Nop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Name = "Nop"
        Me.Text = "Nop"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Customer1 As nsoftware.InQB.Customer
    Friend WithEvents Invoice1 As nsoftware.InQB.Invoice
    Friend WithEvents Creditmemo1 As nsoftware.InQB.Creditmemo
End Class
