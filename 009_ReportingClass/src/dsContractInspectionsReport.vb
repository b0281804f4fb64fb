Partial Class dsContractInspectionsReport

End Class
