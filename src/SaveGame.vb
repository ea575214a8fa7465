Public Class SaveGame

    Private Sub SaveGame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_game_id.Text = GME_SEQ1_NEXTVAL()
        txt_description.Text = ""
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the game under the shown id in the order MakeRestorePoint uses. When a step after the
    ''' first fails, doRollBack removes the half-written save.
    ''' </summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim GameId As Integer = CInt(txt_game_id.Text)
        If Len(txt_description.Text) = 0 Then
            MsgBox("Please give this save game a description first.", MsgBoxStyle.Exclamation, "Save Game says:")
            txt_description.Select()
            Exit Sub
        End If
        If WriteToSaveGames(GameId, txt_description.Text) Then
            If Not (WritePlayer(GameId) AndAlso WritePawns(GameId) _
                    AndAlso (MoveHistory Is Nothing OrElse WriteMovesHistory(GameId)) _
                    AndAlso (KilledPawns Is Nothing OrElse WriteKilledPawns(GameId))) Then
                doRollBack()
            End If
        End If
        Me.Close()
    End Sub
End Class
