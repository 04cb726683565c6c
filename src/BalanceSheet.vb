''' <summary>
''' Builds the balance sheet page: every win and place bet on the selected runners of the cards
''' with a result, by date then ID, each of the same stake at the decimal odds entered.
''' </summary>
Public Class BalanceSheet

    Public Shared Function GetHtml(ByVal rRaceCards As RaceCardList, ByVal rStake As Double, ByVal r8Horse As Boolean, ByVal r9Horse As Boolean, ByVal rIncludeNoBet As Boolean) As String
        Dim lHtml As New System.Text.StringBuilder
        Dim lBets As Integer = 0
        Dim lTotalStaked As Double = 0
        Dim lTotalReturned As Double = 0

        lHtml.AppendLine("<html><body>")
        lHtml.AppendLine("<table border=""1"">")
        lHtml.AppendLine("<tr><th>Date</th><th>Card</th><th>Course</th><th>Horse</th><th>Result</th><th>Win</th><th>Place</th><th>Staked</th><th>Returned</th><th>Balance</th></tr>")

        For Each lCard In rRaceCards.GetSortedByDateAndId(r8Horse, r9Horse, rIncludeNoBet)
            For Each lRunner In lCard.GetRunnersWithResult()
                ' Zero odds mean none were entered, so no bet of that kind.
                Dim lStaked As Double = 0
                Dim lReturned As Double = 0
                If lRunner.WinOdds > 0 Then
                    lStaked += rStake
                    lBets += 1
                    If lRunner.Result = 1 Then lReturned += rStake * lRunner.WinOdds
                End If
                If lRunner.PlaceOdds > 0 Then
                    lStaked += rStake
                    lBets += 1
                    ' Places are 1st to 3rd.
                    If lRunner.Result >= 1 AndAlso lRunner.Result <= 3 Then lReturned += rStake * lRunner.PlaceOdds
                End If
                If lStaked = 0 Then Continue For

                lTotalStaked += lStaked
                lTotalReturned += lReturned
                lHtml.AppendLine(String.Format("<tr><td>{0}</td><td>{1}</td><td>{2}</td><td>{3}</td><td>{4}</td><td>{5}</td><td>{6}</td><td>{7:F2}</td><td>{8:F2}</td><td>{9:F2}</td></tr>",
                                               lCard.EventDateTime.ToString("yyyy-MM-dd HH:mm"), lCard.ID, System.Net.WebUtility.HtmlEncode(lCard.Course),
                                               lRunner.GetHorseId(), lRunner.GetResult(), lRunner.GetWinOdds(), lRunner.GetPlaceOdds(),
                                               lStaked, lReturned, lTotalReturned - lTotalStaked))
            Next
        Next

        lHtml.AppendLine("</table>")
        If lBets = 0 Then
            lHtml.AppendLine("<p>No bets on cards with a result for these settings.</p>")
        End If
        lHtml.AppendLine(String.Format("<p>Bets: {0} Staked: {1:F2} Returned: {2:F2} Balance: {3:F2}</p>", lBets, lTotalStaked, lTotalReturned, lTotalReturned - lTotalStaked))
        lHtml.AppendLine("</body></html>")

        Return lHtml.ToString()
    End Function

End Class
