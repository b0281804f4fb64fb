Partial Class dsContractContactsReport
    Partial Class ContactsDataTableDataTable
    End Class

End Class
