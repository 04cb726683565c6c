' Keeps the race cards of one save file in memory, loading them on construction and writing them
' all back with Save. The file's first line holds the version marker, and each later line holds
' one card, parsed with that version. Every added card, each loaded one included, receives a fresh
' ID one above the highest present, so IDs read from the file are replaced by line order.
' FindMatches and GetSortedByDateAndId build new lists that are separate from the file.
Imports System.IO

Public Class RaceCardList
    Inherits List(Of RaceCard)

    Private _filePath As String
    Private Const RACECARD_VERSION As Integer = 4
    Private Const VERSION_PREFIX As String = "VERSION:"

    Public Sub New(Optional rPath As String = "")

        ' A Nothing path leaves _filePath unset, so Save throws. The default empty path is kept,
        ' but File.Exists reports it as absent.
        If rPath Is Nothing Then
            Exit Sub
        End If

        _filePath = rPath
        If System.IO.File.Exists(rPath) = True Then
            Dim lData As String() = System.IO.File.ReadAllLines(rPath)

            ' For example, VERSION:3 makes every following line parse as a version 3 card.
            Dim lCardVersion As Integer = CInt(lData(0).Substring(VERSION_PREFIX.Length))
            For lIndex As Integer = 1 To lData.Count - 1
                Me.AddNewRaceCard(New RaceCard(lData(lIndex), lCardVersion))
            Next
        End If

    End Sub

    Public Sub New(rList As List(Of RaceCard))
        MyBase.New(rList)
    End Sub


    Public Sub Save()
        If _filePath Is Nothing Then
            Throw New InvalidOperationException("No filepath defined")
        End If

        ' The array has one more slot than the card count: slot 0 holds the version line and card
        ' i goes in slot i + 1.
        Dim lDataForWriting(Me.Count) As String
        lDataForWriting(0) = VERSION_PREFIX & RACECARD_VERSION

        For lIndex As Integer = 0 To Me.Count - 1
            lDataForWriting(lIndex + 1) = Me(lIndex).ToCsv
        Next


        If System.IO.File.Exists(_filePath) Then
            System.IO.File.Delete(_filePath)
        End If

        System.IO.File.WriteAllLines(_filePath, lDataForWriting)

    End Sub

    Public Sub AddNewRaceCard(ByVal rRaceCard As RaceCard)

        'Find a unique ID for this card
        Dim lId As Integer = 1
        For Each lCard In Me
            ' IDs 1, 2 and 5 give 6, and an empty list gives 1; an ID freed by deletion below the
            ' maximum is not reused.
            lId = Math.Max(lId, lCard.ID + 1)
        Next

        rRaceCard.SetId(lId)
        Me.Add(rRaceCard)

    End Sub

    Public Sub UpdateRaceCard(ByVal rRaceCard As RaceCard)
        ' The card's ID must already be present, because a miss returns -1 and RemoveAt then
        ' throws. Removing and then inserting keeps the card at its old position.
        Dim lIndex As Integer = Me.FindIndex(Function(x As RaceCard) x.ID = rRaceCard.ID)

        Me.RemoveAt(lIndex)
        Me.Insert(lIndex, rRaceCard)
    End Sub

    Public Sub DeleteRaceCard(ByVal rId As Integer)
        Me.Remove(FindCard(rId))
    End Sub

    Public Function FindCard(ByVal rId As Integer) As RaceCard
        Return Me.Find(Function(x As RaceCard) x.ID = rId)
    End Function

    ''' <summary>
    ''' rMatchedIds is shared and grows with each match, so repeated calls, for example at different
    ''' levels, never return a card twice. rLevel must not exceed the runner count, because it
    ''' indexes both cards' runners.
    ''' </summary>
    Public Function FindMatches(ByVal rRaceCard As RaceCard, ByVal rLevel As Integer, ByVal rMatchedIds As List(Of Integer), ByVal rPreviousRacesOnly As Boolean) As RaceCardList

        Dim lMatchingRaceCards As New RaceCardList

        For Each lCard In Me
            If rPreviousRacesOnly = True AndAlso lCard.ID >= rRaceCard.ID Then
                Continue For
            End If

            If lCard.ID = rRaceCard.ID Then
                Continue For
            End If

            If rMatchedIds.Contains(lCard.ID) Then
                Continue For
            End If

            If lCard.NumberOfRunners <> rRaceCard.NumberOfRunners Then
                Continue For
            End If

            Dim lAllMatch As Boolean = True
            ' A card matches at level n when its first n runners, in list order, have the same
            ' final positions as the target card's.
            For lIndex As Integer = 0 To rLevel - 1
                If lCard.Runners(lIndex).FinalPosition <> rRaceCard.Runners(lIndex).FinalPosition Then
                    lAllMatch = False
                End If
            Next
            If lAllMatch = False Then
                Continue For
            End If

            'Needed another runners which finished in the top 4
            For lIndex As Integer = 0 To lCard.NumberOfRunners - 1
                If lCard.Runners(lIndex).Result > 0 Then
                    lMatchingRaceCards.Add(lCard)
                    rMatchedIds.Add(lCard.ID)
                    Exit For
                End If
            Next


        Next

        Return lMatchingRaceCards

    End Function

    Public Function GetSortedByDateAndId(ByVal r8Horse As Boolean, ByVal r9Horse As Boolean, ByVal rIncludeNoBet As Boolean) As RaceCardList
        ' Keeps a card only if it is a bet (or rIncludeNoBet is set), has a result, and has a
        ' runner count allowed by the matching 8- or 9-horse flag. The list is built from a list,
        ' so it has no file path and Save on it throws.
        Dim lList As New RaceCardList(Me.FindAll(Function(x)
                                                      If rIncludeNoBet = True OrElse x.Bet = True Then
                                                          If x.HasAResult = True Then
                                                              Return (x.NumberOfRunners = 8 AndAlso r8Horse) OrElse (x.NumberOfRunners = 9 AndAlso r9Horse)
                                                          End If
                                                      End If

                                                      Return False
                                                  End Function))

        lList.Sort(New DateAndIdSorter)

        Return lList


    End Function


    Private Class DateAndIdSorter
        Implements IComparer(Of RaceCard)

        Public Function Compare(x As RaceCard, y As RaceCard) As Integer Implements IComparer(Of RaceCard).Compare

            ' Earlier events come first, and cards at the same time fall back to ascending ID.
            If x.EventDateTime <> y.EventDateTime Then
                Return If(x.EventDateTime > y.EventDateTime, 1, -1)
            Else
                Return x.ID.CompareTo(y.ID)
            End If
        End Function
    End Class


End Class
