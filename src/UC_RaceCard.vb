''' <summary>
''' A user control that shows a race card of up to nine runners as rows of editor boxes and writes
''' edits back into the card. Display stores the card and the read-only flag, clears every row
''' through ClearCard, shows row nine only for nine-runner cards, fills the rows through LoadCard
''' and then locks or unlocks the controls. ValidateAndUpdateRaceCard copies the boxes back into the
''' same stored card, stopping at the first error with a message box and returning Nothing. It uses
''' _raceCard without a null check, so Display must be called with a card first.
''' </summary>
Public Class UC_RaceCard
    ''' <summary>
    ''' These seven lists are parallel: index i in each refers to screen row i+1, which maps to
    ''' _raceCard.Runners(i).
    ''' </summary>
    Private txtHorses As List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
    Private txtMovements As List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
    Private txtResults As List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
    Private txtWins As List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
    Private txtPlaces As List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
    Private txtComments As List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
    Private chkSelected As List(Of CheckBox)
    ''' <summary>
    ''' The card last passed to Display; ValidateAndUpdateRaceCard changes this same object in place
    ''' and returns it.
    ''' </summary>
    Private _raceCard As RaceCard
    Private _readOnly As Boolean

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtHorses = New List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
        ' Each array has an upper bound of 8, so it holds nine elements, and their order fixes
        ' which row maps to which runner index.
        txtHorses.AddRange(New Infragistics.Win.UltraWinEditors.UltraTextEditor(8) {txtH1N, txtH2N, txtH3N, txtH4N, txtH5N, txtH6N, txtH7N, txtH8N, txtH9N})
        txtMovements = New List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
        txtMovements.AddRange(New Infragistics.Win.UltraWinEditors.UltraTextEditor(8) {txtH1M, txtH2M, txtH3M, txtH4M, txtH5M, txtH6M, txtH7M, txtH8M, txtH9M})
        txtResults = New List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
        txtResults.AddRange(New Infragistics.Win.UltraWinEditors.UltraTextEditor(8) {txtH1R, txtH2R, txtH3R, txtH4R, txtH5R, txtH6R, txtH7R, txtH8R, txtH9R})
        txtWins = New List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
        txtWins.AddRange(New Infragistics.Win.UltraWinEditors.UltraTextEditor(8) {txtH1W, txtH2W, txtH3W, txtH4W, txtH5W, txtH6W, txtH7W, txtH8W, txtH9W})
        txtPlaces = New List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
        txtPlaces.AddRange(New Infragistics.Win.UltraWinEditors.UltraTextEditor(8) {txtH1P, txtH2P, txtH3P, txtH4P, txtH5P, txtH6P, txtH7P, txtH8P, txtH9P})
        txtComments = New List(Of Infragistics.Win.UltraWinEditors.UltraTextEditor)
        txtComments.AddRange(New Infragistics.Win.UltraWinEditors.UltraTextEditor(8) {txtH1C, txtH2C, txtH3C, txtH4C, txtH5C, txtH6C, txtH7C, txtH8C, txtH9C})
        chkSelected = New List(Of CheckBox)
        chkSelected.AddRange(New CheckBox(8) {chkH1, chkH2, chkH3, chkH4, chkH5, chkH6, chkH7, chkH8, chkH9})

        Dim tTime As DateTime
        ' Fills the time list with five-minute slots from 8:00 to 20:55, 13 hours of 12 slots each
        ' for 156 items; for example i=9 and j=5 shows "9:05".
        For i = 8 To 20
            For j = 0 To 55 Step 5
                tTime = New DateTime(1, 1, 1, i, j, 0)
                cboTime.Items.Add(tTime, $"{CStr(i)}:{CStr(j).PadLeft(2, "0")}")
            Next
        Next
    End Sub
    ''' <summary>
    ''' ClearCard runs first because LoadCard writes only non-empty runners, so values left over
    ''' from a previous card would otherwise stay visible. If the card is Nothing the rows stay
    ''' blank, but the read-only settings are still applied.
    ''' </summary>
    Public Sub Display(rRaceCard As RaceCard, Optional rReadonly As Boolean = False)
        _raceCard = rRaceCard
        _readOnly = rReadonly
        ClearCard()

        If _raceCard IsNot Nothing Then
            ' Rows one to eight are never hidden here; only row nine depends on the runner count
            ' being exactly nine.
            Me.txtH9N.Visible = (_raceCard.NumberOfRunners = 9)
            Me.txtH9M.Visible = (_raceCard.NumberOfRunners = 9)
            Me.txtH9R.Visible = (_raceCard.NumberOfRunners = 9)
            Me.txtH9W.Visible = (_raceCard.NumberOfRunners = 9)
            Me.txtH9P.Visible = (_raceCard.NumberOfRunners = 9)
            Me.txtH9C.Visible = (_raceCard.NumberOfRunners = 9)
            Me.chkH9.Visible = (_raceCard.NumberOfRunners = 9)

            ' An empty card shows a placeholder ID and leaves the rows cleared.
            If _raceCard.IsEmpty Then
                Me.txtId.Text = "<next available>"
            Else
                LoadCard()
            End If
        End If

        Me.dteEvent.ReadOnly = rReadonly
        Me.cboTime.ReadOnly = rReadonly
        Me.txtCourse.ReadOnly = rReadonly
        ' Check boxes have no ReadOnly property, so they are disabled and given the control colour
        ' to look like the read-only editors; the checked colour is matched so a checked box does
        ' not show a different background.
        Me.chkBet.BackColor = If(rReadonly, Drawing.Color.FromKnownColor(Drawing.KnownColor.Control), Drawing.Color.White)
        Me.chkBet.FlatAppearance.CheckedBackColor = Me.chkBet.BackColor
        Me.chkBet.Enabled = Not _readOnly
        For Each txtMovement In txtMovements
            txtMovement.ReadOnly = rReadonly
        Next
        For Each txtHorse In txtHorses
            txtHorse.ReadOnly = rReadonly
        Next
        For Each txtResult In txtResults
            txtResult.ReadOnly = rReadonly
        Next
        For Each txtWin In txtWins
            txtWin.ReadOnly = rReadonly
        Next
        For Each txtPlace In txtPlaces
            txtPlace.ReadOnly = rReadonly
        Next
        For Each txtComment In txtComments
            txtComment.ReadOnly = rReadonly
        Next
        For Each chkSelect In chkSelected
            chkSelect.BackColor = If(rReadonly, Drawing.Color.FromKnownColor(Drawing.KnownColor.Control), Drawing.Color.White)
            chkSelect.FlatAppearance.CheckedBackColor = chkSelect.BackColor
            chkSelect.Enabled = Not _readOnly
        Next
    End Sub
    ''' <summary>
    ''' Resets all nine rows whatever the runner count, so it needs the lists built in the
    ''' constructor.
    ''' </summary>
    Public Sub ClearCard()
        Me.txtId.Text = ""

        Me.dteEvent.Value = Nothing
        Me.cboTime.Text = ""
        Me.txtCourse.Text = ""
        Me.chkBet.Checked = False

        For i = 0 To 8
            txtHorses(i).Text = ""
            txtMovements(i).Text = ""
            txtResults(i).Text = ""
            Me.txtWins(i).Text = ""
            Me.txtPlaces(i).Text = ""
            Me.txtComments(i).Text = ""
            chkSelected(i).Checked = False
        Next
    End Sub
    ''' <summary>
    ''' Needs _raceCard to be set; Display calls it only for a card that is not empty.
    ''' </summary>
    Public Sub LoadCard()
        Me.txtId.Text = _raceCard.ID.ToString

        ' In VB a DateTime compared with Nothing is compared with its default value, so this
        ' catches a card with no date set.
        If _raceCard.EventDateTime = Nothing Then
            dteEvent.Value = Nothing
            cboTime.Text = ""
        Else
            dteEvent.DateTime = _raceCard.EventDateTime.Date
            ' Midnight is read as "no time given", so a race at 0:00 shows a blank time; 14:05
            ' shows "14:05" and 9:00 shows "9:00".
            If _raceCard.EventDateTime.Hour = 0 AndAlso
            _raceCard.EventDateTime.Minute = 0 Then
                cboTime.Text = ""
            Else
                cboTime.Text = $"{CStr(_raceCard.EventDateTime.Hour)}:{CStr(_raceCard.EventDateTime.Minute).PadLeft(2, "0")}"
            End If
        End If
        Me.txtCourse.Text = _raceCard.Course
        Me.chkBet.Checked = _raceCard.Bet

        ' Runners with no data keep the blank text that ClearCard gave their row.
        For i = 0 To _raceCard.NumberOfRunners - 1
            Dim tRaceCardRunner As RaceCardRunner = _raceCard.Runners(i)
            If Not tRaceCardRunner.IsEmpty Then
                txtHorses(i).Text = tRaceCardRunner.GetHorse()
                txtMovements(i).Text = tRaceCardRunner.GetMovementText
                txtResults(i).Text = tRaceCardRunner.GetResult
                chkSelected(i).Checked = tRaceCardRunner.Selected
                txtWins(i).Text = tRaceCardRunner.GetWinOdds
                txtPlaces(i).Text = tRaceCardRunner.GetPlaceOdds
                txtComments(i).Text = tRaceCardRunner.Comment
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fields are written into the card as they are checked, so on an early error the fields
    ''' handled before it stay changed. Checks run in order: date and time, then each runner row,
    ''' then finishing positions, then places.
    ''' </summary>
    Public Function ValidateAndUpdateRaceCard() As RaceCard
        ' The date is written only when one later than the minimum is picked; otherwise
        ' EventDateTime keeps its old value and the time box is ignored.
        If Me.dteEvent.DateTime > dteEvent.MinDate Then
            _raceCard.EventDateTime = Me.dteEvent.DateTime.Date
            If Me.cboTime.Text <> "" Then
                ' Requiring a colon before parsing rejects a bare number such as "14" as a time.
                If Not Me.cboTime.Text.Contains(":") Then
                    Me.cboTime.Focus()
                    MsgBox("Invalid time specified", vbOKOnly, "Error")
                    Return Nothing
                Else
                    Dim tTime As DateTime
                    If Not DateTime.TryParse("1/1/1 " & Me.cboTime.Text & ":00", tTime) Then
                        Me.cboTime.Focus()
                        MsgBox("Invalid time specified", vbOKOnly, "Error")
                        Return Nothing
                    End If
                    ' The date was set at midnight above, so adding the parsed hour and minute
                    ' gives the full start time; "14:05" adds 14 hours and 5 minutes.
                    _raceCard.EventDateTime = _raceCard.EventDateTime.AddHours(tTime.Hour).AddMinutes(tTime.Minute)
                End If
            End If
        End If
        _raceCard.Course = Me.txtCourse.Text.Trim
        _raceCard.Bet = Me.chkBet.Checked

        ' tPositionUsed has one slot per runner; tResultCount is indexed by place 1 to 4, and slot
        ' 0 is not used.
        Dim tPositionUsed(_raceCard.NumberOfRunners - 1) As Boolean
        Dim tResultCount(4) As Integer
        For i = 0 To _raceCard.NumberOfRunners - 1
            Dim tMessage As String
            Dim tResult As Integer

            tMessage = _raceCard.Runners(i).SetHorse(Me.txtHorses(i).Text)
            If tMessage <> "" Then
                Me.txtHorses(i).Focus()
                MsgBox(tMessage, vbOKOnly, "Error")
                Return Nothing
            End If
            ' Only numbers above zero are checked for duplicates, and only against earlier rows,
            ' so the error focuses the later of the two boxes.
            If _raceCard.Runners(i).HorseNumber > 0 Then
                For j = 0 To i - 1
                    If _raceCard.Runners(i).HorseNumber = _raceCard.Runners(j).HorseNumber Then
                        Me.txtHorses(i).Focus()
                        MsgBox("A horse with this number already exists", vbOKOnly, "Error")
                        Return Nothing
                    End If
                Next
            End If

            ' SetMovement is given the runner count along with the text.
            tMessage = _raceCard.Runners(i).SetMovement(Me.txtMovements(i).Text, _raceCard.NumberOfRunners)
            If tMessage <> "" Then
                Me.txtMovements(i).Focus()
                MsgBox(tMessage, vbOKOnly, "Error")
                Return Nothing
            End If

            _raceCard.Runners(i).Selected = Me.chkSelected(i).Checked

            tMessage = _raceCard.Runners(i).SetResult(Me.txtResults(i).Text)
            If tMessage <> "" Then
                Me.txtResults(i).Focus()
                MsgBox(tMessage, vbOKOnly, "Error")
                Return Nothing
            End If
            ' Each positive result is tallied against its place for the checks after the loop.
            tResult = _raceCard.Runners(i).Result
            If tResult > 0 Then
                tResultCount(tResult) += 1
            End If

            tMessage = _raceCard.Runners(i).SetWinOdds(Me.txtWins(i).Text)
            If tMessage <> "" Then
                Me.txtWins(i).Focus()
                MsgBox(tMessage, vbOKOnly, "Error")
                Return Nothing
            End If

            tMessage = _raceCard.Runners(i).SetPlaceOdds(Me.txtPlaces(i).Text)
            If tMessage <> "" Then
                Me.txtPlaces(i).Focus()
                MsgBox(tMessage, vbOKOnly, "Error")
                Return Nothing
            End If

            _raceCard.Runners(i).Comment = Me.txtComments(i).Text

            ' FinalPosition is treated as 1-based, so position 1 marks slot 0.
            tPositionUsed(_raceCard.Runners(i).FinalPosition - 1) = True
        Next

        ' With N runners marking N slots, every slot being used means each finishing position was
        ' taken by exactly one horse.
        For i = 0 To _raceCard.NumberOfRunners - 1
            If Not tPositionUsed(i) Then
                Me.txtMovements(0).Focus()
                MsgBox($"No horse ended up in position {i + 1}", vbOKOnly, "Error")
                Return Nothing
            End If
        Next

        ' Places must be all blank or exactly four, and each place used must equal one plus the
        ' number of horses in better places. Counts of 2 at place 1 and one each at 3 and 4 pass;
        ' one at place 1 and one at place 3 fails, because place 3 comes where place 2 was
        ' expected.
        Dim tCount = tResultCount(1) + tResultCount(2) + tResultCount(3) + tResultCount(4)
        If tCount > 0 Then
            If tCount <> 4 Then
                Me.txtResults(0).Focus()
                MsgBox("Horse places are incorrect", vbOKOnly, "Error")
                Return Nothing
            Else
                Dim tStartPosition As Integer = 1
                For i = 1 To 4
                    If tResultCount(i) <> 0 Then
                        If i <> tStartPosition Then
                            Me.txtResults(0).Focus()
                            MsgBox("Horse places are incorrect", vbOKOnly, "Error")
                            Return Nothing
                        End If
                        tStartPosition += tResultCount(i)
                    End If
                Next
            End If
        End If

        ' On success this is the same object passed to Display, now updated.
        Return _raceCard
    End Function

    ''' <summary>
    ''' Image index 0 shows the first image from the box's image list when checked, and -1 shows
    ''' none when unchecked.
    ''' </summary>
    Private Sub Selection_CheckedChanged(sender As Object, e As EventArgs) Handles chkH1.CheckedChanged, chkH2.CheckedChanged, chkH3.CheckedChanged, chkH4.CheckedChanged, chkH5.CheckedChanged, chkH6.CheckedChanged, chkH7.CheckedChanged, chkH8.CheckedChanged, chkH9.CheckedChanged
        Dim tCheckbox As CheckBox

        tCheckbox = CType(sender, CheckBox)
        If tCheckbox.Checked Then
            tCheckbox.ImageIndex = 0
        Else
            tCheckbox.ImageIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Uses the same image switching as the runner selection boxes, applied to the bet box.
    ''' </summary>
    Private Sub chkBet_CheckedChanged(sender As Object, e As EventArgs) Handles chkBet.CheckedChanged
        Dim tCheckbox As CheckBox

        tCheckbox = CType(sender, CheckBox)
        If tCheckbox.Checked Then
            tCheckbox.ImageIndex = 0
        Else
            tCheckbox.ImageIndex = -1
        End If
    End Sub
End Class
