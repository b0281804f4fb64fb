Imports System.Data.SqlClient

''' <summary>
''' What a contract's client hauls (ServiceContractCommodityHauled) and how it operates
''' (ServiceContractOperationClassification): the chosen ids of the CommodityHauled and OperationClassification lists;
''' the others typed in are the contract's CommoditiesHauledOther and OperationClassificationOther.
''' </summary>
Public Class ServiceContractCommodities
    Public Property commodityHauledIds As New List(Of Integer)
    Public Property operationClassificationIds As New List(Of Integer)

    Public Sub New()
    End Sub

    Public Sub New(contractId As Long)
        commodityHauledIds = Record.LoadIds("SELECT CommodityHauledID FROM ServiceContractCommodityHauled WHERE ContractID=@id", contractId)
        operationClassificationIds = Record.LoadIds("SELECT OperationClassificationID FROM ServiceContractOperationClassification WHERE ContractID=@id", contractId)
    End Sub

    Public Sub Save(contractId As Long)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                Record.SaveIds("ServiceContractCommodityHauled", "ContractID", "CommodityHauledID", contractId, commodityHauledIds, connection, transaction)
                Record.SaveIds("ServiceContractOperationClassification", "ContractID", "OperationClassificationID", contractId, operationClassificationIds, connection, transaction)
                transaction.Commit()
            End Using
        End Using
    End Sub
End Class
