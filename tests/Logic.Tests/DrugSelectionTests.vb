' Exercises DrugSelection without a database. It checks the TargetCount arithmetic that spreads an
' annual rate over the draws, and BuildSelection on a hand-filled pool of eight candidates with
' ids 1 to 8.
Imports Xunit

Public Class DrugSelectionTests

    <Fact>
    Public Sub TargetCountSpreadsTheAnnualRateOverTheDrawsRoundingUp()
        ' 50% a year of 30 drivers in four quarterly draws: 3.75 -> 4; 10% -> 0.75 -> 1
        Assert.Equal(4, Logic.DrugSelection.TargetCount(30, 50, 4))
        Assert.Equal(1, Logic.DrugSelection.TargetCount(30, 10, 4))
        ' An empty pool gives zero. A rate above 100% in a single draw is expected to cap at the
        ' pool size: 5 × 400% = 20, but the result is 5.
        Assert.Equal(0, Logic.DrugSelection.TargetCount(0, 50, 4))
        Assert.Equal(5, Logic.DrugSelection.TargetCount(5, 400, 1))
    End Sub

    <Fact>
    Public Sub SelectionDrawsDistinctDriversAndAlternatesFromThePool()
        Dim selection As New Logic.DrugSelection With {
            .TargetDrugCount = 3, .TargetDrugAlternatesCount = 2, .TargetAlcoholCount = 1, .TargetAlcoholAlternatesCount = 10}
        selection.CurrentPool = Enumerable.Range(1, 8).Select(Function(i) New Logic.DrugSelection.PoolCandidate With {.Id = i}).ToList()
        selection.BuildSelection()
        Assert.Equal(3, selection.SelectedDrugIds.Distinct().Count())
        Assert.Equal(2, selection.SelectedAlternateDrugIds.Distinct().Count())
        Assert.Empty(selection.SelectedDrugIds.Intersect(selection.SelectedAlternateDrugIds))
        ' One alcohol pick from eight candidates leaves seven, which is the expected count for the
        ' 10 requested alcohol alternates.
        Assert.Single(selection.SelectedAlcoholIds)
        ' alternates can't exceed what is left of the pool
        Assert.Equal(7, selection.SelectedAlternateAlcoholIds.Count)
        Assert.All(selection.SelectedDrugIds.Concat(selection.SelectedAlcoholIds), Sub(id) Assert.InRange(id, 1, 8))
    End Sub
End Class
