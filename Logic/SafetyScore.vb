''' <summary>A contract's safety scores on one date (table SafetyScore); the score names come from SafetyScoreSetup.</summary>
Public Class SafetyScore
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "SafetyScore"

    Public Property contractId As Integer
    Public Property scoreDate As Date = DateExtensions.NullDate
    ''' <summary>
    ''' Scores 1 to 8 are declared here and 9 to 12 with SafetyScore's issue logic; all of them load
    ''' and save by column name.
    ''' </summary>
    Public Property score1 As Double
    Public Property score2 As Double
    Public Property score3 As Double
    Public Property score4 As Double
    Public Property score5 As Double
    Public Property score6 As Double
    Public Property score7 As Double
    Public Property score8 As Double
    Public Property notes As String = ""

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        ' A missing row leaves id 0.
        Load(id)
    End Sub

    Public Sub Save(editBy As Object, Optional unused As Object = Nothing)
        SaveRecord(Conversion.ToString(editBy))
    End Sub

    Public Shared Sub Move(scoreId As Integer, toContractId As Integer, editBy As Object, moveDocuments As Boolean)
        ' Passes 0 as the document category, where RoadsideInspection passes a category of its
        ' own.
        MoveRecord.Move("SafetyScore", scoreId, toContractId, editBy, moveDocuments, 0)
    End Sub
End Class
