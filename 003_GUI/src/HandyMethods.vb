' The maker's QuickBooks helpers (its HandyMethods library is not in the repository): the invoice, credit memo and customer
' that QBSync sends, each through its /n software InQB component.
Imports nsoftware.InQB

Namespace Global.HandyMethods

    ''' <summary>
    ''' One invoice line. Quantity and PriceEach are sent to QuickBooks as invariant-culture text.
    ''' </summary>
    Public Class QBInvoiceItem
        Public Property ItemName As String = ""
        Public Property ItemDescription As String = ""
        Public Property ItemClassName As String = ""
        Public Property Quantity As Double
        Public Property PriceEach As Double
    End Class

    ''' <summary>An invoice in QuickBooks: Create adds it (RefId then names it), Update replaces its header (and its lines
    ''' when Items is given), Delete removes the one a RefId names.</summary>
    Public Class QBInvoice
        Public Property RefId As String = ""
        Public Property RefNumber As String = ""
        Public Property CustomerName As String = ""
        Public Property TransactionDate As Date
        Public Property DueDate As Date
        Public Property IsToBePrinted As Boolean
        ''' <summary>
        ''' Nothing means "leave the lines alone": _SetValues then writes only the header, so Update
        ''' can change a header without touching its lines.
        ''' </summary>
        Public Property Items As List(Of QBInvoiceItem)

        ''' <summary>
        ''' Supplies the component that carries the transaction. QBCreditMemo overrides it so Create
        ''' and Update handle a credit memo with the same field mapping.
        ''' </summary>
        Protected Overridable Function NewComponent() As QBTransaction
            Return New Invoice()
        End Function

        Private Sub _SetValues(qb As QBTransaction)
            qb.RefNumber = RefNumber
            qb.CustomerName = CustomerName
            ' Dates are sent as yyyy-MM-dd text, so any time of day is dropped.
            qb.TransactionDate = TransactionDate.ToString("yyyy-MM-dd")
            qb.DueDate = DueDate.ToString("yyyy-MM-dd")
            qb.IsToBePrinted = IsToBePrinted
            If Items Is Nothing Then Return
            qb.ItemCount = Items.Count
            For i = 0 To Items.Count - 1
                qb.ItemName(i) = Items(i).ItemName
                qb.ItemDescription(i) = Items(i).ItemDescription
                qb.ItemClassName(i) = Items(i).ItemClassName
                qb.ItemQuantity(i) = Items(i).Quantity.ToString(Globalization.CultureInfo.InvariantCulture)
                ' The rate keeps at least two decimals and up to five: 12.5 becomes 12.50, and
                ' 3.14159 stays 3.14159.
                qb.ItemRate(i) = Items(i).PriceEach.ToString("0.00###", Globalization.CultureInfo.InvariantCulture)
            Next
        End Sub

        Public Sub Create()
            Using qb = NewComponent()
                _SetValues(qb)
                qb.Add()
                ' RefId is read back after Add so later Update or Delete calls can name this
                ' transaction.
                RefId = qb.RefId
            End Using
        End Sub

        Public Sub Update()
            Using qb = NewComponent()
                ' The existing transaction is fetched by RefId before the new values are set and
                ' Update is sent.
                qb.Get(RefId)
                _SetValues(qb)
                qb.Update()
                RefId = qb.RefId
            End Using
        End Sub

        Public Shared Sub Delete(refId As String)
            Using qb As New Invoice()
                qb.RefId = refId
                qb.Delete()
            End Using
        End Sub
    End Class

    Public Class QBCreditMemo
        Inherits QBInvoice

        Protected Overrides Function NewComponent() As QBTransaction
            Return New Creditmemo()
        End Function
    End Class

    Public Class QBCustomer
        Public Property RefId As String = ""
        Public Property CustomerName As String = ""
        Public Property Street1 As String = ""
        Public Property Street2 As String = ""
        Public Property City As String = ""
        Public Property State As String = ""
        Public Property Zip As String = ""
        Public Property Phone1 As String = ""
        Public Property Phone2 As String = ""
        Public Property Fax As String = ""
        Public Property ContactName As String = ""
        Public Property Email As String = ""

        Public Sub Create()
            Using qb As New Customer()
                qb.CustomerName = CustomerName
                ' The address is built as XML elements, and only the children's markup is kept:
                ' the Addr1 to PostalCode elements joined without the BillAddress wrapper.
                ' XElement escapes characters such as & in the values.
                qb.BillingAddress = New XElement("BillAddress", New XElement("Addr1", Street1), New XElement("Addr2", Street2), New XElement("City", City),
                                                 New XElement("State", State), New XElement("PostalCode", Zip)).Nodes().Aggregate("", Function(s, n) s & n.ToString())
                qb.Phone = Phone1
                qb.AlternatePhone = Phone2
                qb.Fax = Fax
                qb.ContactName = ContactName
                qb.Email = Email
                qb.Add()
                RefId = qb.RefId
            End Using
        End Sub

        ''' <summary>
        ''' Existence is tested by fetching the customer by name. Success means it exists, an
        ''' InQBException from the lookup means it doesn't, and any other exception still
        ''' propagates.
        ''' </summary>
        Public Shared Function DoesNameExist(name As String) As Boolean
            Using qb As New Customer()
                Try
                    qb.GetByName(name)
                    Return True
                Catch ex As InQBException
                    Return False
                End Try
            End Using
        End Function
    End Class
End Namespace
