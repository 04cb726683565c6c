''' <summary>
''' Holds one runner's row on a race card: its horse number, starting and finishing positions, bet
''' selection, place result, odds and comment. The typed properties throw on out-of-range values.
''' The paired text Get and Set methods format values for display and parse typed input, and they
''' return an error message, or an empty string on success, instead of throwing. Movement is not
''' stored but derived from the original position minus the final position. ToCSV writes eight
''' fields in the order the version 4 reader in RaceCard expects.
''' </summary>
Public Class RaceCardRunner

    Private _HorseNumber As Integer
    Private _OriginalPosition As Integer
    Private _FinalPosition As Integer
    Public Selected As Boolean
    ''' <summary>
    ''' -1 marks a non-runner, 0 no result, and 1 to 4 the finishing place.
    ''' </summary>
    Private _Result As Integer
    Private _WinOdds As Double
    Private _PlaceOdds As Double
    Public Comment As String

    ''' <summary>
    ''' Writes fields directly, bypassing the range checks: FinalPosition 0 marks the runner empty,
    ''' and horse number 0 means none set.
    ''' </summary>
    Public Sub New(ByVal rPosition As Integer)
        _HorseNumber = 0
        _OriginalPosition = rPosition
        _FinalPosition = 0
        _Result = 0
        _WinOdds = 0
        _PlaceOdds = 0
        Comment = ""
    End Sub

    ''' <summary>
    ''' Goes through the property setters, so out-of-range values, including those read from a file,
    ''' throw ArgumentOutOfRangeException; odds of -1, which version 1 and 2 files give, are held as
    ''' "no odds".
    ''' </summary>
    Public Sub New(ByVal rHorseNumber As Integer, ByVal rOriginalPosition As Integer, ByVal rFinalPosition As Integer, ByVal rSelected As Boolean, ByVal rResult As Integer, ByVal rWinOdds As Double, ByVal rPlaceOdds As Double, ByVal rComment As String)
        HorseNumber = rHorseNumber
        OriginalPosition = rOriginalPosition
        FinalPosition = rFinalPosition
        Selected = rSelected
        Result = rResult
        WinOdds = rWinOdds
        PlaceOdds = rPlaceOdds
        Comment = rComment
    End Sub

    Public Function GetMovementText() As String

        ' A larger final position means the runner dropped: original 3 and final 5 give -2, while
        ' original 5 and final 2 give +3.
        If _FinalPosition = _OriginalPosition Then
            Return "Evs"
        ElseIf _FinalPosition > _OriginalPosition Then
            Return String.Format("-{0}", _FinalPosition - _OriginalPosition)
        Else
            Return String.Format("+{0}", _OriginalPosition - _FinalPosition)
        End If

    End Function

    Public Function GetMovement() As Integer
        ' Positive when the runner moved up, so 5 to 2 gives 3, the same sign that GetMovementText
        ' shows.
        Return _OriginalPosition - _FinalPosition
    End Function

    Public Function SetMovement(ByVal rMovementText As String, ByVal rNumberOfRunners As Integer) As String
        Dim lMovement As Integer = 0
        ' Evs in any letter case means no movement; otherwise a signed integer such as +2 or -1 is
        ' expected.
        If rMovementText.Trim.Equals("EVS", System.StringComparison.OrdinalIgnoreCase) = False Then
            If Integer.TryParse(rMovementText, lMovement) = False Then
                Return String.Format("Invalid movement {0}", rMovementText)
            End If
        End If

        ' A positive movement moves the runner up, so original 4 with +2 gives final 2, which must
        ' lie between 1 and the runner count.
        Dim lFinalPosition = OriginalPosition - lMovement
        If lFinalPosition < 1 OrElse lFinalPosition > rNumberOfRunners Then
            Return String.Format("Invalid movement {0}", rMovementText)
        End If

        FinalPosition = lFinalPosition

        Return ""

    End Function

    Public Property OriginalPosition As Integer
        Get
            Return _OriginalPosition
        End Get

        Set(value As Integer)
            ' Positions are bounded by the largest card, 9 runners, whatever this card's runner
            ' count.
            If value < 1 OrElse value > 9 Then
                Throw New ArgumentOutOfRangeException
            End If
            _OriginalPosition = value
        End Set
    End Property

    Public Property FinalPosition As Integer
        Get
            Return _FinalPosition
        End Get

        Set(value As Integer)
            If value < 1 OrElse value > 9 Then
                Throw New ArgumentOutOfRangeException
            End If
            _FinalPosition = value
        End Set
    End Property

    Public Property Result As Integer
        Get
            Return _Result
        End Get

        Set(value As Integer)
            If value < -1 OrElse value > 4 Then
                Throw New ArgumentOutOfRangeException
            End If

            _Result = value
        End Set
    End Property

    Public Property HorseNumber As Integer
        Get
            Return _HorseNumber
        End Get
        Set(value As Integer)
            ' 0 is allowed here to mean no horse, unlike SetHorse, which requires 1 to 16 for any
            ' non-blank text.
            If value < 0 OrElse value > 16 Then
                Throw New ArgumentOutOfRangeException
            End If
            _HorseNumber = value
        End Set

    End Property

    Public Property WinOdds As Double
        Get
            Return _WinOdds
        End Get
        Set(value As Double)
            If value < 0 AndAlso value <> -1 Then
                Throw New ArgumentOutOfRangeException
            End If

            _WinOdds = value
        End Set
    End Property

    Public Property PlaceOdds As Double
        Get
            Return _PlaceOdds
        End Get
        Set(value As Double)
            If value < 0 AndAlso value <> -1 Then
                Throw New ArgumentOutOfRangeException
            End If

            _PlaceOdds = value
        End Set
    End Property


    Public Function GetResult() As String
        Select Case _Result
            Case -1
                Return "N/R"
            Case 1
                Return "1st"
            Case 2
                Return "2nd"
            Case 3
                Return "3rd"
            Case 4
                Return "4th"
            Case Else
                Return ""
        End Select
    End Function

    Public Function SetResult(ByVal rResultText As String) As String
        ' Matching ignores case and surrounding spaces, so " 2nd " sets 2. Unknown text returns a
        ' message and leaves _Result unchanged. The backing field is written directly, bypassing
        ' the property check.
        Select Case rResultText.ToUpper.Trim
            Case "NR", "N/R"
                _Result = -1
            Case ""
                _Result = 0
            Case "1", "1ST"
                _Result = 1
            Case "2", "2ND"
                _Result = 2
            Case "3", "3RD"
                _Result = 3
            Case "4", "4TH"
                _Result = 4
            Case Else
                Return "Invalid place"
        End Select

        Return ""

    End Function

    Public Function GetHorse() As String
        If _HorseNumber = 0 Then
            Return ""
        End If

        Return _HorseNumber.ToString

    End Function

    Public Function SetHorse(ByVal rHorseText As String) As String
        ' Blank text clears the number to 0, which GetHorse then shows as blank.
        If rHorseText.Trim = "" Then
            _HorseNumber = 0
            Return ""
        End If

        Dim lResult As Integer
        If Integer.TryParse(rHorseText, lResult) = False Then
            Return "Invalid horse number"
        End If

        If lResult < 1 OrElse lResult > 16 Then
            Return "Invalid horse number"
        End If

        _HorseNumber = lResult
        Return ""

    End Function

    Public Function GetWinOdds() As String
        ' Zero odds mean none were entered, and -1 none were held, so they show blank.
        If _WinOdds <= 0 Then
            Return ""
        End If

        ' Shows two decimals, so 2.5 appears as 2.50.
        Return _WinOdds.ToString("F2")

    End Function

    Public Function SetWinOdds(ByVal rWinOdds As String) As String
        If rWinOdds.Trim = "" Then
            _WinOdds = 0
            Return ""
        End If

        Dim lResult As Double
        ' Parsed with the current culture, whereas ToCSV writes with the invariant culture.
        If Double.TryParse(rWinOdds, lResult) = False Then
            Return "Invalid win odds"
        End If

        ' Typed odds are limited to 0 through 999, so text entry never produces -1.
        If lResult < 0 OrElse lResult > 999 Then
            Return "Invalid win odds"
        End If

        _WinOdds = lResult
        Return ""

    End Function

    Public Function GetPlaceOdds() As String
        If _PlaceOdds <= 0 Then
            Return ""
        End If

        Return _PlaceOdds.ToString("F2")

    End Function

    Public Function SetPlaceOdds(ByVal rPlaceOdds As String) As String
        If rPlaceOdds.Trim = "" Then
            _PlaceOdds = 0
            Return ""
        End If

        Dim lResult As Double
        If Double.TryParse(rPlaceOdds, lResult) = False Then
            Return "Invalid place odds"
        End If

        If lResult < 0 OrElse lResult > 999 Then
            Return "Invalid place odds"
        End If

        _PlaceOdds = lResult
        Return ""

    End Function


    Public Function IsEmpty() As Boolean
        ' Only the position-only constructor leaves FinalPosition at 0, because the property
        ' setter rejects 0.
        Return FinalPosition = 0
    End Function

    Public Overrides Function ToString() As String
        ' With no result only the movement shows. Otherwise the movement is padded to three
        ' characters, so a runner that went from 3 to 5 and placed 2nd reads "-2  2nd".
        If Result = 0 Then
            Return GetMovementText()
        Else
            Return String.Format("{0} {1}", GetMovementText.PadRight(3), GetResult)
        End If
    End Function

    Public Function ToCSV() As String
        ' The invariant culture keeps a full stop as the decimal point whatever the machine's
        ' culture, matching the Double.Parse with InvariantCulture on load; the comment is quoted
        ' in the same way as the course.
        Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0},{1},{2},{3},{4},{5},{6},'{7}'", _HorseNumber, OriginalPosition, FinalPosition, Selected, Result, _WinOdds, _PlaceOdds, Comment.ToCsvFormat)
    End Function

    Public Function GetHorseId() As String
        ' Without a horse number, the runner is identified by its starting position instead, for
        ' example "Level 3".
        If HorseNumber > 0 Then
            Return HorseNumber.ToString
        End If
        Return "Level " & OriginalPosition.ToString
    End Function

    Public Function IsNonRunner() As Boolean
        Return Result = -1
    End Function

End Class
