''' <summary>
''' Start-up tests for the main form. Opening it copies the card file once, text for text, to a
''' RaceCards-*.csv backup whose name carries an eight-digit and a six-digit stamp. Cards are
''' renumbered from 1 in file order across both sets: 7, 3 and 9 become 1, 2 and 3. The last
''' eight-runner card is then shown, here old card 9 at "16-5", which displays as 16:05. With no
''' card file the grid stays empty, the card buttons stay disabled and no backup is written.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartBacksUpLoadsRenumbersAndSelectsLastEightRunnerCard()
        WriteCardFile("VERSION:4",
                      Card(7, "2026-1-2-14-30", True, Runner(1, 2, 1), Runner(2, 1, 2), Runner(3, 3, 3), Runner(4, 4, 4), Runner(5, 5, 0), Runner(6, 6, 0), Runner(7, 7, 0), Runner(8, 8, 0)),
                      Card(3, "2026-1-3-15-0", False, Runner(1, 1, 1), Runner(2, 2, 2), Runner(3, 3, 3), Runner(4, 4, 4), Runner(5, 5, 0), Runner(6, 6, 0), Runner(7, 7, 0), Runner(8, 8, 0), Runner(9, 9, 0)),
                      Card(9, "2026-1-4-16-5", True, Runner(1, 3, 0), Runner(2, 2, 1), Runner(3, 1, 2), Runner(4, 4, 3), Runner(5, 5, 4), Runner(6, 6, 0), Runner(7, 7, 0), Runner(8, 8, 0)))
        Dim tOriginal = IO.File.ReadAllText(CardFile)

        Using tForm = OpenMain()
            Dim tBackups = IO.Directory.GetFiles(IO.Path.GetDirectoryName(CardFile), "RaceCards-*.csv")
            Assert.Single(tBackups)
            Assert.Matches("RaceCards-\d{8}-\d{6}\.csv$", tBackups(0))
            Assert.Equal(tOriginal, IO.File.ReadAllText(tBackups(0)))

            Assert.Equal("1,3", GridIds(tForm))
            Assert.True(tForm.RaceCardGrid.Rows(1).Selected)
            Assert.Equal("3", tForm.UC_RaceCard1.txtId.Text)
            Assert.Equal("16:05", tForm.UC_RaceCard1.cboTime.Text)
            Assert.True(tForm.UC_RaceCard1.txtCourse.ReadOnly)
            Assert.True(tForm.cmdUpdate.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutFileShowsEmptyGridWithCardButtonsDisabled()
        WriteCardFile()
        Using tForm = OpenMain()
            Assert.Equal(0, tForm.RaceCardGrid.Rows.Count)
            Assert.False(tForm.cmdDelete.Enabled)
            Assert.False(tForm.cmdUpdate.Enabled)
            Assert.False(tForm.cmdFilter.Enabled)
            Assert.False(tForm.cmdAnalyse.Enabled)
            Assert.Empty(IO.Directory.GetFiles(IO.Path.GetDirectoryName(CardFile)))
        End Using
    End Sub

End Class
