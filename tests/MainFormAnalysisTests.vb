''' <summary>
''' The analyses and the balance sheet, through Form_Main's buttons, on four
''' 8-runner cards whose counts are worked by hand below, and one 9-runner card.
''' </summary>
Public Class MainFormAnalysisTests

    ' Card 4 repeats card 1. Runner 1 of cards 1, 3 and 4 finishes second and runner 2 first;
    ' card 2 has runners 3 and 4 swapped, and runner 8 a non-runner.
    Private Shared Sub WriteCards()
        Dim tFirst = {Runner(1, 2, 1), Runner(2, 1, 2), Runner(3, 3, 3), Runner(4, 4, 4), Runner(5, 5, 0), Runner(6, 6, 0), Runner(7, 7, 0), Runner(8, 8, 0)}
        WriteCardFile("VERSION:4",
                      Card(1, "2026-1-1-14-0", True, tFirst),
                      Card(2, "2026-1-2-14-0", True, Runner(1, 1, 0), Runner(2, 2, 0), Runner(3, 4, 1), Runner(4, 3, 2), Runner(5, 5, 3), Runner(6, 6, 4), Runner(7, 7, 0), Runner(8, 8, -1)),
                      Card(3, "2026-1-3-14-0", True, Runner(1, 2, 2), Runner(2, 1, 1), Runner(3, 3, 3), Runner(4, 4, 4), Runner(5, 5, 0), Runner(6, 6, 0), Runner(7, 7, 0), Runner(8, 8, 0)),
                      Card(4, "2026-1-4-14-0", True, tFirst),
                      Card(5, "2026-1-5-14-0", True, Enumerable.Range(1, 9).Select(Function(x) Runner(x, x, If(x <= 4, x, 0))).ToArray()))
    End Sub

    <Fact>
    Public Sub AnalyseShowsLogAndPredictionForSelectedCard()
        WriteCards()
        Using tForm = OpenMain()
            ' Card 4 at level 2, previous races only: cards 1 and 3 match (runner 1 second,
            ' runner 2 first) and their winners, runners 1 and 2, score 2 each.
            tForm.numMatchLevels.Value = 2
            tForm.chkPreviousOnly.Checked = True
            tForm.cmdAnalyse.PerformClick()
            Assert.Equal(1, tForm.tabOutput.SelectedIndex)
            Dim tLines = tForm.txtAnalysis.Lines
            Assert.Equal("Card 4, match levels 2, previous races only True", tLines(0))
            Assert.Equal("Level 2: card 1 winner 1, card 3 winner 2", tLines(1))
            Assert.Equal("Level 1: no matches", tLines(2))
            Assert.Equal({"Runner 1: score 2", "Runner 2: score 2", "Runner 3: score 0"}, tLines.Skip(3).Take(3))
            Assert.Equal("Predicted winner(s): 1, 2", tLines(11))

            ' Card 1 with foresight: cards 3 and 4 match instead.
            tForm.RaceCardGrid.Rows(0).Selected = True
            tForm.chkPreviousOnly.Checked = False
            tForm.cmdAnalyse.PerformClick()
            Assert.Equal("Level 2: card 3 winner 2, card 4 winner 1", tForm.txtAnalysis.Lines(1))
        End Using
    End Sub

    <Fact>
    Public Sub AnalyseForesightAndAnalyseAllListEveryCardOfSetWithTallies()
        WriteCards()
        Using tForm = OpenMain()
            tForm.numMatchLevels.Value = 1
            tForm.cmdAnalyseForesight.PerformClick()
            ' Level 1 matches cards whose runner 1 finished alike: 1, 3 and 4 (second), not 2.
            ' Previous races only, card 3 has card 1 (winner runner 1) and card 4 has cards 1 and
            ' 3 (winners 1 and 2, a tie); with foresight card 1 has 3 and 4, card 3 has 1 and 4.
            ' Tallies split a tie in halves: previous 1st 0.5, 2nd 1 + 0.5; foresight 1st
            ' 0.5 + 0.5, 2nd 0.5 + 1 + 0.5, shown rounded with halves up.
            Dim tText = tForm.txtAnalysis.Text
            Assert.Equal({
                "Card     1 Winner 1 Predicted - With foresight 1,2 *WIN*",
                "Card     2 Winner 3 Predicted - With foresight -",
                "Card     3 Winner 2 Predicted 1 With foresight 1",
                "Card     4 Winner 1 Predicted 1,2 *WIN* With foresight 1,2 *WIN*",
                "",
                "Position 1: 1 - with foresight 1",
                "Position 2: 2 - with foresight 2",
                "Position 3: 0 - with foresight 0",
                "Position 4: 0 - with foresight 0", ""}, tForm.txtAnalysis.Lines)
            Assert.Equal(1, tForm.tabOutput.SelectedIndex)

            tForm.txtAnalysis.Text = ""
            tForm.cmdAnalyseAll.PerformClick()
            Assert.Equal(tText, tForm.txtAnalysis.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnalyseByLevelsCountsPlacesByInitialAndFinalPosition()
        WriteCards()
        Using tForm = OpenMain()
            tForm.cmdAnalyseLevels.PerformClick()
            ' Winners start at 1, 3, 2, 1 and finish at 2, 4, 1, 2: 4 in all.
            Dim tLines = tForm.txtAnalysis.Lines
            Assert.Equal("For place 1st", tLines(0))
            Assert.Equal("Initial position 1 1sts: 2 50% , Final position 1 1sts: 1 25%", tLines(1))
            Assert.Equal("Initial position 2 1sts: 1 25% , Final position 2 1sts: 2 50%", tLines(2))
            Assert.Equal("Initial position 4 1sts: 0 0% , Final position 4 1sts: 1 25%", tLines(4))
            Assert.Contains("For place 4th", tLines)
        End Using
    End Sub

    <Fact>
    Public Sub AnalyseByMovementCountsWinsAndPlacesPerMovement()
        WriteCards()
        Using tForm = OpenMain()
            tForm.cmdAnalyseMovement.PerformClick()
            ' Each card has one runner down a place (-1) and one up (+1); 23 runners stay, the
            ' non-runner left out. Winners: three -1, one +1. Placed: four of each movement.
            Dim tLines = tForm.txtAnalysis.Lines
            Assert.Contains("Movement -1 total 4 wins 3 = 75%, places 4 = 100%", tLines)
            Assert.Contains("Movement 0 total 23 wins 0 = 0%, places 4 = 17.4%", tLines)
            Assert.Contains("Movement 1 total 4 wins 1 = 25%, places 4 = 100%", tLines)
            Assert.Contains("Positive Movements total 4 wins 1 = 25%, places 4 = 100%", tLines)
            Assert.Contains("No Movement total 23 wins 0 = 0%, places 4 = 17.4%", tLines)
            Assert.Contains("Negative Movements total 4 wins 3 = 75%, places 4 = 100%", tLines)
            Assert.Single(tLines, "Note: places = 1st to 3rd")
        End Using
    End Sub

    <Fact>
    Public Sub AnalyseByLevelAndMovementDrawsSixTables()
        WriteCards()
        Using tForm = OpenMain()
            tForm.cmdAnalyseLevelMovement.PerformClick()
            Dim tLines = tForm.txtAnalysis.Lines
            Assert.Equal(6, tLines.Count(Function(x) x.StartsWith("Number of runners and")))
            ' Starting first: card 2's runner stayed (no win); cards 1, 3 and 4 finished second,
            ' and two of them won.
            Dim tRow = "         1 |" & "    1     0".PadRight(12) & "    3     2".PadRight(12) & String.Concat(Enumerable.Repeat("    0     0".PadRight(12), 6))
            Assert.Equal(tRow, tLines(3))
        End Using
    End Sub

    <Fact>
    Public Sub CalculateOpensBalanceSheetOrSaysWhichInputIsWrong()
        WriteCards()
        Using tForm = OpenMain()
            Assert.Equal({"Must select at least one race type"}, Answering(Sub() tForm.cmdBalance.PerformClick(), Click("OK")))
            tForm.chkBalance8.Checked = True
            tForm.txtStake.Text = "five"
            Assert.Equal({"Invalid stake - must be numeric"}, Answering(Sub() tForm.cmdBalance.PerformClick(), Click("OK")))
            Assert.Equal(0, tForm.tabOutput.SelectedIndex)

            tForm.txtStake.Text = "5"
            tForm.cmdBalance.PerformClick()
            Assert.Equal(2, tForm.tabOutput.SelectedIndex)
        End Using
    End Sub

End Class
