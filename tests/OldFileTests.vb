''' <summary>
''' Card files of versions 1 to 4 load at start; the next save writes version 4, which
''' loads back the same.
''' </summary>
Public Class OldFileTests

    ' Eight runners that keep their places, runners 1 to 4 placed 1st to 4th.
    Private Shared ReadOnly OldRunners As String = String.Join(",", Enumerable.Range(1, 8).Select(Function(x) String.Format("{0},{0},{1},'c{0}'", x, If(x <= 4, x, 0))))

    <Theory>
    <InlineData(1, False)>
    <InlineData(2, True)>
    <InlineData(3, True)>
    <InlineData(4, True)>
    Public Sub OldFileLoadsAndSavesAsVersion4ThatLoadsBack(ByVal rVersion As Integer, ByVal rSelected As Boolean)
        ' Versions 2 and 3 store one selection, runner 2, with win odds 3.5 and place odds 1.5.
        Select Case rVersion
            Case 1 : WriteCardFile("VERSION:1", "6,2025-6-7-13-45,'York',8," & OldRunners)
            Case 2 : WriteCardFile("VERSION:2", "6,2025-6-7-13-45,'York',8,3.5,1.5,2," & OldRunners)
            Case 3 : WriteCardFile("VERSION:3", "6,2025-6-7-13-45,'York',8,3.5,1.5,2,True," & OldRunners)
            Case 4 : WriteCardFile("VERSION:4", Card(6, "2025-6-7-13-45", True, Runner(1, 1, 1), "2,2,2,True,2,3.5,1.5", Runner(3, 3, 3), Runner(4, 4, 4),
                                                     Runner(5, 5, 0), Runner(6, 6, 0), Runner(7, 7, 0), Runner(8, 8, 0)))
        End Select

        Using tForm = OpenMain()
            Dim tCard = tForm.UC_RaceCard1
            Assert.Equal("1", tCard.txtId.Text)
            Assert.Equal(New Date(2025, 6, 7), tCard.dteEvent.DateTime)
            Assert.Equal("13:45", tCard.cboTime.Text)
            Assert.Equal(rSelected, tCard.chkH2.Checked)
            Assert.Equal(If(rSelected, "3.50", ""), tCard.txtH2W.Text)
            Assert.Equal("2nd", tCard.txtH2R.Text)

            Answering(Sub() tForm.cmdUpdate.PerformClick(), Click("Update"))
        End Using

        Dim tSaved = IO.File.ReadAllLines(CardFile)
        Assert.Equal("VERSION:4", tSaved(0))
        Dim tLoaded = New RaceCardList(CardFile)
        Assert.Equal(tSaved(1), tLoaded(0).ToCsv())
        Assert.Equal(rSelected, tLoaded(0).Runners(1).Selected)
        Assert.Equal(If(rSelected, 1.5, 0), tLoaded(0).Runners(1).PlaceOdds)
    End Sub

End Class
