''' <summary>
''' Lists the saved games and, for the chosen one, either deletes it or rebuilds the board from it.
''' Load fills the list through Vul_lv. Choosing a row copies its id, date and shortened description
''' into the text boxes and renames the restore button. Restore reads the id back from txt_game_id,
''' so a row must have been shown first. Removing deletes the save from all five tables, disables
''' restore and refills the list. Restore loads the save record and the players, resets the board,
''' swaps the start pawns for the saved ones, replays the history into the counters, then sets the
''' player to move and works out the routes.
''' </summary>
Public Class Restoregame

    Private Sub Restoregame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Vul_lv()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the chosen row the way Vul_lv shows the first one.
    ''' </summary>
    Private Sub lv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv.SelectedIndexChanged
        ' Deselecting also raises this event; with no row chosen, the boxes keep what they showed.
        If lv.SelectedItems.Count = 0 Then Exit Sub
        Dim myitem As ListViewItem = lv.SelectedItems(0)
        txt_game_id.Text = myitem.Text
        txt_date.Text = myitem.SubItems(1).Text
        ' The third column holds the full description; CompactString cuts it to fit 200 in the
        ' box's font, with an ellipsis in the manner of a path.
        txt_description.Text = CompactString(myitem.SubItems(2).Text, 200, txt_description.Font, TextFormatFlags.PathEllipsis)
        btn_restore.Text = "Restore Game " & txt_game_id.Text
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        If lv.SelectedItems.Count = 0 Then Exit Sub
        ' One @ID value feeds all five deletes, so the save record and every row keyed on that
        ' GME_ID go together.
        RemoveSaveGame("delete from SaveGames where ID = @ID; delete from Player where GME_ID = @ID; delete from Pawns where GME_ID = @ID;" &
                       "delete from MoveHistory where GME_ID = @ID; delete from KilledPawns where GME_ID = @ID;", CInt(lv.SelectedItems(0).Text))
        ' txt_game_id may still show the id just deleted, and restore reads its id from there.
        btn_restore.Enabled = False
        Vul_lv()
    End Sub

    ''' <summary>
    ''' Reads the chosen game back and puts it on a board cleared by SetUpNewGame: pawns, history,
    ''' captures, counters, the player to move and the stage, then the routes of both colours.
    ''' </summary>
    Private Sub btn_restore_Click(sender As Object, e As EventArgs) Handles btn_restore.Click
        ' CInt throws on an empty or non-numeric box, so a row must have been selected before this
        ' runs.
        Dim GameId As Integer = CInt(txt_game_id.Text)
        Dim Succes As Boolean = False
        Get_SaveGames("select * from SaveGames where ID = @ID", Succes, GameId)
        ' When the save record cannot be read, the board is left as it was.
        If Not Succes Then Exit Sub
        Get_player("select * from Player where GME_ID = @ID order by INX", GameId)
        ' SaveGameArray(0) holds the save's own record; its stage is in place before the board is
        ' reset.
        GameStage = SaveGameArray(0).GAMESTAGE
        SetUpNewGame()
        ' Each pawn's start square is emptied of image, Tag and tooltip, so a square the saved
        ' game left empty shows no start pawn.
        For Each Pawn As PawnRecord In Pawns
            Pawn.StartPosition.Image = Nothing
            Pawn.StartPosition.Tag = ""
            MainFrm.ToolTip.SetToolTip(Pawn.StartPosition, "")
        Next
        Get_Pawns("select * from Pawns where GME_ID = @ID order by INX", GameId)
        For Each Pawn As PawnRecord In Pawns
            ' A pawn's location is a control name on MainFrm; that square takes the pawn's picture
            ' and tooltip.
            Dim pb As PictureBox = MainFrm.Controls(Pawn.MyCurrentLocation)
            pb.Image = Pawn.MyPicBox.Image
            MainFrm.ToolTip.SetToolTip(pb, Pawn.ToolTip)
            ' A pawn in its cage leaves the cage's Tag empty, as StrikePawn does.
            If InStr(Pawn.MyCurrentLocation, "home") = 0 Then pb.Tag = Pawn.MyBaseLocation
        Next
        Get_MoveHistory("select * from MoveHistory where GME_ID = @ID order by RecNum", GameId)
        Get_KilledPawns("select * from KilledPawns where GME_ID = @ID order by RecNum", GameId)
        ' KilledPawnInx points at the newest capture, or -1 when the save had none; two captures
        ' give index 1.
        KilledPawnInx = -1
        If KilledPawns IsNot Nothing Then KilledPawnInx = KilledPawns.Length - 1
        ' Without a history, the counters, labels and undo picture stay as SetUpNewGame left them.
        If MoveHistory IsNot Nothing Then
            ' Replaying the history sets the counters, labels and last-move pictures in turn.
            For MoveHistoryInx = 0 To MoveHistory.Length - 1
                With MoveHistory(MoveHistoryInx)
                    ' PlayerInx picks the player whose colour decides which counter and label the
                    ' move goes to. The label keeps the last three characters of each square name,
                    ' so pb_E04 to pb_D04 as move 4 reads "Move 4 - E04 to D04".
                    If PlayerSequence(.PlayerInx).myColor = "Red" Then
                        RedMoveCount = .MoveNumber
                        MainFrm.red_moves.Text = "Move " & RedMoveCount & " - " & Strings.Right(.Source.Name, 3) & " to " & Strings.Right(.Destination.Name, 3)
                    Else
                        BlueMoveCount = .MoveNumber
                        MainFrm.blue_moves.Text = "Move " & BlueMoveCount & " - " & Strings.Right(.Source.Name, 3) & " to " & Strings.Right(.Destination.Name, 3)
                    End If
                End With
                ' The loop runs on the shared MoveHistoryInx, so SetMovePicture sees each move's
                ' index in turn.
                SetMovePicture()
            Next
            ' After the loop the For variable stands one past the end, so it is set back to the
            ' newest move.
            MoveHistoryInx = MoveHistory.Length - 1
            RollBackPossible = True
            FirstMoveMade = True
            MainFrm.pb_undo.Image = graphics.pb_rollback_active.Image
        End If
        ' CURRENT_PLAYER indexes PlayerSequence, and that player's colour picks the elephant shown
        ' as the one to move.
        CurrentPlayer = SaveGameArray(0).CURRENT_PLAYER
        If PlayerSequence(CurrentPlayer).myColor = "Red" Then
            MainFrm.pctCurrPlayer.Image = graphics.elephant_red_75px.Image
        Else
            MainFrm.pctCurrPlayer.Image = graphics.elephant_blue_75px.Image
        End If
        MainFrm.txt_info.Text = SaveGameArray(0).TXT_INFO
        ' A save made after the game ended comes back with the yield and draw pictures inactive.
        If GameStage = "Idle" Then
            MainFrm.pb_yield_button.Image = graphics.pb_yield_inactive.Image
            MainFrm.pb_draw_button.Image = graphics.pb_draw_inactive.Image
        End If
        ' The level combo is filled only when the second player is the computer; a stored level of
        ' "4" selects index 1.
        If PlayerSequence(1).myTypeOfPlayer = ComputerOpponent Then
            MainFrm.cmb_ai_level.SelectedIndex = CInt(My.Settings.AI_Level) - 3 'AI level is 3 when word is at index 0
        End If
        MainFrm.lbl_ai.Visible = PlayerSequence(1).myTypeOfPlayer = ComputerOpponent
        MainFrm.cmb_ai_level.Visible = MainFrm.lbl_ai.Visible
        ' Routes for both colours are worked out on the restored board before the dialog closes.
        AnalyseMe("Blue")
        AnalyseMe("Red")
        Me.Close()
    End Sub
End Class
