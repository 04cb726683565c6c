''' <summary>
''' Checks how cards are written to and read back from the card file in its four layouts, how each
''' runner setter accepts or refuses typed text, and how the card list picks matching and sorted
''' cards. File tests write to a fresh temp path, load a RaceCardList from it, compare runners
''' through their CSV text and delete the file in Finally. Race, OldRunners and Expected derive
''' every field from the runner number, so expected values can be worked out by hand. Setter tests
''' reuse one runner across cases, so each refused input must leave the value from the last accepted
''' case.
''' </summary>
Public Class CardFileTests

    Private Shared Function TempPath() As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "RaceProfilerTest-" & Guid.NewGuid().ToString("N") & ".csv")
    End Function

    ''' <summary>
    ''' An 8- or 9-runner card: runner i has final position rFinals(i) (i when not given) and result
    ''' rResults(i) (0 when not given).
    ''' </summary>
    Private Shared Function Race(ByVal rFinals As String, ByVal rResults As String, Optional ByVal rCount As Integer = 8) As RaceCard
        ' Splitting "" gives one empty item, so an empty rResults leaves every result 0;
        ' Race("3,1,5", "0,0,0,1") gives finals 3, 1, 5, 4, 5, 6, 7, 8 with runner 4 the winner.
        Dim tFinals = rFinals.Split(","c)
        Dim tResults = rResults.Split(","c)
        Return New RaceCard(Card(0, "2026-1-1-12-0", True, Enumerable.Range(1, rCount).Select(
            Function(i) Runner(i, If(i <= tFinals.Length, CInt(tFinals(i - 1)), i), If(i <= tResults.Length AndAlso tResults(i - 1) <> "", CInt(tResults(i - 1)), 0))).ToArray()), 4)
    End Function

    ''' <summary>
    ''' Old layouts: runner i of 8 or 9 has original i, final rCount + 1 - i, result (i Mod 6) - 1
    ''' and comment "ci".
    ''' </summary>
    Private Shared Function OldRunners(ByVal rCount As Integer) As String
        ' For 8 runners, runner 1 gives "1,8,0,'c1'", runner 6 a result of -1 and runner 7 a
        ' result of 0, so the results span -1 to 4.
        Return String.Join(",", Enumerable.Range(1, rCount).Select(Function(i) String.Format("{0},{1},{2},'c{0}'", i, rCount + 1 - i, (i Mod 6) - 1)))
    End Function

    ''' <summary>
    ''' Each string is a runner's ToCSV text: horse 0, original, final, selected flag, result, win
    ''' odds, place odds, comment; only runner rSelected gets rWin and rPlace, and 0 selects nobody.
    ''' </summary>
    Private Shared Function Expected(ByVal rCount As Integer, ByVal rSelected As Integer, ByVal rWin As String, ByVal rPlace As String, ByVal rOtherOdds As String) As String()
        Return Enumerable.Range(1, rCount).Select(Function(i) String.Format("0,{0},{1},{2},{3},{4},{5},'c{0}'", i, rCount + 1 - i, i = rSelected, (i Mod 6) - 1,
                                                                             If(i = rSelected, rWin, rOtherOdds), If(i = rSelected, rPlace, rOtherOdds))).ToArray()
    End Function

    ''' <summary>
    ''' Overwrites the file, so a second call on one path loads only its own lines.
    ''' </summary>
    Private Shared Function Load(ByVal rPath As String, ByVal ParamArray rLines As String()) As RaceCardList
        IO.File.WriteAllLines(rPath, rLines)
        Return New RaceCardList(rPath)
    End Function

    <Fact>
    Public Sub Version4SaveAndLoadKeepDateTimeAndEscapedCourseAndComments()
        Dim tPath = TempPath()
        Dim tCulture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' A decimal comma must not reach the file.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Dim tList As New RaceCardList(tPath)
            ' Nine runners finishing in reverse order, final 10 - i, with runner 2 the winner.
            Dim tCard As New RaceCard(Card(1, "2026-1-1-0-0", True, Enumerable.Range(1, 9).Select(Function(i) Runner(i, 10 - i, If(i = 2, 1, 0))).ToArray()), 4)
            tCard.EventDateTime = New Date(2026, 12, 31, 23, 59, 0)
            tCard.Course = "'Kempton, O'Brien's'"
            tCard.Runners(8).Comment = "Ran on, didn't stay'"
            Assert.Equal("", tCard.Runners(1).SetHorse("12"))
            tCard.Runners(1).Selected = True
            tCard.Runners(1).WinOdds = 4.5
            tCard.Runners(1).PlaceOdds = 1.25
            tList.AddNewRaceCard(tCard)
            tList.Save()

            Dim tLines = IO.File.ReadAllLines(tPath)
            Assert.Equal("VERSION:4", tLines(0))
            ' Inside the quoted course each apostrophe becomes &apos; and each comma &comma;, so
            ' the field's own commas cannot split the line.
            Assert.StartsWith("1,2026-12-31-23-59,'&apos;Kempton&comma; O&apos;Brien&apos;s&apos;',9,True,", tLines(1))
            Assert.EndsWith("'Ran on&comma; didn&apos;t stay&apos;',", tLines(1))
            ' Runner 2: horse 12, original 2, final 8, selected, result 1, then odds written with
            ' decimal points despite the German culture.
            Assert.Contains(",12,2,8,True,1,4.5,1.25,", tLines(1))

            Dim tLoaded = New RaceCardList(tPath).Single()
            Assert.Equal(New Date(2026, 12, 31, 23, 59, 0), tLoaded.EventDateTime)
            Assert.Equal("'Kempton, O'Brien's'", tLoaded.Course)
            Assert.True(tLoaded.Bet)
            Assert.Equal("Ran on, didn't stay'", tLoaded.Runners(8).Comment)
            Assert.Equal(tCard.Runners.Select(Function(x) x.ToCSV()), tLoaded.Runners.Select(Function(x) x.ToCSV()))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = tCulture
            IO.File.Delete(tPath)
        End Try
    End Sub

    <Fact>
    Public Sub Version1And3LinesLoadToTheirRunners()
        Dim tPath = TempPath()
        Try
            ' Version 1: id, date, course, count, then original, final, result, comment per runner.
            Dim tV1 = Load(tPath, "VERSION:1", "5,2019-6-15-14-30,'Ayr',8," & OldRunners(8)).Single()
            Assert.Equal(New Date(2019, 6, 15, 14, 30, 0), tV1.EventDateTime)
            Assert.Equal("Ayr", tV1.Course)
            Assert.False(tV1.Bet)
            ' Version 1 holds no selection or odds: every runner loads unselected with both odds
            ' -1.
            Assert.Equal(Expected(8, 0, "", "", "-1"), tV1.Runners.Select(Function(x) x.ToCSV()))

            ' Version 3 adds win, place, the selected runner's number and Bet before the runners.
            Dim tV3 = Load(tPath, "VERSION:3", "5,2020-2-29-9-5,'York',9,4,2,9,False," & OldRunners(9)).Single()
            Assert.Equal(New Date(2020, 2, 29, 9, 5, 0), tV3.EventDateTime)
            Assert.Equal("York", tV3.Course)
            Assert.False(tV3.Bet)
            ' Runner 9 is the selection and takes win 4 and place 2, while the others load 0 odds
            ' rather than version 1's -1.
            Assert.Equal(Expected(9, 9, "4", "2", "0"), tV3.Runners.Select(Function(x) x.ToCSV()))
        Finally
            IO.File.Delete(tPath)
        End Try
    End Sub

    <Fact>
    Public Sub Version2CardHoldsNoOddsAndSavesAsVersion4Unchanged()
        Dim tPath = TempPath()
        Try
            ' Version 2: win, place and the selected runner's number; every card is a bet.
            Dim tV2 = Load(tPath, "VERSION:2", "5,2019-6-15-14-30,'Ayr',8,3.5,1.5,3," & OldRunners(8))
            Assert.True(tV2(0).Bet)
            Assert.Equal(Expected(8, 3, "3.5", "1.5", "-1"), tV2(0).Runners.Select(Function(x) x.ToCSV()))
            Assert.Equal(-1.0, tV2(0).Runners(0).WinOdds)

            ' Saving writes version 4, and the reloaded card must give the same text, -1 odds
            ' included.
            tV2.Save()
            Assert.Equal("VERSION:4", IO.File.ReadLines(tPath).First())
            Dim tV4 = New RaceCardList(tPath)
            Assert.Equal(tV2(0).ToCsv(), tV4.Single().ToCsv())
            Assert.Equal(-1.0, tV4(0).Runners(7).PlaceOdds)
        Finally
            IO.File.Delete(tPath)
        End Try
    End Sub

    <Fact>
    Public Sub SetMovementTakesEvsOrSignedMovesThatStayInTheField()
        Dim tRunner As New RaceCardRunner(0, 4, 4, False, 0, 0, 0, "")
        ' Each movement counts from original position 4, not the last final one: "+2" gives 2,
        ' "-5" gives 9 in nine runners, an unsigned "3" gives 1, and Evs, trimmed and in any case,
        ' keeps 4.
        For Each tCase In {("+2", 8, 2), (" eVS ", 8, 4), ("-5", 9, 9), ("3", 8, 1)}
            Assert.Equal("", tRunner.SetMovement(tCase.Item1, tCase.Item2))
            Assert.Equal(tCase.Item3, tRunner.FinalPosition)
        Next
        ' Original 4: "-5" gives 9 in an 8-runner field and "+4" gives 0.
        For Each tBad In {"-5", "+4", "x", "2.5", ""}
            ' The message repeats the refused text, so a blank gives "Invalid movement " with a
            ' trailing space, and the final position stays at 1 from the last accepted case.
            Assert.Equal("Invalid movement " & tBad, tRunner.SetMovement(tBad, 8))
            Assert.Equal(1, tRunner.FinalPosition)
        Next
    End Sub

    <Fact>
    Public Sub SetResultTakesNonRunnerPlacesAndBlank()
        Dim tRunner As New RaceCardRunner(0, 1, 1, False, 0, 0, 0, "")
        ' NR in any case and n/r store -1, blank or spaces store 0, and 1 to 4 pass with or
        ' without a suffix such as 1st or 2ND.
        For Each tCase In {("NR", -1), ("1", 1), ("", 0), ("1st", 1), ("2ND", 2), ("n/r", -1), ("3rd", 3), ("4", 4), (" ", 0), ("4th", 4)}
            Assert.Equal("", tRunner.SetResult(tCase.Item1))
            Assert.Equal(tCase.Item2, tRunner.Result)
        Next
        ' "0" and "-1" are refused as typed even though blank and NR store those values; each
        ' refusal keeps the 4 from "4th".
        For Each tBad In {"0", "5", "-1", "first"}
            Assert.Equal("Invalid place", tRunner.SetResult(tBad))
            Assert.Equal(4, tRunner.Result)
        Next
    End Sub

    <Fact>
    Public Sub SetHorseTakesBlankOrOneToSixteen()
        Dim tRunner As New RaceCardRunner(7, 1, 1, False, 0, 0, 0, "")
        For Each tCase In {("", 0), ("1", 1), ("16", 16)}
            Assert.Equal("", tRunner.SetHorse(tCase.Item1))
            Assert.Equal(tCase.Item2, tRunner.HorseNumber)
        Next
        For Each tBad In {"0", "17", "-3", "x"}
            Assert.Equal("Invalid horse number", tRunner.SetHorse(tBad))
            Assert.Equal(16, tRunner.HorseNumber)
        Next
    End Sub

    <Fact>
    Public Sub SetWinAndPlaceOddsTakeBlankOrZeroTo999()
        Dim tRunner As New RaceCardRunner(0, 1, 1, True, 0, 5, 5, "")
        ' Each tuple holds a setter, a getter read after each call and that setter's error text,
        ' so both odds run the same cases.
        Dim tSetters = {(New Func(Of String, String)(AddressOf tRunner.SetWinOdds), New Func(Of Double)(Function() tRunner.WinOdds), "Invalid win odds"),
                        (New Func(Of String, String)(AddressOf tRunner.SetPlaceOdds), New Func(Of Double)(Function() tRunner.PlaceOdds), "Invalid place odds")}
        For Each tSetter In tSetters
            For Each tCase In {("", 0.0), ("2.5", 2.5), ("999", 999.0)}
                Assert.Equal("", tSetter.Item1.Invoke(tCase.Item1))
                Assert.Equal(tCase.Item2, tSetter.Item2.Invoke())
            Next
            ' "999.01" is just past the accepted 999; each refusal keeps that 999.
            For Each tBad In {"999.01", "-1", "abc"}
                Assert.Equal(tSetter.Item3, tSetter.Item1.Invoke(tBad))
                Assert.Equal(999.0, tSetter.Item2.Invoke())
            Next
        Next
    End Sub

    <Fact>
    Public Sub FindMatchesKeepsEarlierUnmatchedPlacedCardsSharingFinalPositions()
        Dim tList As New RaceCardList(CType(Nothing, String))
        tList.AddNewRaceCard(Race("3,1,5", "0,0,0,1"))   ' 1: matches to level 2
        tList.AddNewRaceCard(Race("3,2", "0,1"))         ' 2: matches to level 1
        tList.AddNewRaceCard(Race("3,1,2", "1", 9))      ' 3: 9 runners
        tList.AddNewRaceCard(Race("3,1,2", "-1,0"))      ' 4: no placed runner
        ' Target finals: runner 1 third, runner 2 first, runner 3 second; card 1 differs at runner
        ' 3, card 2 at runner 2.
        Dim tTarget = Race("3,1,2", "")
        tList.AddNewRaceCard(tTarget)                    ' 5
        tList.AddNewRaceCard(Race("3,1,2", "0,0,1"))     ' 6: a later race
        Dim tIds = Function(rCards As RaceCardList) String.Join(",", rCards.Select(Function(x) x.ID))

        Dim tMatched As New List(Of Integer)
        ' Level n keeps cards whose first n final positions equal the target's; the returned ids
        ' are added to tMatched, which later calls skip.
        Assert.Equal("1", tIds(tList.FindMatches(tTarget, 2, tMatched, True)))
        Assert.Equal({1}, tMatched)
        ' Card 1 also matches at level 1 but is already in tMatched, so only card 2 returns; card
        ' 3 with nine runners, card 4 with no placed runner and the target never do.
        Assert.Equal("2", tIds(tList.FindMatches(tTarget, 1, tMatched, True)))
        Assert.Equal({1, 2}, tMatched)
        ' Without the previous-only flag the later card 6 joins, but the target itself still does
        ' not.
        Assert.Equal("1,2,6", tIds(tList.FindMatches(tTarget, 1, New List(Of Integer), False)))
        Assert.Equal("6", tIds(tList.FindMatches(tTarget, 3, New List(Of Integer), False)))
    End Sub

    <Fact>
    Public Sub GetSortedByDateAndIdKeepsCardsWithResultsOfTheChosenKinds()
        Dim tSelected = "1,1,1,True,0,0,0"
        Dim tCard = Function(rId As Integer, rDate As String, rBet As Boolean, rCount As Integer, rFirst As String) _
            New RaceCard(Card(rId, rDate, rBet, {rFirst}.Concat(Enumerable.Range(2, rCount - 1).Select(Function(i) Runner(i, i, 0))).ToArray()), 4)
        Dim tList As New RaceCardList(New List(Of RaceCard) From {
            tCard(4, "2026-3-2-9-0", True, 8, tSelected),
            tCard(2, "2026-3-2-9-0", True, 8, tSelected),
            tCard(5, "2026-3-1-18-0", False, 8, tSelected),
            tCard(1, "2026-3-1-12-0", True, 9, tSelected),
            tCard(3, "2026-2-1-12-0", True, 8, Runner(1, 1, 1)),
            tCard(6, "2026-2-1-12-0", True, 8, "1,1,1,True,1,-1,-1")})
        Dim tIds = Function(r8 As Boolean, r9 As Boolean, rNoBet As Boolean) String.Join(",", tList.GetSortedByDateAndId(r8, r9, rNoBet).Select(Function(x) x.ID))

        ' Arguments are 8-runner, 9-runner and no-bet; card 5 drops out as not a bet and card 1
        ' for its nine runners, and 2 precedes 4 at the same time.
        Assert.Equal("2,4", tIds(True, False, False))
        Assert.Equal("1,2,4", tIds(True, True, False))
        Assert.Equal("1", tIds(False, True, True))
        ' Card 1 at 12:00 comes before card 5 at 18:00 on the earlier day; cards 3 and 6, one with
        ' no selected runner and one whose selection has -1 odds, never appear.
        Assert.Equal("1,5,2,4", tIds(True, True, True))
        ' The no-bet flag alone picks nothing: it only widens the runner-count choices.
        Assert.Equal("", tIds(False, False, True))
    End Sub

End Class
