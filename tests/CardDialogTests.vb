''' <summary>
''' The card dialog's validation rules (UC_RaceCard.ValidateAndUpdateRaceCard).
''' </summary>
Public Class CardDialogTests

    ''' <summary>
    ''' Starts from a card that passes every check, with runner 1's horse number set to 1, so each
    ''' case below breaks one rule and the duplicate-number case has a number to collide with.
    ''' </summary>
    Private Shared Function DialogWithValidCard() As UC_RaceCard
        Dim tDialog As New UC_RaceCard
        tDialog.Display(New RaceCard(8), False)
        FillValidCard(tDialog)
        tDialog.txtH1N.Text = "1"
        Return tDialog
    End Function

    ''' <summary>
    ''' Runner 2 moved down one place ("-1") lands on 3 beside runner 3 at Evs, leaving position 2
    ''' empty; a second 4th, or runner 2 placed 3rd, repeats one place and leaves another unfilled.
    ''' </summary>
    <Theory>
    <InlineData("txtH2N", "17", "Invalid horse number")>
    <InlineData("txtH2N", "1", "A horse with this number already exists")>
    <InlineData("txtH2M", "x", "Invalid movement x")>
    <InlineData("txtH2R", "5th", "Invalid place")>
    <InlineData("txtH2W", "1000", "Invalid win odds")>
    <InlineData("txtH2P", "abc", "Invalid place odds")>
    <InlineData("cboTime", "14", "Invalid time specified")>
    <InlineData("cboTime", "14:75", "Invalid time specified")>
    <InlineData("txtH2M", "-1", "No horse ended up in position 2")>
    <InlineData("txtH5R", "4", "Horse places are incorrect")>
    <InlineData("txtH2R", "3", "Horse places are incorrect")>
    Public Sub InvalidFieldShowsItsMessageAndReturnsNothing(ByVal rBox As String, ByVal rText As String, ByVal rMessage As String)
        Using tDialog = DialogWithValidCard()
            tDialog.Controls(rBox).Text = rText
            Dim tResult As RaceCard = Nothing
            ' The result is set inside the action because the message box blocks the call until OK
            ' is clicked.
            Assert.Equal({rMessage}, Answering(Sub() tResult = tDialog.ValidateAndUpdateRaceCard(), Click("OK")))
            Assert.Null(tResult)
        End Using
    End Sub

    <Fact>
    Public Sub ValidCardIsWrittenAndFailingOneKeepsWhatCameBefore()
        Using tDialog = DialogWithValidCard()
            ' With no date the card's date is left alone.
            tDialog.dteEvent.Value = Nothing
            tDialog.chkH3.Checked = True
            tDialog.txtH3W.Text = "4.5"
            Dim tCard = tDialog.ValidateAndUpdateRaceCard()
            Assert.Equal(Nothing, tCard.EventDateTime)
            Assert.Equal("Ascot, 'Old'", tCard.Course)
            Assert.Equal(1, tCard.Runners(0).HorseNumber)
            Assert.True(tCard.Runners(2).Selected)
            Assert.Equal(4.5, tCard.Runners(2).WinOdds)
            Assert.Equal(3, tCard.Runners(2).Result)

            tDialog.dteEvent.DateTime = New Date(2026, 5, 6)
            Assert.Equal(New Date(2026, 5, 6, 14, 30, 0), tDialog.ValidateAndUpdateRaceCard().EventDateTime)

            tDialog.txtCourse.Text = " Newbury "
            tDialog.txtH4R.Text = "x"
            Answering(Sub() Assert.Null(tDialog.ValidateAndUpdateRaceCard()), Click("OK"))
            ' The failing call still trimmed and wrote the course into the card returned earlier,
            ' while runner 3's result stays 3: fields written before runner 4's place fails are
            ' kept.
            Assert.Equal("Newbury", tCard.Course)
            Assert.Equal(3, tCard.Runners(2).Result)
        End Using
    End Sub

End Class
