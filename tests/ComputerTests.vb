''' <summary>
''' Tests the computer opponent. Each runs on the UI thread through Ui.Run after NewHumanGame, with
''' the second player switched to ComputerOpponent where a reply is wanted. A red drop is then
''' answered by Blue within the same call, as the counters checked right after it show. One test
''' drives the search's simulated board directly, and one checks that the strength combo writes the
''' AI_Level setting.
''' </summary>
Public Class ComputerTests
    Private Shared ReadOnly Property Settings As Global.The_Jungle_Game.My.MySettings
        Get
            ' The program's default settings object, the one the combo stores AI_Level in.
            Return Global.The_Jungle_Game.My.MySettings.Default
        End Get
    End Property

    <Fact>
    Sub Blue_answers_Reds_first_move_with_its_opening()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' Blue becomes the computer only after the new game is set up, so the very next
                   ' red drop is answered at once.
                   PlayerSequence(1).myTypeOfPlayer = ComputerOpponent
                   Drop("pb_G07", "pb_F07")
                   ' Pawns(8) starts on C07, so Blue's reply stepped it to C06, counted as Blue's
                   ' first move, and the turn is back with Red at index 0.
                   Assert.Equal("pb_C06", Pawns(8).MyCurrentLocation)
                   Assert.Equal(1, BlueMoveCount)
                   Assert.Equal(0, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub After_the_opening_AnalyseBlue_plays_a_legal_move()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' Index 0 stores AI level 3, as the last test of this class checks.
                   Frm.cmb_ai_level.SelectedIndex = 0
                   PlayerSequence(1).myTypeOfPlayer = ComputerOpponent
                   Drop("pb_G07", "pb_F07")
                   Drop("pb_F07", "pb_E07")
                   Drop("pb_E07", "pb_D07")
                   ' Each of the three red drops was answered, so Blue has made three moves.
                   Assert.Equal(3, BlueMoveCount)
                   ' Red's next move with Blue human for a moment, to keep Blue's routes as
                   ' SwapPlayers leaves them for doBlueMove.
                   PlayerSequence(1).myTypeOfPlayer = HumanOpponent
                   Drop("pb_G01", "pb_F01")
                   ' The routes are copied before the search runs, so the chosen destination can
                   ' be checked against the route its pawn had then.
                   Dim Routes = Pawns.Select(Function(p) p.Route).ToArray()
                   PlayerSequence(1).myTypeOfPlayer = ComputerOpponent
                   Dim watch = Diagnostics.Stopwatch.StartNew()
                   doBlueMove()
                   Console.WriteLine("AnalyseBlue took " & watch.ElapsedMilliseconds & " ms")
                   ' MoveHistoryInx points at the newest move. It must be Blue's fourth, go to a
                   ' square in its pawn's comma-separated route, match that pawn's new location,
                   ' and hand the turn back to Red.
                   Dim Move = MoveHistory(MoveHistoryInx)
                   Assert.Equal(1, Move.PlayerInx)
                   Assert.Equal(4, BlueMoveCount)
                   Assert.Contains(Move.Destination.Name, Routes(Move.PawnInx).Split(","))
                   Assert.Equal(Pawns(Move.PawnInx).MyCurrentLocation, Move.Destination.Name)
                   Assert.Equal(0, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub The_search_builds_its_routes_from_the_simulated_board()
        Ui.Run(Sub()
                   ' The blue tiger steps from C04 to D04 in the search only; from there it jumps
                   ' the river to D01.
                   NewHumanGame()
                   ' Pawns(10) is put on C04 on the real board, and copying the array into
                   ' SimPawns gives the search its starting board.
                   Place(10, "pb_C04")
                   For l As Integer = 0 To Pawns.Length - 1
                       SimPawns(l) = Pawns(l)
                   Next
                   ' The step to D04 happens only in SimPawns, so the D01 jump can come only from
                   ' routes built on the simulated board.
                   SimulateABlueMove("pb_C04", "pb_D04")
                   AnalyseSimPawns("Blue")
                   Assert.Contains("pb_D01", SimPawns(10).Route.Split(","))
               End Sub)
    End Sub

    <Fact>
    Sub The_strength_chosen_in_the_main_window_is_kept_in_the_setting()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' The stored setting is the index plus 3, as a string: index 1 gives "4", index
                   ' 0 gives "3".
                   Frm.cmb_ai_level.SelectedIndex = 1
                   Assert.Equal("4", Settings.AI_Level)
                   Frm.cmb_ai_level.SelectedIndex = 0
                   Assert.Equal("3", Settings.AI_Level)
               End Sub)
    End Sub
End Class
