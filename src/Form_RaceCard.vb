''' <summary>
''' Shows a race card in a modal dialog for adding or editing. It returns the card built by the
''' embedded editor when confirmed, or Nothing when cancelled.
''' </summary>
Public Class Form_RaceCard

    Private _RaceCard As RaceCard

    Public Shared Function DisplayModal(ByVal rRaceCard As RaceCard) As RaceCard
        Using lForm As New Form_RaceCard
            lForm.Initialise(rRaceCard)

            If lForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Return lForm._RaceCard
            Else
                Return Nothing
            End If

        End Using

    End Function

    Public Sub Initialise(ByVal rRaceCard As RaceCard)
        _RaceCard = rRaceCard

        UC_RaceCard1.Display(_RaceCard, False)

        ' An ID of 0 marks a card that RaceCardList.AddNewRaceCard has not yet numbered, so the
        ' dialog reads as Add.
        If _RaceCard.IsEmpty = True Then
            cmdOk.Text = "Add"
            Me.Text = "Add Race Card"
        Else
            cmdOk.Text = "Update"
            Me.Text = "Update Race Card"
        End If
    End Sub


    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        _RaceCard = UC_RaceCard1.ValidateAndUpdateRaceCard()

        ' A Nothing result from the editor leaves the dialog open, with _RaceCard cleared, so no
        ' card is returned until the editor accepts one.
        If _RaceCard Is Nothing Then
            Return
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class
