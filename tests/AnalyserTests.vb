Public Class AnalyserTests

    Private ReadOnly _Cards As New RaceCardList(CType(Nothing, String))

    ''' <summary>
    ''' Adds an 8-runner card: runner i has final position rFinals(i) (i when not given) and result
    ''' rResults(i) (0 when not given). Cards are numbered 1, 2, 3 in the order added.
    ''' </summary>
    Private Function Add(ByVal rFinals As String, ByVal rResults As String) As RaceCard
        Dim tFinals = rFinals.Split(","c)
        Dim tResults = rResults.Split(","c)
        Dim tCard As New RaceCard(Card(0, "2026-1-1-12-0", True, Enumerable.Range(1, 8).Select(
            Function(i) Runner(i, If(i <= tFinals.Length, CInt(tFinals(i - 1)), i), If(i <= tResults.Length AndAlso tResults(i - 1) <> "", CInt(tResults(i - 1)), 0))).ToArray()), 4)
        _Cards.AddNewRaceCard(tCard)
        Return tCard
    End Function

    Private Function Predicted(ByVal rCard As RaceCard, ByVal rLevels As Integer, ByVal rPreviousOnly As Boolean) As Integer()
        Return New StandardAnalyser(_Cards).Analyse(rCard, rLevels, rPreviousOnly, False).PredictedWinners.Select(Function(x) x.OriginalPosition).ToArray()
    End Function

    <Fact>
    Public Sub CardMatchedAtSeveralLevelsScoresItsWinnerOnceWithItsDeepestLevel()
        Add("3,1,2", "0,0,0,1")   ' 1: matches at levels 3, 2 and 1; runner 4 won
        Add("3,1,7", "0,1")       ' 2: matches at levels 2 and 1; runner 2 won
        Dim tTarget = Add("3,1,2", "")

        Dim tResult = New StandardAnalyser(_Cards).Analyse(tTarget, 3, True, True)
        Dim tLog = tResult.Log.ToString()
        Assert.Contains("Level 3: card 1 winner 4", tLog)
        Assert.Contains("Level 2: card 2 winner 2", tLog)
        Assert.Contains("Level 1: no matches", tLog)
        Assert.Contains("Runner 4: score 3", tLog)
        Assert.Contains("Runner 2: score 2", tLog)
        Assert.Contains("Predicted winner(s): 4", tLog)
        Assert.Same(tTarget.Runners(3), Assert.Single(tResult.PredictedWinners))
    End Sub

    <Fact>
    Public Sub TiedScoresPredictEveryTopRunnerInRunnerOrderWithoutLog()
        ' Runner 6 scores 2 from one level-2 card, runner 3 scores 1 + 1 from two level-1 cards;
        ' a card counted at every level would give runner 6 a 3.
        Add("3,1", "0,0,0,0,0,1")
        Add("3,2", "0,0,1")
        Add("3,4", "0,0,1")
        Dim tTarget = Add("3,1", "")

        Dim tResult = New StandardAnalyser(_Cards).Analyse(tTarget, 2, True, False)
        Assert.Equal({tTarget.Runners(2), tTarget.Runners(5)}, tResult.PredictedWinners)
        Assert.Equal(0, tResult.Log.Length)
    End Sub

    <Fact>
    Public Sub PreviousRacesOnlyLeavesOutCardsWithHigherIds()
        Add("3,4", "1")
        Dim tTarget = Add("3,5", "")
        Add("3,5", "0,1")   ' a later card matching deeper

        Assert.Equal({1}, Predicted(tTarget, 2, True))
        Assert.Equal({2}, Predicted(tTarget, 2, False))
    End Sub

    <Fact>
    Public Sub NoMatchingWinnerPredictsNobody()
        Add("5", "1")       ' different final position
        Add("3", "0,2")     ' matches, but nobody won
        Dim tTarget = Add("3", "")

        Dim tResult = New StandardAnalyser(_Cards).Analyse(tTarget, 1, True, True)
        Assert.Empty(tResult.PredictedWinners)
        Assert.Contains("Level 1: card 2 no winner", tResult.Log.ToString())
        Assert.Contains("No predicted winner", tResult.Log.ToString())
    End Sub

    <Fact>
    Public Sub NonRunnerIsNeverPredictedEvenWithTheTopScore()
        Add("3,1", "0,0,1")       ' runner 3 scores 2
        Add("3,2", "0,0,0,0,1")   ' runner 5 scores 1
        Dim tTarget = Add("3,1", "0,0,-1")

        Dim tResult = New StandardAnalyser(_Cards).Analyse(tTarget, 2, True, False)
        Assert.Same(tTarget.Runners(4), Assert.Single(tResult.PredictedWinners))
    End Sub

End Class
