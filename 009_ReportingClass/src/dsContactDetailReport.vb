Partial Class dsContactDetailReport

Partial Public Class ContactDetailDataTableDataTable

End Class

End Class
