Partial Class MainFrm

    ''' <summary>
    ''' Loads Init.vb's tables once (Dictionary.Add refuses a second run), shows the start position
    ''' while GameStage is "Idle", joins the board squares to MainMod and creates any missing table.
    ''' </summary>
    Private Sub MainFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Velden is filled by InitVelden inside this block and is read by the loop below, so the
        ' tables must be loaded before the squares are wired.
        If Buren.Count = 0 Then
            InitBuren()
            InitOpposites()
            InitVelden()
            InitRat()
            InitCat()
            InitWolf()
            InitDog()
            InitPanther()
            InitTiger()
            InitLion()
            InitElephant()
            Initplayers()
        End If
        For Each Veld As VeldenRecord In Velden
            ' Each Veld.Veld must be the name of a PictureBox placed directly on the form; if no
            ' control of that name exists, pb is Nothing and AddHandler fails.
            Dim pb As PictureBox = Controls(Veld.Veld)
            AddHandler pb.MouseDown, Sub(s, ev) DoBoardMouseDown(s, ev)
            AddHandler pb.MouseMove, Sub(s, ev) DoBoardMouseMove(s, ev)
            ' The sender is passed twice because the square being entered is also the target
            ' square.
            AddHandler pb.DragEnter, Sub(s, ev) DoBoardDragEnter(s, ev, s)
            ' DoBoardMouseMove hands the square dragged from to DoDragDrop.
            AddHandler pb.DragDrop, Sub(s, ev) DoBoardDragDrop(s, ev, ev.Data.GetData(GetType(PictureBox)), s)
        Next
        ' The board is reset before the images and the move picture are set, so the start screen
        ' shows the start position with the buttons greyed out.
        ResetBoard()
        pctCurrPlayer.Image = graphics.elephants_grey_75px.Image
        pb_yield_button.Image = graphics.pb_yield_inactive.Image
        pb_draw_button.Image = graphics.pb_draw_inactive.Image
        pb_undo.Image = graphics.pb_rollback_inactive.Image
        SetMovePicture()
        ' All the statements use "if not exists", so running this on every load keeps any saved
        ' games, players, pawns and history already stored.
        ExecuteSQL("create table if not exists SaveGames (ID integer primary key, TIMESTAMP text, GAMESTAGE text, CURRENT_PLAYER integer, TXT_INFO text, DESCRIPTION text);" &
                   "create table if not exists Player (INX integer, GME_ID integer, myAlias text, myTypeOfPlayer text, myColour text);" &
                   "create table if not exists Pawns (INX integer, GME_ID integer, MyCurrentLocation text, MyBaseLocation text, Startposition text, MyPicBoxName text, " &
                   "PlayerInx integer, MyColour text, Animal text, Strength integer, CanMove boolean, ToolTip text);" &
                   "create table if not exists MoveHistory (RecNum integer, GME_ID integer, PlayerInx integer, MoveNumber integer, PawnInx integer, Source text, Destination text, KillCount integer);" &
                   "create table if not exists KilledPawns (RecNum integer, MoveInx integer, GME_ID integer, PawnInx integer, KillingField text);" &
                   "create table if not exists GME_SEQ1 (NEXTVAL integer);")
    End Sub

    Private Sub btn_new_game_Click(sender As Object, e As EventArgs) Handles btn_new_game.Click
        ' The flag is cleared before the dialog opens so a value left by an earlier cancel cannot
        ' block this game; SetUpNewGame runs only if the flag is still False afterwards.
        CancelWasPressed = False
        ChoosePlayers.ShowDialog()
        ' Under Mono a dialog ended with Hide, as Start game does, leaves this window disabled.
        Enabled = True
        If Not CancelWasPressed Then SetUpNewGame()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        SaveGame.ShowDialog()
    End Sub

    Private Sub btn_restore_Click(sender As Object, e As EventArgs) Handles btn_restore.Click
        Restoregame.ShowDialog()
    End Sub

    Private Sub pb_undo_Click(sender As Object, e As EventArgs) Handles pb_undo.Click
        ' While RollBackPossible is False, a click on the inactive undo picture does nothing.
        If RollBackPossible Then Rollback.ShowDialog()
    End Sub

    ''' <summary>
    ''' The player to move gives up; SetGameOver crowns the current player, so the turn passes to
    ''' the winner first.
    ''' </summary>
    Private Sub pb_yield_button_Click(sender As Object, e As EventArgs) Handles pb_yield_button.Click
        ' Outside a running game the yield picture ignores clicks, so no question is asked and
        ' SetGameOver is never reached.
        If GameStage <> "Running" Then Exit Sub
        If MsgBox(PlayerSequence(CurrentPlayer).myAlias & ", do you want to yield?", vbYesNo Or vbQuestion, "Yield") = MsgBoxResult.Yes Then
            ' With two players indexed 0 and 1, this swaps the turn: 0 becomes 1 and 1 becomes 0.
            CurrentPlayer = 1 - CurrentPlayer
            MsgBox(PlayerSequence(CurrentPlayer).myAlias & " wins the game.", vbInformation, "Game Over")
            SetGameOver()
        End If
    End Sub

    Private Sub pb_draw_button_Click(sender As Object, e As EventArgs) Handles pb_draw_button.Click
        If GameStage <> "Running" Then Exit Sub
        If MsgBox("Do you want to end the game in a draw?", vbYesNo Or vbQuestion, "Draw") = MsgBoxResult.Yes Then
            MsgBox("The game ends in a draw.", vbInformation, "Game Over")
            ' The draw passes False, while the yield path relies on the parameter's default.
            SetGameOver(False)
        End If
    End Sub

    Private Sub cmb_ai_level_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_ai_level.SelectedIndexChanged
        ' Index 0 saves "3" and index 1 saves "4", as in ChoosePlayers.
        My.Settings.AI_Level = (cmb_ai_level.SelectedIndex + 3).ToString
        ' Saving at once keeps the chosen level for the next start of the program.
        My.Settings.Save()
    End Sub
End Class
