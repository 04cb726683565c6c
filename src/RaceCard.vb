''' <summary>
''' Holds one race: its date, course, bet flag and runner list, built either blank for a given
''' runner count or from one line of a versioned save file. The file constructor reads any of four
''' layouts, but ToCsv always writes the version 4 layout, so a card loaded from an older file is
''' upgraded when it is saved. The query methods scan the first NumberOfRunners runners for selected
''' runners with odds, for the winner, or for placed runners by their Result value.
''' </summary>
Public Class RaceCard

    ''' <summary>
    ''' Set only by the file constructor or SetId, and 0 until RaceCardList assigns one, which
    ''' IsEmpty relies on.
    ''' </summary>
    Public ReadOnly Property ID As Integer
    Public EventDateTime As Date
    Public Course As String
    Public Bet As Boolean
    Public ReadOnly Property NumberOfRunners As Integer

    Public ReadOnly Property Runners As New List(Of RaceCardRunner)

    ''' <summary>
    ''' Builds a blank card and accepts only 8 or 9 runners. Each runner gets its 1-based position
    ''' as its original position, and everything else is left empty.
    ''' </summary>
    Public Sub New(ByVal rNumberOfRunners As Integer)
        If rNumberOfRunners < 8 OrElse rNumberOfRunners > 9 Then
            Throw New ArgumentOutOfRangeException("Invalid NumberOfRunners")
        End If

        NumberOfRunners = rNumberOfRunners

        For lRunner As Integer = 1 To NumberOfRunners
            Runners.Add(New RaceCardRunner(lRunner))
        Next

    End Sub

    Public Sub New(ByVal rCsv As String, ByVal rVersion As Integer)
        'ID, EventDateTime, Course, NumberOfRunners (fixed)
        '   Bet Information
        '   Runner1Number, Runner1Movement, Runner1Result, Runner1Comment, ... (for NumberOfRunners)

        Dim lItemList As String() = rCsv.Split(","c)

        ' Each version has fixed header fields followed by a fixed-width block per runner. A
        ' version outside 1 to 4 matches no case, leaving ID 0 and no runners.
        Select Case rVersion
            Case 1
                ID = CInt(lItemList(0))
                EventDateTime = GetCsvFormatDate(lItemList(1))
                Course = FromCsvFormat(lItemList(2))
                NumberOfRunners = CInt(lItemList(3))


                For lIndex As Integer = 1 To NumberOfRunners
                    ' Version 1 has four fields per runner (original position, final position,
                    ' result, comment), starting at index 4, so runner 3 starts at 4 + 2*4 = 12.
                    ' The horse number is 0, nothing is selected and both odds are -1.
                    Dim lItemOffset = 4 + ((lIndex - 1) * 4)
                    Runners.Add(New RaceCardRunner(0, CInt(lItemList(lItemOffset)), CInt(lItemList(lItemOffset + 1)), False, CInt(lItemList(lItemOffset + 2)), -1, -1, FromCsvFormat(lItemList(lItemOffset + 3))))
                Next
            Case 2
                ID = CInt(lItemList(0))
                EventDateTime = GetCsvFormatDate(lItemList(1))
                Course = FromCsvFormat(lItemList(2))
                NumberOfRunners = CInt(lItemList(3))
                Dim lWinAmount As Double = Double.Parse(lItemList(4), Globalization.CultureInfo.InvariantCulture)
                Dim lPlaceAmount As Double = Double.Parse(lItemList(5), Globalization.CultureInfo.InvariantCulture)
                ' Version 2 stores one bet for the whole card: the win and place amounts and the
                ' 1-based runner they belong to.
                Dim lRunnerNumber As Integer = CInt(lItemList(6))

                For lRunner As Integer = 1 To NumberOfRunners
                    Dim lItemOffset = 7 + ((lRunner - 1) * 4)
                    Dim lWinOdds As Double = -1
                    Dim lPlaceOdds As Double = -1
                    Dim lSelected As Boolean = False
                    ' Only the runner whose position equals lRunnerNumber is selected and carries
                    ' the odds; the rest keep -1.
                    If lRunner = lRunnerNumber Then
                        lWinOdds = lWinAmount
                        lPlaceOdds = lPlaceAmount
                        lSelected = True
                    End If
                    Runners.Add(New RaceCardRunner(0, CInt(lItemList(lItemOffset)), CInt(lItemList(lItemOffset + 1)), lSelected, CInt(lItemList(lItemOffset + 2)), lWinOdds, lPlaceOdds, FromCsvFormat(lItemList(lItemOffset + 3))))
                Next
                Bet = True

            Case 3
                ID = CInt(lItemList(0))
                EventDateTime = GetCsvFormatDate(lItemList(1))
                Course = FromCsvFormat(lItemList(2))
                NumberOfRunners = CInt(lItemList(3))
                Dim lWinAmount As Double = Double.Parse(lItemList(4), Globalization.CultureInfo.InvariantCulture)
                Dim lPlaceAmount As Double = Double.Parse(lItemList(5), Globalization.CultureInfo.InvariantCulture)
                Dim lRunnerNumber As Integer = CInt(lItemList(6))
                ' Version 3 adds the bet flag, which shifts the runner blocks to start at index 8.
                Bet = CBool(lItemList(7))

                For lRunner As Integer = 1 To NumberOfRunners
                    Dim lItemOffset = 8 + ((lRunner - 1) * 4)
                    ' Unlike version 2, unselected runners get odds of 0 rather than -1.
                    Dim lWinOdds As Double = 0
                    Dim lPlaceOdds As Double = 0
                    Dim lSelected As Boolean = False
                    If lRunner = lRunnerNumber Then
                        lWinOdds = lWinAmount
                        lPlaceOdds = lPlaceAmount
                        lSelected = True
                    End If
                    Runners.Add(New RaceCardRunner(0, CInt(lItemList(lItemOffset)), CInt(lItemList(lItemOffset + 1)), lSelected, CInt(lItemList(lItemOffset + 2)), lWinOdds, lPlaceOdds, FromCsvFormat(lItemList(lItemOffset + 3))))
                Next

            Case 4
                ID = CInt(lItemList(0))
                EventDateTime = GetCsvFormatDate(lItemList(1))
                Course = FromCsvFormat(lItemList(2))
                NumberOfRunners = CInt(lItemList(3))
                Bet = CBool(lItemList(4))

                For lRunner As Integer = 1 To NumberOfRunners
                    ' Version 4 matches ToCsv, with eight fields per runner from index 5, so in a
                    ' 9-runner card the last runner starts at 5 + 8*8 = 69.
                    Dim lItemOffset = 5 + ((lRunner - 1) * 8)
                    Runners.Add(New RaceCardRunner(CInt(lItemList(lItemOffset)),  'Horse Number
                                                    CInt(lItemList(lItemOffset + 1)), 'Original Position
                                                    CInt(lItemList(lItemOffset + 2)), 'Final Position
                                                    CBool(lItemList(lItemOffset + 3)), 'Selected
                                                    CInt(lItemList(lItemOffset + 4)), 'Result
                                                    Double.Parse(lItemList(lItemOffset + 5), Globalization.CultureInfo.InvariantCulture), 'WinOdds
                                                    Double.Parse(lItemList(lItemOffset + 6), Globalization.CultureInfo.InvariantCulture), 'PlaceOdds
                                                    FromCsvFormat(lItemList(lItemOffset + 7)))) 'Comment
                Next

        End Select

    End Sub

    Public Function IsEmpty() As Boolean
        Return ID = 0
    End Function

    Public Function ToCsv() As String
        Dim lCSVList(NumberOfRunners) As String

        For lRunnerIndex As Integer = 0 To NumberOfRunners - 1
            lCSVList(lRunnerIndex) = Runners(lRunnerIndex).ToCSV
        Next

        ' Course and each runner comment are written wrapped in single quotes, and Bet is written
        ' as True or False, which CBool reads back in versions 3 and 4.
        Return String.Format("{0},{1},'{2}',{3},{4},{5}",
                      ID, EventDateTime.ToCsvFormat, Course.ToCsvFormat, NumberOfRunners, Bet, String.Join(",", lCSVList))
    End Function

    Public Sub SetId(rId As Integer)
        ' Writes the backing field of the read-only ID property; RaceCardList.AddNewRaceCard uses
        ' it to number cards.
        _ID = rId
    End Sub

    Public Function HasAResult() As Boolean
        For lIndex As Integer = 0 To NumberOfRunners - 1
            ' A result means a selected runner with neither odds negative, so only -1 excludes it
            ' and odds of 0 still count.
            If Runners(lIndex).Selected AndAlso Runners(lIndex).WinOdds >= 0 AndAlso Runners(lIndex).PlaceOdds >= 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Uses the same test as HasAResult but collects every matching runner rather than stopping at
    ''' the first.
    ''' </summary>
    Public Function GetRunnersWithResult() As List(Of RaceCardRunner)
        Dim lRunnersWithResult As New List(Of RaceCardRunner)

        For lIndex As Integer = 0 To NumberOfRunners - 1
            If Runners(lIndex).Selected AndAlso Runners(lIndex).WinOdds >= 0 AndAlso Runners(lIndex).PlaceOdds >= 0 Then
                lRunnersWithResult.Add(Runners(lIndex))
            End If
        Next
        Return lRunnersWithResult

    End Function

    Public Function HasAWinner() As Boolean
        Return GetWinner() IsNot Nothing
    End Function

    Public Function GetWinner() As RaceCardRunner
        For lIndex As Integer = 0 To NumberOfRunners - 1
            If Runners(lIndex).Result = 1 Then
                Return Runners(lIndex)
            End If
        Next
        Return Nothing
    End Function

    Public Function GetPlace(ByVal rPlace As Integer) As RaceCardRunner
        ' Result codes 0 and -1 mean no result and non-runner, so they cannot be requested; the
        ' first runner holding the place is returned, or Nothing if none does.
        If rPlace < 1 OrElse rPlace > 4 Then
            Throw New ArgumentException("Place must be in range  1 to 4")
        End If

        For lIndex As Integer = 0 To NumberOfRunners - 1
            If Runners(lIndex).Result = rPlace Then
                Return Runners(lIndex)
            End If
        Next
        Return Nothing
    End Function

    Public Function GetPlaces(Optional rMaxPlace As Integer = 3) As List(Of RaceCardRunner)
        Dim lPlaces As New List(Of RaceCardRunner)

        For lIndex As Integer = 0 To NumberOfRunners - 1
            ' Non-runners (-1) and runners with no result (0) never qualify. With the default of
            ' 3, a card with results 1, 2 and 4 returns two runners.
            If Runners(lIndex).Result >= 1 AndAlso Runners(lIndex).Result <= rMaxPlace Then
                lPlaces.Add(Runners(lIndex))
            End If
        Next
        Return lPlaces
    End Function

End Class
