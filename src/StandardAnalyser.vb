''' <summary>
''' Predicts a card's winner from the other cards whose first runners finished in the same final
''' positions: each such card's winner scores, for the runner at the same index, the deepest level
''' at which the card matched.
''' </summary>
Public Class StandardAnalyser

    Private ReadOnly _RaceCards As RaceCardList

    Public Sub New(ByVal rRaceCards As RaceCardList)
        _RaceCards = rRaceCards
    End Sub

    Public Function Analyse(ByVal rRaceCard As RaceCard, ByVal rMatchLevels As Integer, ByVal rPreviousRacesOnly As Boolean, ByVal rLog As Boolean) As AnalyserResult
        Dim lResult As New AnalyserResult
        Dim lScores(rRaceCard.NumberOfRunners - 1) As Integer
        ' One list for every level, deepest first, so each card counts once, at its deepest level.
        Dim lMatchedIds As New List(Of Integer)

        If rLog Then
            lResult.Log.AppendLine(String.Format("Card {0}, match levels {1}, previous races only {2}", rRaceCard.ID, rMatchLevels, rPreviousRacesOnly))
        End If

        For lLevel As Integer = rMatchLevels To 1 Step -1
            Dim lMatchText As New List(Of String)
            For Each lCard In _RaceCards.FindMatches(rRaceCard, lLevel, lMatchedIds, rPreviousRacesOnly)
                Dim lWinner As RaceCardRunner = lCard.GetWinner()
                If lWinner Is Nothing Then
                    lMatchText.Add(String.Format("card {0} no winner", lCard.ID))
                Else
                    lScores(lCard.Runners.IndexOf(lWinner)) += lLevel
                    lMatchText.Add(String.Format("card {0} winner {1}", lCard.ID, lWinner.GetHorseId()))
                End If
            Next
            If rLog Then
                lResult.Log.AppendLine(String.Format("Level {0}: {1}", lLevel, If(lMatchText.Count = 0, "no matches", String.Join(", ", lMatchText))))
            End If
        Next

        ' The highest score above 0 wins, ties included; non-runners are never predicted.
        Dim lBestScore As Integer = 0
        For lIndex As Integer = 0 To rRaceCard.NumberOfRunners - 1
            Dim lRunner As RaceCardRunner = rRaceCard.Runners(lIndex)
            If rLog Then
                lResult.Log.AppendLine(String.Format("Runner {0}: score {1}", lRunner.GetHorseId(), lScores(lIndex)))
            End If
            If lRunner.IsNonRunner() OrElse lScores(lIndex) = 0 OrElse lScores(lIndex) < lBestScore Then
                Continue For
            End If
            If lScores(lIndex) > lBestScore Then
                lBestScore = lScores(lIndex)
                lResult.PredictedWinners.Clear()
            End If
            lResult.PredictedWinners.Add(lRunner)
        Next

        If rLog Then
            If lResult.PredictedWinners.Count = 0 Then
                lResult.Log.AppendLine("No predicted winner")
            Else
                lResult.Log.AppendLine("Predicted winner(s): " & String.Join(", ", lResult.PredictedWinners.Select(Function(x) x.GetHorseId())))
            End If
        End If

        Return lResult
    End Function

End Class
