''' <summary>
''' Switching the card set, showing, adding, updating, deleting, finding and
''' filtering cards, through Form_Main's own buttons.
''' </summary>
Public Class MainFormCardTests

    ''' <summary>
    ''' Builds card rId with eight runners in which runner 1 and runner rFirstFinal swap finishing
    ''' places. For example, EightRunner(2, 3) gives finals 3, 2, 1, 4, 5, 6, 7, 8 with the event
    ''' "2026-3-2-14-0".
    ''' </summary>
    Private Shared Function EightRunner(ByVal rId As Integer, ByVal rFirstFinal As Integer) As String
        ' Runner 1 moves to rFirstFinal and the runner there takes position 1.
        Dim tRunners As New List(Of String)
        For tPos As Integer = 1 To 8
            ' When rFirstFinal is 1 both branches give tPos, so every runner keeps its place.
            Dim tFinal = If(tPos = 1, rFirstFinal, If(tPos = rFirstFinal, 1, tPos))
            ' The third argument is 1 to 4 for the first four runners and 0 for the rest; the card
            ' shows these as "1st", "2nd" and so on, and 0 as blank.
            tRunners.Add(Runner(tPos, tFinal, If(tPos <= 4, tPos, 0)))
        Next
        Return Card(rId, "2026-3-" & rId & "-14-0", True, tRunners.ToArray())
    End Function

    Private Shared Sub WriteCards()
        ' Cards 1, 2 and 4 have eight runners and card 3 has nine, so the eight-runner set lists
        ' 1,2,4 and the nine-runner set lists only 3. Card 3 alone passes False for the flag that
        ' the form shows as chkBet.
        WriteCardFile("VERSION:4", EightRunner(1, 2), EightRunner(2, 3),
                      Card(3, "2026-3-3-15-0", False, Enumerable.Range(1, 9).Select(Function(x) Runner(x, x, If(x <= 4, x, 0))).ToArray()),
                      EightRunner(4, 2))
    End Sub

    <Fact>
    Public Sub SwitchingSetListsOnlyThatRunnerCountAndSelectsLast()
        WriteCards()
        Using tForm = OpenMain()
            ' Column 9 is hidden while the eight-runner set is listed and shown for the
            ' nine-runner set.
            Assert.True(tForm.RaceCardGrid.DisplayLayout.Bands(0).Columns(9).Hidden)
            ' Control 1 of optCardSet picks the nine-runner set and control 0 picks the
            ' eight-runner set.
            CType(tForm.optCardSet.Controls(1), RadioButton).PerformClick()
            Assert.Equal("3", GridIds(tForm))
            Assert.False(tForm.RaceCardGrid.DisplayLayout.Bands(0).Columns(9).Hidden)
            Assert.Equal("3", tForm.UC_RaceCard1.txtId.Text)
            Assert.True(tForm.UC_RaceCard1.txtH9N.Visible)
            CType(tForm.optCardSet.Controls(0), RadioButton).PerformClick()
            Assert.Equal("1,2,4", GridIds(tForm))
            ' Coming back selects row 2, card 4, the last in the set, not the first.
            Assert.True(tForm.RaceCardGrid.Rows(2).Selected)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingRowShowsItsCard()
        WriteCards()
        Using tForm = OpenMain()
            ' Setting Selected in code is enough to load that row's card into UC_RaceCard1.
            tForm.RaceCardGrid.Rows(1).Selected = True
            Dim tCard = tForm.UC_RaceCard1
            Assert.Equal("2", tCard.txtId.Text)
            ' The event string "2026-3-2-14-0" splits into the date 2 March 2026 and the time
            ' "14:00", with the minutes padded to two digits.
            Assert.Equal(New Date(2026, 3, 2), tCard.dteEvent.DateTime)
            Assert.Equal("14:00", tCard.cboTime.Text)
            Assert.Equal("Course2", tCard.txtCourse.Text)
            Assert.True(tCard.chkBet.Checked)
            ' Card 2 swaps runners 1 and 3. Runner 1 goes from 1 to 3 and shows "-2", runner 2
            ' stays and shows "Evs", and runner 3 goes from 3 to 1 and shows "+2".
            Assert.Equal({"-2", "Evs", "+2"}, {tCard.txtH1M.Text, tCard.txtH2M.Text, tCard.txtH3M.Text})
            ' Result 1 shows as "1st" and 2 as "2nd", while runner 5, stored with 0, shows blank.
            Assert.Equal({"1st", "2nd", ""}, {tCard.txtH1R.Text, tCard.txtH2R.Text, tCard.txtH5R.Text})
            Assert.Equal("1", tCard.txtH1N.Text)
            Assert.True(tForm.cmdAnalyse.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AddingValidCardSavesItWithNextIdAndSelectsIt()
        WriteCards()
        Using tForm = OpenMain()
            Dim tTitle As String = Nothing
            Answering(Sub() tForm.cmdAdd.PerformClick(),
                      Sub(rDialog)
                          tTitle = rDialog.Text
                          Dim tCard = CType(rDialog, Form_RaceCard).UC_RaceCard1
                          ' An add dialog opened from the eight-runner set hides the ninth
                          ' runner's field.
                          Assert.False(tCard.txtH9N.Visible)
                          FillValidCard(tCard)
                          Click("Add")(rDialog)
                      End Sub)
            Assert.Equal("Add Race Card", tTitle)
            ' The new card takes id 5, one past the highest id 4, even though card 3 sits in the
            ' other set. It is listed last and selected.
            Assert.Equal("1,2,4,5", GridIds(tForm))
            Assert.True(tForm.RaceCardGrid.Rows(3).Selected)
            Assert.Equal("5", tForm.UC_RaceCard1.txtId.Text)
            Dim tLines = IO.File.ReadAllLines(CardFile)
            Assert.Equal("VERSION:4", tLines(0))
            ' Index 5 is the sixth line, after the header and the four old cards. Inside the
            ' single-quoted course field, a comma is written as "&comma;" and a single quote as
            ' "&apos;". The 8 that follows is the runner count.
            Assert.StartsWith("5,2026-5-6-14-30,'Ascot&comma; &apos;Old&apos;',8,", tLines(5))
        End Using
    End Sub

    <Fact>
    Public Sub InvalidOrCancelledAddKeepsDialogOpenAndChangesNothing()
        WriteCards()
        Dim tBefore = IO.File.ReadAllText(CardFile)
        Using tForm = OpenMain()
            Dim tDialog As Form = Nothing
            Dim tMessages = Answering(Sub() tForm.cmdAdd.PerformClick(),
                                      Sub(rDialog)
                                          tDialog = rDialog
                                          FillValidCard(CType(rDialog, Form_RaceCard).UC_RaceCard1)
                                          ' A movement of "+5" is rejected, and it is the only
                                          ' message raised.
                                          CType(rDialog, Form_RaceCard).UC_RaceCard1.txtH2M.Text = "+5"
                                          Click("Add")(rDialog)
                                      End Sub,
                                      Sub(rBox)
                                          ' The message box appears while the add dialog is still
                                          ' open, so the check runs before the dialog closes.
                                          Assert.True(tDialog.Visible)
                                          Click("OK")(rBox)
                                          Click("Cancel")(tDialog)
                                      End Sub)
            Assert.Equal({"Invalid movement +5"}, tMessages)
            Assert.Equal("1,2,4", GridIds(tForm))
            ' The file text must match exactly, so neither the rejected add nor the Cancel writes
            ' anything.
            Assert.Equal(tBefore, IO.File.ReadAllText(CardFile))
        End Using
    End Sub

    <Fact>
    Public Sub UpdatingCardSavesItAndRefreshesRowInPlace()
        WriteCards()
        Using tForm = OpenMain()
            tForm.RaceCardGrid.Rows(1).Selected = True
            Dim tTitle As String = Nothing
            Answering(Sub() tForm.cmdUpdate.PerformClick(),
                      Sub(rDialog)
                          tTitle = rDialog.Text
                          Dim tCard = CType(rDialog, Form_RaceCard).UC_RaceCard1
                          tCard.txtCourse.Text = "Newbury"
                          ' Runner 1 stays at 3; runners 2 and 3 take positions 1 and 2.
                          tCard.txtH2M.Text = "+1"
                          tCard.txtH3M.Text = "+1"
                          Click("Update")(rDialog)
                      End Sub)
            Assert.Equal("Update Race Card", tTitle)
            Assert.Equal("1,2,4", GridIds(tForm))
            Assert.True(tForm.RaceCardGrid.Rows(1).Selected)
            ' The cell joins movement and result with two spaces. Here runner 2 now shows "+1"
            ' with its unchanged result "2nd".
            Assert.Equal("+1  2nd", tForm.RaceCardGridSource.Rows(1)(2))
            Assert.Equal("Newbury", tForm.UC_RaceCard1.txtCourse.Text)
            ' The card keeps id 2 and its event string, and its row stays at index 1 instead of
            ' moving to the end.
            Assert.Contains("2,2026-3-2-14-0,'Newbury',8,", IO.File.ReadAllText(CardFile))
        End Using
    End Sub

    <Fact>
    Public Sub DeletingAsksFirstAndRemovesCardOnlyOnYes()
        WriteCards()
        Using tForm = OpenMain()
            tForm.RaceCardGrid.Rows(0).Selected = True
            ' Answering No leaves the list and the file untouched.
            Answering(Sub() tForm.cmdDelete.PerformClick(), Click("No"))
            Assert.Equal("1,2,4", GridIds(tForm))

            Dim tMessages = Answering(Sub() tForm.cmdDelete.PerformClick(), Click("Yes"))
            Assert.Equal({"Are you sure you want to delete this card?"}, tMessages)
            Assert.Equal("2,4", GridIds(tForm))
            ' After a delete no row is selected and cmdDelete is disabled until a row is picked
            ' again.
            Assert.Equal(0, tForm.RaceCardGrid.Selected.Rows.Count)
            Assert.False(tForm.cmdDelete.Enabled)
            ' The card id is the first field of each saved line.
            Assert.DoesNotContain(IO.File.ReadAllLines(CardFile), Function(x) x.StartsWith("1,"))
        End Using
    End Sub

    <Fact>
    Public Sub FindSelectsCardOrSaysWhyNot()
        WriteCards()
        Using tForm = OpenMain()
            tForm.txtFind.Text = "2"
            tForm.cmdFind.PerformClick()
            Assert.Equal("2", tForm.UC_RaceCard1.txtId.Text)
            ' A successful find empties txtFind.
            Assert.Equal("", tForm.txtFind.Text)

            ' "abc" is not a number, while "3" is a real card in the nine-runner set. In both
            ' cases a message is shown and card 2 stays shown.
            For Each tCase In {({"abc", "Invalid Card Id"}), ({"3", "Card not found in set"})}
                tForm.txtFind.Text = tCase(0)
                Assert.Equal({tCase(1)}, Answering(Sub() tForm.cmdFind.PerformClick(), Click("OK")))
                Assert.Equal("2", tForm.UC_RaceCard1.txtId.Text)
            Next

            tForm.txtFind.Text = " "
            ' No handler is given, so a find on blank text is expected to raise no message.
            Answering(Sub() tForm.cmdFind.PerformClick())
        End Using
    End Sub

    <Fact>
    Public Sub FilterShowsOnlyCardsThatMovedAlikeAndClearShowsAll()
        WriteCards()
        Using tForm = OpenMain()
            ' Filtering hides rows in the DataGridView inside RaceCardGrid instead of removing
            ' them, so only its visible rows are counted.
            Dim tView = CType(tForm.RaceCardGrid.Controls(0), DataGridView)
            Dim tVisible = Function() String.Join(",", tView.Rows.Cast(Of DataGridViewRow).Where(Function(x) x.Visible).Select(Function(x) x.Cells("ID").Value))
            ' Card 4 is selected: runner 1 "-1", runner 2 "+1", as on card 1; card 2 differs.
            tForm.numFilter.Value = 2
            ' With numFilter at 2, the first two runners' movements of the selected card 4 are
            ' compared with every card in the set.
            tForm.cmdFilter.PerformClick()
            Assert.Equal("1,4", tVisible())
            ' Clear makes every card in the set visible again.
            tForm.cmdClear.PerformClick()
            Assert.Equal("1,2,4", tVisible())
        End Using
    End Sub

End Class
