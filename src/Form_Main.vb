' Keeps a list of race cards loaded from a CSV file in the user's Documents folder and shows the
' cards that have the chosen number of runners in a grid, where they can be added, edited,
' deleted, found and filtered. The file is backed up once at startup, and each add, edit or delete
' saves the whole list before the matching grid row is changed. Grid selection drives
' `_SelectedCard` through `DisplaySelectedCard`, which the edit, filter and single-card analysis
' actions read. The analysis methods go over every card with the current runner count and build
' text reports for the analysis tab. The balance sheet is shown as HTML on a third tab.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDataSource
Public Class Form_Main

    ''' <summary>
    ''' The full card list read from the file; the grid only ever shows the subset whose runner
    ''' count equals `_HorseCount`.
    ''' </summary>
    Private _RaceCards As RaceCardList

    ''' <summary>
    ''' Set only by `DisplaySelectedCard`, and Nothing when no grid row is selected, so readers such
    ''' as the filter button check it first.
    ''' </summary>
    Private _SelectedCard As RaceCard
    ''' <summary>
    ''' Runner count of the set being shown (8 at startup, then the option value); it picks grid
    ''' rows, sizes new cards and is passed to every whole-set analysis.
    ''' </summary>
    Private _HorseCount As Integer

    Private _RaceCardFilePath As String
    ''' <summary>
    ''' True while the grid is being refilled, so rows are not selected one by one and
    ''' `AfterSelectChange` does not look up a card for each new row.
    ''' </summary>
    Private _Loading As Boolean

    ''' <summary>
    ''' The path must be set before the backup, and the backup is taken before the list is built
    ''' from that file, so the copy holds the file as it stood at startup.
    ''' </summary>
    Private Sub Form_Main_Load(sender As Object, e As EventArgs) Handles Me.Load
        _RaceCardFilePath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "RaceCards.csv")

        BackupCardFile()

        _RaceCards = New RaceCardList(_RaceCardFilePath)

        ' Every column of the first band gets the same narrow width, sized for the ID cell and
        ' nine runner cells.
        For Each tCol As UltraWinGrid.UltraGridColumn In RaceCardGrid.DisplayLayout.Bands(0).Columns
            tCol.Width = 40
        Next

        ' `_HorseCount` is set directly next to the first option so that `LoadCardSet` below
        ' filters on 8 runners.
        optCardSet.CheckedIndex = 0
        _HorseCount = 8

        LoadCardSet()

        ' Selects the newest row, the last one added, and scrolls to it. `LoadCardSet` has already
        ' done this, so this is a repeat.
        If RaceCardGrid.Rows.Count > 0 Then
            RaceCardGrid.Rows(RaceCardGrid.Rows.Count - 1).Selected = True
            RaceCardGrid.Rows.ScrollCardIntoView(RaceCardGrid.Selected.Rows(0))
        End If

    End Sub

    ''' <summary>
    ''' Copies the file to a timestamped name, for example RaceCards.csv becomes
    ''' RaceCards-yyyyMMdd-HHmmss.csv with the current time filled in. When no file exists yet,
    ''' nothing is copied.
    ''' </summary>
    Public Sub BackupCardFile()

        If IO.File.Exists(_RaceCardFilePath) Then
            Dim tBackup As String = _RaceCardFilePath.Replace(".csv", String.Format("-{0}.csv", Now.ToString("yyyyMMdd-HHmmss")))
            IO.File.Copy(_RaceCardFilePath, tBackup)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from `_RaceCards`, keeping list order and only the cards whose runner
    ''' count matches `_HorseCount`. Rows are removed from the front until none remain.
    ''' </summary>
    Public Sub LoadCardSet()

        _Loading = True

        While RaceCardGridSource.Rows.Count > 0
            RaceCardGridSource.Rows.RemoveAt(0)
        End While


        For Each tCard In _RaceCards
            If tCard.NumberOfRunners = _HorseCount Then
                AddCardToGrid(tCard)
            End If
        Next

        ' The flag is cleared before the last row is selected, so that this selection goes through
        ' `AfterSelectChange` as normal.
        _Loading = False

        If RaceCardGrid.Rows.Count > 0 Then
            RaceCardGrid.Rows(RaceCardGrid.Rows.Count - 1).Selected = True
            RaceCardGrid.Rows.ScrollCardIntoView(RaceCardGrid.Selected.Rows(0))
        End If

        ' Called directly because an empty set selects nothing and raises no event; this still
        ' clears `_SelectedCard` and disables the card buttons.
        DisplaySelectedCard()

    End Sub


    ''' <summary>
    ''' Builds one grid row of ten cells: cell 0 is the card ID and cells 1 to 9 hold runners in
    ''' order, with a "*" added to each selected runner. For an 8-runner card with ID 12 where
    ''' runner 3 is selected, the row is {"12", r1, r2, r3*, …, r8, Nothing}. With `rPos` -1 the row
    ''' is appended; otherwise it is inserted at that index. Outside loading, the new row becomes
    ''' the selection and is scrolled into view.
    ''' </summary>
    Public Sub AddCardToGrid(ByVal rRaceCard As RaceCard, Optional ByVal rPos As Integer = -1)
        Dim tStr(9) As String

        tStr(0) = rRaceCard.ID.ToString()

        For tNum As Integer = 1 To rRaceCard.NumberOfRunners
            tStr(tNum) = rRaceCard.Runners(tNum - 1).ToString()
            If rRaceCard.Runners(tNum - 1).Selected Then
                tStr(tNum) &= "*"
            End If
        Next

        If rPos = -1 Then
            RaceCardGridSource.Rows.Add(tStr)
            If Not _Loading Then RaceCardGrid.Rows(RaceCardGrid.Rows.Count - 1).Selected = True
        Else
            RaceCardGridSource.Rows.Insert(rPos, tStr)
            If Not _Loading Then RaceCardGrid.Rows(rPos).Selected = True
        End If
        If Not _Loading Then RaceCardGrid.Rows.ScrollCardIntoView(RaceCardGrid.Selected.Rows(0))
    End Sub

    Public Sub RemoveCardFromGrid(ByVal rId As Integer)
        ' The card must be in the grid, that is, in the current runner-count set.
        RaceCardGridSource.Rows.RemoveAt(FindCardInGrid(rId))
    End Sub

    ''' <summary>
    ''' Removes the row and reinserts it at the same index, so an edited card keeps its place in the
    ''' grid and ends up selected.
    ''' </summary>
    Public Sub UpdateCardInGrid(ByVal rRacecard As RaceCard)
        Dim tPos As Integer = FindCardInGrid(rRacecard.ID)
        RaceCardGridSource.Rows.RemoveAt(tPos)

        AddCardToGrid(rRacecard, tPos)

    End Sub

    ''' <summary>
    ''' Linear search that compares the text of cell 0 with the ID's string form and returns the row
    ''' index, or -1 if not found. Only rows in the current set are searched.
    ''' </summary>
    Public Function FindCardInGrid(ByVal rId As Integer) As Integer
        For tPos As Integer = 0 To RaceCardGridSource.Rows.Count - 1
            If CStr(RaceCardGridSource.Rows(tPos).Item(0)) = rId.ToString Then
                Return tPos
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Shows only the cards whose first N runner columns begin with the same movement text as the
    ''' matching runners of the selected card, with N taken from `numFilter`. Old conditions are
    ''' cleared first so they do not pile up. With N = 2, both column 1 and column 2 must match.
    ''' </summary>
    Private Sub cmdFilter_Click(sender As Object, e As EventArgs) Handles cmdFilter.Click
        If _SelectedCard Is Nothing Then Return
        ClearFilters()
        For tNum As Integer = 1 To numFilter.Value
            RaceCardGrid.DisplayLayout.Bands(0).ColumnFilters(tNum).FilterConditions.Add(New UltraWinGrid.FilterCondition(RaceCardGrid.DisplayLayout.Bands(0).Columns(tNum), UltraWinGrid.FilterComparisionOperator.StartsWith, _SelectedCard.Runners(tNum - 1).GetMovementText()))
        Next
    End Sub

    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click
        ClearFilters()
    End Sub

    ''' <summary>
    ''' Removes the filter conditions from columns 0 to 8 of the first band.
    ''' </summary>
    Private Sub ClearFilters()
        For tNum = 0 To 8
            RaceCardGrid.DisplayLayout.Bands(0).ColumnFilters(tNum).ClearFilterConditions()
        Next
    End Sub

    ''' <summary>
    ''' Takes the ID from cell 0 of the first selected row's data row and looks the card up in the
    ''' full list. The card control is refreshed, and delete, update, filter and analyse are enabled
    ''' only when a card was found.
    ''' </summary>
    Private Sub DisplaySelectedCard()
        If RaceCardGrid.Selected.Rows.Count = 0 Then
            _SelectedCard = Nothing
        Else
            _SelectedCard = _RaceCards.FindCard(DirectCast(RaceCardGrid.Selected.Rows(0).ListObject, UltraDataRow)(0))
        End If
        UC_RaceCard1.Display(_SelectedCard, True)
        cmdDelete.Enabled = _SelectedCard IsNot Nothing
        cmdUpdate.Enabled = _SelectedCard IsNot Nothing
        cmdFilter.Enabled = _SelectedCard IsNot Nothing
        cmdAnalyse.Enabled = _SelectedCard IsNot Nothing

    End Sub


    Private Sub RaceCardGrid_AfterSelectChange(sender As Object, e As UltraWinGrid.AfterSelectChangeEventArgs) Handles RaceCardGrid.AfterSelectChange
        ' Rows added during a reload would otherwise each trigger a lookup and redisplay.
        If _Loading Then Return
        DisplaySelectedCard()
    End Sub


    ''' <summary>
    ''' The dialog gets a blank card sized to the current runner count, and a Nothing result means
    ''' no card is added. The card is saved to the list before being appended to the grid, and since
    ''' `_Loading` is false here, the new row becomes the selection.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim tCard As RaceCard = Form_RaceCard.DisplayModal(New RaceCard(_HorseCount))
        If tCard Is Nothing Then Return

        _RaceCards.AddNewRaceCard(tCard)
        _RaceCards.Save()

        AddCardToGrid(tCard)
    End Sub

    ''' <summary>
    ''' Same flow as add, but the edited card replaces its grid row in place through
    ''' `UpdateCardInGrid`.
    ''' </summary>
    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Dim tCard As RaceCard = Form_RaceCard.DisplayModal(_SelectedCard)
        If tCard Is Nothing Then Return

        _RaceCards.UpdateRaceCard(tCard)
        _RaceCards.Save()

        UpdateCardInGrid(tCard)
    End Sub

    ''' <summary>
    ''' Column 9 holds the ninth runner, so it is hidden when the 8-runner set is chosen.
    ''' </summary>
    Private Sub optCardSet_ValueChanged(sender As Object, e As EventArgs) Handles optCardSet.ValueChanged

        RaceCardGrid.DisplayLayout.Bands(0).Columns(9).Hidden = CInt(optCardSet.Value) = 8

        ' The selection and display are cleared before the count changes, so no card from the old
        ' set stays selected while the new set loads.
        RaceCardGrid.Selected.Rows.Clear()
        DisplaySelectedCard()
        _HorseCount = optCardSet.CheckedItem.DataValue
        LoadCardSet()
    End Sub

    ''' <summary>
    ''' The ID to delete is read from the card control's ID text box and converted implicitly to
    ''' Integer. The card is deleted from the list and the file is saved before the grid row goes.
    ''' The display is then refreshed from whatever selection remains.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If MsgBox("Are you sure you want to delete this card?", MsgBoxStyle.YesNo, "Confirm Delete") <> MsgBoxResult.Yes Then Return
        Dim tId As Integer = UC_RaceCard1.txtId.Text

        _RaceCards.DeleteRaceCard(tId)
        _RaceCards.Save()

        RemoveCardFromGrid(tId)

        DisplaySelectedCard()
    End Sub

    Private Sub cmdAnalyse_Click(sender As Object, e As EventArgs) Handles cmdAnalyse.Click
        Analyse(numMatchLevels.Value, chkPreviousOnly.Checked)
    End Sub

    ''' <summary>
    ''' The analyser is built over the whole list, so other cards can be used when the selected card
    ''' is analysed. Only its text log is shown.
    ''' </summary>
    Private Sub Analyse(ByVal rMatchLevels As Integer, ByVal rPreviousRacesOnly As Boolean)

        Dim tLogic As New StandardAnalyser(_RaceCards)
        Dim tResult As AnalyserResult = tLogic.Analyse(_SelectedCard, rMatchLevels, rPreviousRacesOnly, True)
        SetAnalysisText(tResult.Log)

    End Sub


    ''' <summary>
    ''' Puts the caret at the start, so the report opens at its top, and switches to the second
    ''' output tab.
    ''' </summary>
    Private Sub SetAnalysisText(ByVal rAnalysisText As System.Text.StringBuilder)
        txtAnalysis.Text = rAnalysisText.ToString()
        txtAnalysis.SelectionStart = 0
        txtAnalysis.SelectionLength = 0
        tabOutput.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' For each card in the set that has a winner, runs the analyser twice: once with the third
    ''' argument True, listed as "Predicted", and once with False, listed as "With foresight".
    ''' "*WIN*" is added when the actual winner object is one of the predicted runners, and "-" when
    ''' nothing is predicted. Each predicted runner that finished 1st to 4th adds 1/count to that
    ''' place's tally, so one card adds at most 1 across all places. For example, with three
    ''' predicted runners and one of them finishing 2nd, the 2nd-place tally grows by 1/3.
    ''' </summary>
    Private Sub AnalyseAll(ByVal rNumberOfRunners As Integer, ByVal rMatchLevels As Integer)
        Dim tText As New System.Text.StringBuilder
        Dim tLogic As New StandardAnalyser(_RaceCards)
        Dim tWinnersPos(3) As Double
        Dim tWinnersForePos(3) As Double


        For Each tCard As RaceCard In _RaceCards

            If tCard.NumberOfRunners <> rNumberOfRunners Then
                Continue For
            End If

            tText.Append(String.Format("Card {0}", tCard.ID.ToString.PadLeft(5)))

            Dim tWinner As RaceCardRunner = tCard.GetWinner()
            If tWinner Is Nothing Then
                tText.AppendLine(" - no winner")
            Else
                tText.Append(String.Format(" Winner {0}", tWinner.GetHorseId()))
                Dim tAnalyserResult As AnalyserResult = tLogic.Analyse(tCard, rMatchLevels, True, False)

                Dim tHorseList As New List(Of String)
                Dim tWin As Boolean = False
                For Each tRunner As RaceCardRunner In tAnalyserResult.PredictedWinners
                    tHorseList.Add(tRunner.GetHorseId)
                    If tRunner Is tWinner Then
                        tWin = True
                    End If
                    If tRunner.Result > 0 AndAlso tRunner.Result < 5 Then
                        tWinnersPos(tRunner.Result - 1) += 1 / tAnalyserResult.PredictedWinners.Count
                    End If
                Next
                If tAnalyserResult.PredictedWinners.Count = 0 Then tHorseList.Add("-")
                tText.Append(String.Format(" Predicted {0}", String.Join(",", tHorseList.ToArray)))
                If tWin Then tText.Append(" *WIN*")


                'Second analyser at foresight levels
                tHorseList = New List(Of String)
                tWin = False
                Dim tAnalyserResultFore As AnalyserResult = tLogic.Analyse(tCard, rMatchLevels, False, False)
                For Each tRunner As RaceCardRunner In tAnalyserResultFore.PredictedWinners
                    tHorseList.Add(tRunner.GetHorseId)
                    If tRunner Is tWinner Then
                        tWin = True
                    End If
                    If tRunner.Result > 0 AndAlso tRunner.Result < 5 Then
                        tWinnersForePos(tRunner.Result - 1) += 1 / tAnalyserResultFore.PredictedWinners.Count
                    End If
                Next
                If tAnalyserResultFore.PredictedWinners.Count = 0 Then tHorseList.Add("-")
                tText.Append(String.Format(" With foresight {0}", String.Join(",", tHorseList.ToArray)))
                If tWin Then tText.Append(" *WIN*")

                tText.AppendLine("")

            End If
        Next

        tText.AppendLine("")
        For tNum As Integer = 0 To 3
            ' Totals are rounded half up by `Int(x + 0.5)`: 2.5 becomes 3 and 2.49 becomes 2.
            tText.AppendLine(String.Format("Position {0}: {1} - with foresight {2}", tNum + 1, Int(tWinnersPos(tNum) + 0.5), Int(tWinnersForePos(tNum) + 0.5)))
        Next


        SetAnalysisText(tText)

    End Sub


    ''' <summary>
    ''' For each place from 1st to 4th, counts how often the runner finishing there started at, or
    ''' finished at, each level. Levels are 1-based, so they index the arrays at level - 1 and must
    ''' lie within 1 and `rNumberOfRunners`. Percentages are out of `tTotal`, the number of cards
    ''' that had a runner in that place. For example, 10 winners from initial level 1 out of 40
    ''' gives 25%.
    ''' </summary>
    Private Sub AnalyseAllLevels(ByVal rNumberOfRunners As Integer)
        Dim tText As New System.Text.StringBuilder
        For tPlace As Integer = 1 To 4

            Dim tForm As String = ""
            Select Case tPlace
                Case 1 : tForm = "1st"
                Case 2 : tForm = "2nd"
                Case 3 : tForm = "3rd"
                Case 4 : tForm = "4th"
            End Select

            tText.AppendLine(String.Format("For place {0}", tForm))

            Dim tInitial(rNumberOfRunners - 1) As Integer
            Dim tFinal(rNumberOfRunners - 1) As Integer
            For tNum As Integer = 0 To rNumberOfRunners - 1
                tInitial(tNum) = 0
                tFinal(tNum) = 0
            Next

            Dim tTotal As Integer = 0
            For Each tRaceCard As RaceCard In _RaceCards
                If tRaceCard.NumberOfRunners <> rNumberOfRunners Then
                    Continue For
                End If
                Dim tRunner As RaceCardRunner = tRaceCard.GetPlace(tPlace)
                If tRunner IsNot Nothing Then
                    tInitial(tRunner.OriginalPosition - 1) += 1
                    tFinal(tRunner.FinalPosition - 1) += 1
                    tTotal += 1
                End If
            Next

            For tNum As Integer = 0 To rNumberOfRunners - 1
                tText.AppendLine(String.Format("Initial position {0} {1}s: {2} {3}% , Final position {4} {5}s: {6} {7}%", tNum + 1, tForm, tInitial(tNum), Math.Round(100 * tInitial(tNum) / tTotal, 1), tNum + 1, tForm, tFinal(tNum), Math.Round(100 * tFinal(tNum) / tTotal, 1)))
            Next
            tText.AppendLine()

        Next

        SetAnalysisText(tText)

    End Sub

    ''' <summary>
    ''' A movement can be negative, so it is shifted by 8 into 17-slot arrays covering -8 to +8; a
    ''' movement of -3 goes into index 5. Only cards with a winner count. Wins come from the winner,
    ''' places from the first three places, and totals from every runner that is not a non-runner.
    ''' </summary>
    Private Sub AnalyseAllMovements(ByVal rNumberOfRunners As Integer)
        Dim tText As New System.Text.StringBuilder

        Dim tAllMovements(16) As Integer
        Dim tWinMovements(16) As Integer
        Dim tPlacedMovements(16) As Integer


        For Each tCard As RaceCard In _RaceCards

            If tCard.NumberOfRunners <> rNumberOfRunners Then
                Continue For
            End If

            Dim tWinner As RaceCardRunner = tCard.GetWinner()
            If tWinner Is Nothing Then
                Continue For
            End If

            tWinMovements(tWinner.GetMovement + 8) += 1

            For Each tRunner As RaceCardRunner In tCard.GetPlaces(3)
                tPlacedMovements(tRunner.GetMovement + 8) += 1
            Next

            For Each tRunner As RaceCardRunner In tCard.Runners
                If tRunner.IsNonRunner() Then
                    Continue For
                End If
                tAllMovements(tRunner.GetMovement + 8) += 1
            Next

        Next

        Dim tTotalPos As Integer = 0
        Dim tWinPos As Integer = 0
        Dim tPlacePos As Integer = 0
        Dim tTotalNeg As Integer = 0
        Dim tWinNeg As Integer = 0
        Dim tPlaceNeg As Integer = 0

        ' Goes over the movements possible for this runner count, from -(n-1) to n-1; for 9
        ' runners that fills the whole array. Negative and positive moves are summed apart, and
        ' zero movement, index 8, goes only on its own line below.
        For tNum As Integer = -(rNumberOfRunners - 1) To rNumberOfRunners - 1
            If tNum < 0 Then
                tTotalNeg += tAllMovements(tNum + 8)
                tWinNeg += tWinMovements(tNum + 8)
                tPlaceNeg += tPlacedMovements(tNum + 8)
            End If
            If tNum > 0 Then
                tTotalPos += tAllMovements(tNum + 8)
                tWinPos += tWinMovements(tNum + 8)
                tPlacePos += tPlacedMovements(tNum + 8)
            End If
            tText.AppendLine(String.Format("Movement {0} total {1} wins {2} = {3}%, places {4} = {5}%", tNum, tAllMovements(tNum + 8), tWinMovements(tNum + 8), Math.Round(100 * tWinMovements(tNum + 8) / tAllMovements(tNum + 8), 1), tPlacedMovements(tNum + 8), Math.Round(100 * tPlacedMovements(tNum + 8) / tAllMovements(tNum + 8), 1)))
        Next

        tText.AppendLine()
        tText.AppendLine(String.Format("Positive Movements total {0} wins {1} = {2}%, places {3} = {4}%", tTotalPos, tWinPos, Math.Round(100 * tWinPos / tTotalPos, 1), tPlacePos, Math.Round(100 * tPlacePos / tTotalPos, 1)))
        tText.AppendLine(String.Format("No Movement total {0} wins {1} = {2}%, places {3} = {4}%", tAllMovements(8), tWinMovements(8), Math.Round(100 * tWinMovements(8) / tAllMovements(8), 1), tPlacedMovements(8), Math.Round(100 * tPlacedMovements(8) / tAllMovements(8), 1)))
        tText.AppendLine(String.Format("Negative Movements total {0} wins {1} = {2}%, places {3} = {4}%", tTotalNeg, tWinNeg, Math.Round(100 * tWinNeg / tTotalNeg, 1), tPlaceNeg, Math.Round(100 * tPlaceNeg / tTotalNeg, 1)))

        tText.AppendLine()
        tText.AppendLine("Note: places = 1st to 3rd")
        SetAnalysisText(tText)

    End Sub

    ''' <summary>
    ''' Uses square arrays of size n+1 indexed directly by the 1-based initial and final levels,
    ''' leaving row and column 0 unused. Unlike the movement report, every runner counts in the
    ''' totals, including non-runners. The winner, the first three places and the first four places
    ''' each get their own grid.
    ''' </summary>
    Private Sub AnalyseAllMovementsByLevel(ByVal rNumberOfRunners As Integer)
        Dim tText As New System.Text.StringBuilder

        Dim tAllMovements(rNumberOfRunners, rNumberOfRunners) As Integer
        Dim tWinMovements(rNumberOfRunners, rNumberOfRunners) As Integer
        Dim tPlacedMovements(rNumberOfRunners, rNumberOfRunners) As Integer
        Dim tFourthMovements(rNumberOfRunners, rNumberOfRunners) As Integer

        For Each tCard As RaceCard In _RaceCards

            If tCard.NumberOfRunners <> rNumberOfRunners Then
                Continue For
            End If

            For Each tRunner As RaceCardRunner In tCard.Runners
                tAllMovements(tRunner.OriginalPosition, tRunner.FinalPosition) += 1
            Next

            Dim tWinner As RaceCardRunner = tCard.GetWinner()
            If tWinner IsNot Nothing Then
                tWinMovements(tWinner.OriginalPosition, tWinner.FinalPosition) += 1
            End If

            For Each tRunner As RaceCardRunner In tCard.GetPlaces(3)
                tPlacedMovements(tRunner.OriginalPosition, tRunner.FinalPosition) += 1
            Next

            For Each tRunner As RaceCardRunner In tCard.GetPlaces(4)
                tFourthMovements(tRunner.OriginalPosition, tRunner.FinalPosition) += 1
            Next

        Next

        Dim tTitle(rNumberOfRunners, rNumberOfRunners) As String
        Dim tTitleWinPercent(rNumberOfRunners, rNumberOfRunners) As String
        Dim tTitlePlaceOnly(rNumberOfRunners, rNumberOfRunners) As String
        Dim tTitlePlaceWin(rNumberOfRunners, rNumberOfRunners) As String
        Dim tTitleFourthOnly(rNumberOfRunners, rNumberOfRunners) As String
        Dim tTitleFourthWin(rNumberOfRunners, rNumberOfRunners) As String

        ' Each cell pairs the runner count with either a raw count or a percentage in F1 format
        ' padded to 4, giving six parallel text grids for the tables below.
        For tInitial As Integer = 1 To rNumberOfRunners
            For tFinal As Integer = 1 To rNumberOfRunners
                tTitle(tInitial, tFinal) = String.Format("{0} {1}", tAllMovements(tInitial, tFinal).ToString.PadLeft(5), tWinMovements(tInitial, tFinal).ToString.PadLeft(5))
                tTitleWinPercent(tInitial, tFinal) = String.Format("{0} {1}%", tAllMovements(tInitial, tFinal).ToString.PadLeft(5), Math.Round(100 * tWinMovements(tInitial, tFinal) / tAllMovements(tInitial, tFinal), 1).ToString("F1").PadLeft(4))
                tTitlePlaceOnly(tInitial, tFinal) = String.Format("{0} {1}", tAllMovements(tInitial, tFinal).ToString.PadLeft(5), tPlacedMovements(tInitial, tFinal).ToString.PadLeft(5))
                tTitlePlaceWin(tInitial, tFinal) = String.Format("{0} {1}%", tAllMovements(tInitial, tFinal).ToString.PadLeft(5), Math.Round(100 * tPlacedMovements(tInitial, tFinal) / tAllMovements(tInitial, tFinal), 1).ToString("F1").PadLeft(4))
                tTitleFourthOnly(tInitial, tFinal) = String.Format("{0} {1}", tAllMovements(tInitial, tFinal).ToString.PadLeft(5), tFourthMovements(tInitial, tFinal).ToString.PadLeft(5))
                tTitleFourthWin(tInitial, tFinal) = String.Format("{0} {1}%", tAllMovements(tInitial, tFinal).ToString.PadLeft(5), Math.Round(100 * tFourthMovements(tInitial, tFinal) / tAllMovements(tInitial, tFinal), 1).ToString("F1").PadLeft(4))
            Next
        Next

        tText.Append(DrawMovementsTable("Number of runners and number that won", tTitle, 12))
        tText.AppendLine()
        tText.Append(DrawMovementsTable("Number of runners and % that won", tTitleWinPercent, 12))
        tText.AppendLine()
        tText.Append(DrawMovementsTable("Number of runners and number that placed (1st-3rd)", tTitlePlaceOnly, 12))
        tText.AppendLine()
        tText.Append(DrawMovementsTable("Number of runners and % that placed (1st-3rd)", tTitlePlaceWin, 12))
        tText.AppendLine()
        tText.Append(DrawMovementsTable("Number of runners and number that placed (1st-4th)", tTitleFourthOnly, 12))
        tText.AppendLine()
        tText.Append(DrawMovementsTable("Number of runners and % that placed (1st-4th)", tTitleFourthWin, 12))
        SetAnalysisText(tText)

    End Sub


    ''' <summary>
    ''' Rows are initial levels and columns final levels, both starting at index 1, so index 0 of
    ''' `rCells` is never drawn. The row prefix "         1 |", the border prefix and "Final Level "
    ''' are all 12 characters, so cells line up over the border. With a width of 12, each column
    ''' adds 11 dashes and a "+", and each footer label such as "1" plus six spaces is padded on the
    ''' left to 12.
    ''' </summary>
    Private Function DrawMovementsTable(ByVal rTitle As String, ByVal rCells(,) As String, ByVal rCellWidth As Integer) As System.Text.StringBuilder
        Dim tText As New System.Text.StringBuilder

        tText.AppendLine(rTitle)
        tText.AppendLine()
        tText.AppendLine("   Initial Level")

        For tRow As Integer = 1 To rCells.GetUpperBound(0)
            tText.Append(String.Format("         {0} |", tRow))
            For tCol As Integer = 1 To rCells.GetUpperBound(1)
                tText.Append(rCells(tRow, tCol).PadRight(rCellWidth))
            Next
            tText.AppendLine()
        Next

        tText.Append("           +")
        For tCol As Integer = 1 To rCells.GetUpperBound(1)
            tText.Append(New String("-"c, rCellWidth - 1))
            tText.Append("+")
        Next
        tText.AppendLine()

        tText.Append("Final Level ")
        For tCol As Integer = 1 To rCells.GetUpperBound(1)
            tText.Append((tCol.ToString & "      ").PadLeft(rCellWidth))
        Next

        tText.AppendLine()

        Return tText


    End Function


    ''' <summary>
    ''' Blank input is ignored, and text that is not an integer is rejected. The search covers only
    ''' the rows shown, so a card in the other runner-count set is reported as not found. Selecting
    ''' the row raises `AfterSelectChange`, which shows the card.
    ''' </summary>
    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        If txtFind.Text.Trim = "" Then Return

        Dim tId As Integer
        If Not Integer.TryParse(txtFind.Text, tId) Then
            txtFind.Focus()
            MsgBox("Invalid Card Id", MsgBoxStyle.OkOnly, "Error")
            Return
        End If
        Dim tPos As Integer = FindCardInGrid(tId)
        If tPos < 0 Then
            txtFind.Focus()
            MsgBox("Card not found in set", MsgBoxStyle.OkOnly, "Error")
            Return
        End If

        RaceCardGrid.Rows(tPos).Selected = True
        RaceCardGrid.Rows.ScrollCardIntoView(RaceCardGrid.Rows(tPos))
        txtFind.Text = ""

    End Sub

    ''' <summary>
    ''' At least one of the 8-runner and 9-runner race types must be ticked. The stake is parsed
    ''' with the current culture's number format.
    ''' </summary>
    Private Sub cmdBalance_Click(sender As Object, e As EventArgs) Handles cmdBalance.Click
        If Not chkBalance8.Checked AndAlso Not chkBalance9.Checked Then
            chkBalance8.Focus()
            MsgBox("Must select at least one race type", MsgBoxStyle.OkOnly, "Error")
            Return
        End If

        Dim tStake As Double
        If Not Double.TryParse(txtStake.Text, tStake) Then
            txtStake.Focus()
            MsgBox("Invalid stake - must be numeric", MsgBoxStyle.OkOnly, "Error")
            Return
        End If

        'Get the html for the balance sheet and stick it in the browser
        BalanceSheetBrowser.DocumentText = BalanceSheet.GetHtml(_RaceCards, tStake, chkBalance8.Checked, chkBalance9.Checked, chkNoBet.Checked)
        ' Switches to the third output tab, where the browser is.
        tabOutput.SelectedIndex = 2


    End Sub

    ''' <summary>
    ''' Both buttons run the same report on the current runner-count set with the chosen match
    ''' levels.
    ''' </summary>
    Private Sub cmdAnalyseForesight_Click(sender As Object, e As EventArgs) Handles cmdAnalyseForesight.Click, cmdAnalyseAll.Click
        AnalyseAll(_HorseCount, numMatchLevels.Value)
    End Sub

    ''' <summary>
    ''' This and the next two handlers pass the current runner count, so each report covers only the
    ''' set shown in the grid.
    ''' </summary>
    Private Sub cmdAnalyseLevels_Click(sender As Object, e As EventArgs) Handles cmdAnalyseLevels.Click
        AnalyseAllLevels(_HorseCount)
    End Sub

    Private Sub cmdAnalyseMovement_Click(sender As Object, e As EventArgs) Handles cmdAnalyseMovement.Click
        AnalyseAllMovements(_HorseCount)
    End Sub

    Private Sub cmdAnalyseLevelMovement_Click(sender As Object, e As EventArgs) Handles cmdAnalyseLevelMovement.Click
        AnalyseAllMovementsByLevel(_HorseCount)
    End Sub
End Class
