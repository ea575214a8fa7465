''' <summary>
''' Tests moves, captures, the movement rules, mouse clicks, a win by entering the den, and the
''' new-game dialog. Drop raises DragDrop on the destination square, so a move is booked as in play.
''' Place sets a pawn's location, Tag and power directly and books nothing. AnalyseMe then
''' recomputes one colour's routes, which the asserts read as comma-separated square names. Each
''' test starts from NewHumanGame.
''' </summary>
Public Class PlayTests
    <Fact>
    Sub A_drop_moves_the_pawn_books_the_move_and_passes_the_turn()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' The red elephant, Pawns(0), goes from G01 to F01. Its base name moves into
                   ' F01's Tag and G01 is left empty. The move is booked at index 0 with the label
                   ' text, and the turn passes to Blue, index 1.
                   Drop("pb_G01", "pb_F01")
                   Assert.Same(Forms.graphics.pb_red_elephant.Image, Square("pb_F01").Image)
                   Assert.Equal("pb_red_home0", Square("pb_F01").Tag)
                   Assert.Equal("", Square("pb_G01").Tag)
                   Assert.Null(Square("pb_G01").Image)
                   Assert.Equal("pb_F01", Pawns(0).MyCurrentLocation)
                   Assert.Equal(0, MoveHistoryInx)
                   Assert.Same(Square("pb_G01"), MoveHistory(0).Source)
                   Assert.Same(Square("pb_F01"), MoveHistory(0).Destination)
                   Assert.Equal("Move 1 - G01 to F01", Frm.red_moves.Text)
                   Assert.Equal(1, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub A_capture_cages_the_victim_and_is_booked_on_the_capturing_move()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' The seventh move, at index 6, takes the blue panther, Pawns(11), from D04. It
                   ' is moved into its cage, pb_blue_home3, and the red panther's base name fills
                   ' D04. The kill is counted on the capturing move, not the one before, and the
                   ' newest KilledPawns record names move 6 and pawn 11.
                   PlayToCapture()
                   Assert.Equal("pb_blue_home3", Pawns(11).MyCurrentLocation)
                   Assert.Same(Forms.graphics.pb_blue_panther.Image, Square("pb_blue_home3").Image)
                   Assert.Equal("pb_red_home3", Square("pb_D04").Tag)
                   Assert.Same(Forms.graphics.pb_red_panther.Image, Square("pb_D04").Image)
                   Assert.Equal(6, MoveHistoryInx)
                   Assert.Equal(1, MoveHistory(6).KillCount)
                   Assert.Equal(0, MoveHistory(5).KillCount)
                   Assert.Equal(6, KilledPawns(KilledPawnInx).MoveInx)
                   Assert.Equal(11, KilledPawns(KilledPawnInx).PawnInx)
               End Sub)
    End Sub

    <Fact>
    Sub The_rules_decide_each_pawns_route()
        Ui.Run(Sub()
                   ' Only the rat enters the water: the rat beside it may, the wolf on G03 may not.
                   NewHumanGame()
                   ' Pawns(7) stands on G02 before the water at F02, and the wolf, Pawns(5), on
                   ' G03 is checked against F03.
                   Place(7, "pb_G02")
                   AnalyseMe("Red")
                   Assert.Contains("pb_F02", Pawns(7).Route)
                   Assert.DoesNotContain("pb_F03", Pawns(5).Route)
                   ' The elephant cannot take the rat.
                   Place(15, "pb_F01")
                   AnalyseMe("Red")
                   Assert.DoesNotContain("pb_F01", Pawns(0).Route)
                   ' The rat takes the elephant from land but not from the water.
                   Place(8, "pb_E01")
                   Place(7, "pb_E02")
                   AnalyseMe("Red")
                   Assert.DoesNotContain("pb_E01", Pawns(7).Route)
                   Place(7, "pb_D01")
                   AnalyseMe("Red")
                   Assert.Contains("pb_E01", Pawns(7).Route)

                   ' Lion and tiger jump the river; a rat in the water blocks the jump.
                   NewHumanGame()
                   ' Pawns(2) on G02 should reach C02 across the river, and Pawns(1) on E04 should
                   ' reach E01 and E07 sideways. Pawns(15) on E02 then stands in the river on both
                   ' paths.
                   Place(2, "pb_G02")
                   Place(1, "pb_E04")
                   AnalyseMe("Red")
                   Assert.Contains("pb_C02", Pawns(2).Route)
                   Assert.Contains("pb_E01", Pawns(1).Route)
                   Assert.Contains("pb_E07", Pawns(1).Route)
                   Place(15, "pb_E02")
                   AnalyseMe("Red")
                   Assert.DoesNotContain("pb_C02", Pawns(2).Route)
                   Assert.DoesNotContain("pb_E01", Pawns(1).Route)

                   ' A pawn in an enemy trap has power 0, so the blue cat may take the red dog,
                   ' and it gets its power back when it leaves.
                   NewHumanGame()
                   ' Place calls SetPower, so the red pawn 4 on B04 has power 0 at once, before
                   ' any route is built for the blue pawn 14 beside it on C04.
                   Place(4, "pb_B04")
                   Place(14, "pb_C04")
                   Assert.Equal(0, Pawns(4).Strength)
                   AnalyseMe("Blue")
                   Assert.Contains("pb_B04", Pawns(14).Route)
                   ' The red rat beside it takes no pawn of its own.
                   Place(7, "pb_B03")
                   AnalyseMe("Red")
                   Assert.DoesNotContain("pb_B04", Pawns(7).Route)
                   ' Moving pawn 4 out to B05 gives it power 4 again without a move being booked.
                   Place(4, "pb_B05")
                   Assert.Equal(4, Pawns(4).Strength)

                   ' No pawn enters its own den, the rat neither.
                   Place(4, "pb_H04")
                   Place(7, "pb_I05")
                   AnalyseMe("Red")
                   Assert.DoesNotContain("pb_I04", Pawns(4).Route)
                   Assert.DoesNotContain("pb_I04", Pawns(7).Route)
               End Sub)
    End Sub

    <Fact>
    Sub A_left_click_arms_only_the_movers_pawn_and_a_right_click_shows_the_cell()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' With Red to move, a left press on C07, a blue pawn, does not arm a drag,
                   ' while one on G01, a red pawn, does.
                   Raise(Square("pb_C07"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                   Assert.False(MouseIsDown)
                   Raise(Square("pb_G01"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                   Assert.True(MouseIsDown)
                   ' The flag is cleared by hand so that no drag state carries into the right
                   ' click.
                   MouseIsDown = False
                   ' The timer stops itself only after clicking OK, so a disabled timer shows that
                   ' the right click opened a box.
                   Dim Box = Answer("OK")
                   Raise(Square("pb_G01"), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0))
                   Dim Shown = Not Box.Enabled
                   Box.Stop()
                   Assert.True(Shown)
               End Sub)
    End Sub

    <Fact>
    Sub A_pawn_entering_the_enemy_den_wins()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' Red pawn 4 is put next to the blue den at A04 and dropped into it. The OK
                   ' timer closes the win message, and the game ends idle with Red, player 0,
                   ' crowned.
                   Place(4, "pb_B04")
                   Answer("OK")
                   Drop("pb_B04", "pb_A04")
                   Assert.Equal("Idle", GameStage)
                   Assert.True(Frm.crown.Visible)
                   Assert.Equal(0, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub New_game_takes_the_players_from_ChoosePlayers_and_cancel_keeps_the_board()
        Ui.Run(Sub()
                   NewHumanGame()
                   PlayToCapture()
                   ' ChoosePlayers is modal, so the timer is set before the click. It fills in
                   ' both aliases, sets Blue to index 0, a human as the asserts show, and
                   ' confirms.
                   Later(Function()
                             Dim dlg = Forms.ChoosePlayers
                             If Not dlg.Visible Then Return False
                             dlg.txt_alias_player1.Text = "Ann"
                             dlg.txt_alias_player2.Text = "Bob"
                             dlg.cmb_blue.SelectedIndex = 0
                             dlg.btn_ok.PerformClick()
                             Return True
                         End Function)
                   Frm.btn_new_game.PerformClick()
                   Assert.Equal("Ann", PlayerSequence(0).myAlias)
                   Assert.Equal("Bob", PlayerSequence(1).myAlias)
                   Assert.Equal(HumanOpponent, PlayerSequence(1).myTypeOfPlayer)
                   Assert.Equal("Running", GameStage)
                   Assert.Equal(0, CurrentPlayer)
                   ' The new game drops the history and captures and puts the red panther back on
                   ' G05, which PlayToCapture had moved.
                   Assert.Null(MoveHistory)
                   Assert.Null(KilledPawns)
                   Assert.Equal("pb_red_home3", Square("pb_G05").Tag)

                   Drop("pb_G01", "pb_F01")
                   ' Cancelling in the window that the new-game click opens keeps the board: the
                   ' drop on F01 stays, booked at index 0, with Blue to move.
                   Answer("Cancel")
                   Frm.btn_new_game.PerformClick()
                   Assert.Equal("pb_red_home0", Square("pb_F01").Tag)
                   Assert.Equal(0, MoveHistoryInx)
                   Assert.Equal(1, CurrentPlayer)
               End Sub)
    End Sub
End Class
