''' <summary>
''' What StandardAnalyser.Analyse found for one card: the log text, empty unless asked for, and the
''' predicted winners, runners of the analysed card itself in runner order.
''' </summary>
Public Class AnalyserResult

    Public ReadOnly Property Log As New System.Text.StringBuilder
    Public ReadOnly Property PredictedWinners As New List(Of RaceCardRunner)

End Class
