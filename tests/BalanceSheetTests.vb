Imports System.Text.RegularExpressions

Public Class BalanceSheetTests

    ''' <summary>
    ''' A card whose first runners are the given selections, as "result,win,place", with horse
    ''' number, original and final position i; the other runners are unselected.
    ''' </summary>
    Private Shared Function Race(ByVal rId As Integer, ByVal rDate As String, ByVal rBet As Boolean, ByVal rCount As Integer, ByVal ParamArray rSelections As String()) As RaceCard
        Return New RaceCard(Card(rId, rDate, rBet, Enumerable.Range(1, rCount).Select(
            Function(i) If(i <= rSelections.Length, String.Format("{0},{0},{0},True,{1}", i, rSelections(i - 1)), Runner(i, i, 0))).ToArray()), 4)
    End Function

    ''' <summary>
    ''' The table's data rows, cells joined by "|".
    ''' </summary>
    Private Shared Function Rows(ByVal rHtml As String) As String()
        Return Regex.Matches(rHtml, "<tr><td>(.*?)</td></tr>").Cast(Of Match).Select(Function(x) x.Groups(1).Value.Replace("</td><td>", "|")).ToArray()
    End Function

    <Fact>
    Public Sub WinsPayBothBetsPlacesPayThePlaceBetAndZeroOddsAreNoBet()
        Dim tCards As New RaceCardList(New List(Of RaceCard) From {
            Race(1, "2026-5-9-14-30", True, 8, "1,4.5,1.5", "2,6,2", "3,8,2.25", "4,10,3", "0,12,3.5", "1,0,0")})

        ' Stake 10 on each of 5 runners' win and place bets: 10 bets, 100 staked. Returned:
        ' 1st 10 x 4.5 + 10 x 1.5 = 60, 2nd 10 x 2 = 20, 3rd 10 x 2.25 = 22.5, 4th and unplaced 0;
        ' 102.5 in all, a balance of 102.5 - 100 = 2.5.
        Dim tHtml = BalanceSheet.GetHtml(tCards, 10, True, False, False)
        Assert.Equal({"2026-05-09 14:30|1|Course1|1|1st|4.50|1.50|20.00|60.00|40.00",
                      "2026-05-09 14:30|1|Course1|2|2nd|6.00|2.00|20.00|20.00|40.00",
                      "2026-05-09 14:30|1|Course1|3|3rd|8.00|2.25|20.00|22.50|42.50",
                      "2026-05-09 14:30|1|Course1|4|4th|10.00|3.00|20.00|0.00|22.50",
                      "2026-05-09 14:30|1|Course1|5||12.00|3.50|20.00|0.00|2.50"}, Rows(tHtml))
        Assert.Contains("<p>Bets: 10 Staked: 100.00 Returned: 102.50 Balance: 2.50</p>", tHtml)
        Assert.DoesNotContain("No bets", tHtml)
    End Sub

    <Fact>
    Public Sub RunnerCountAndNoBetChoicesPickCardsInDateThenIdOrder()
        ' Each card is one lost win bet of 10.
        Dim tCards As New RaceCardList(New List(Of RaceCard) From {
            Race(3, "2026-4-2-10-0", True, 8, "0,2,0"),
            Race(1, "2026-4-2-10-0", False, 8, "0,2,0"),
            Race(2, "2026-4-1-10-0", True, 9, "0,2,0")})
        Dim tSheet = Function(r8 As Boolean, r9 As Boolean, rNoBet As Boolean) BalanceSheet.GetHtml(tCards, 10, r8, r9, rNoBet)
        Dim tIds = Function(rHtml As String) String.Join(",", Rows(rHtml).Select(Function(x) x.Split("|"c)(1)))

        Assert.Equal("2,3", tIds(tSheet(True, True, False)))
        Assert.Contains("<p>Bets: 2 Staked: 20.00 Returned: 0.00 Balance: -20.00</p>", tSheet(True, True, False))
        Assert.Equal("1,3", tIds(tSheet(True, False, True)))
        Assert.Equal("2", tIds(tSheet(False, True, False)))

        Dim tNone = tSheet(False, False, True)
        Assert.Empty(Rows(tNone))
        Assert.Contains("<p>No bets on cards with a result for these settings.</p>", tNone)
        Assert.Contains("<p>Bets: 0 Staked: 0.00 Returned: 0.00 Balance: 0.00</p>", tNone)
    End Sub

End Class
