Partial Class dsContractAuditPrepForm
End Class
