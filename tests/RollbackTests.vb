''' <summary>
''' Tests the Rollback dialog, opened by clicking the main window's undo picture. The dialog is
''' modal, so InRollback first starts a timer that waits for the dialog, runs the test's action
''' inside it and closes it with Exit. An exception from the action is caught there and returned
''' after the click returns, rather than thrown from a timer tick. RollBack uses it to select a row
''' of the move list and click undo, optionally with the restore-point box ticked. Row 0 is the
''' newest move, and row r undoes the newest r+1 moves.
''' </summary>
Public Class RollbackTests
    ''' <summary>Opens Rollback from the main window, runs act in it and gives back what it threw.</summary>
    Private Function InRollback(act As Action) As Exception
        ' The tick runs on the same UI thread, so Failure is set before Raise returns and is read
        ' after it.
        Dim Failure As Exception = Nothing
        Later(Function()
                  Dim dlg = Forms.Rollback
                  If Not dlg.Visible Then Return False
                  Try
                      act()
                  Catch ex As Exception
                      Failure = ex
                  End Try
                  ' Exit is clicked even after a failure, so the modal dialog closes and the click
                  ' on the undo picture can return.
                  dlg.btn_exit.PerformClick()
                  Return True
              End Function)
        Raise(Frm.pb_undo, "OnClick", EventArgs.Empty)
        Return Failure
    End Function

    ''' <summary>Opens Rollback from the main window and rolls back to the move in row.</summary>
    Private Sub RollBack(row As Integer, Optional restorePoint As Boolean = False)
        Dim Failure = InRollback(Sub()
                                     Forms.Rollback.chk_restorepoint.Checked = restorePoint
                                     Forms.Rollback.lv.Items(row).Selected = True
                                     Forms.Rollback.btn_undo.PerformClick()
                                 End Sub)
        ' A failure from inside the dialog is thrown here, so it fails the calling test.
        If Failure IsNot Nothing Then Throw Failure
    End Sub

    <Fact>
    Sub Undoing_the_last_move_puts_the_pawn_back_and_gives_the_turn_back()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' Red's pawn 4 steps from B05 into the trap on B04; the drop itself sets its
                   ' power to 0.
                   Place(4, "pb_B05")
                   Drop("pb_B05", "pb_B04")
                   Assert.Equal(0, Pawns(4).Strength)
                   Drop("pb_C07", "pb_C06")
                   ' Row 0 is Blue's C07 to C06. Undoing it puts pawn 8 back, returns the turn to
                   ' Blue and sets Blue's count to 0.
                   RollBack(0)
                   Assert.Equal("pb_blue_home0", Square("pb_C07").Tag)
                   Assert.Equal("", Square("pb_C06").Tag)
                   Assert.Equal("pb_C07", Pawns(8).MyCurrentLocation)
                   Assert.Equal(1, CurrentPlayer)
                   Assert.Equal(0, BlueMoveCount)
                   ' A second opening lists the history as it is now: one move, out of the trap.
                   RollBack(0)
                   Assert.Equal("pb_red_home4", Square("pb_B05").Tag)
                   ' Undoing the step into the trap restores power 4. With every move undone,
                   ' MoveHistory is Nothing, Red is to move and Red's count is 0.
                   Assert.Equal(4, Pawns(4).Strength)
                   Assert.Null(MoveHistory)
                   Assert.Equal(0, CurrentPlayer)
                   Assert.Equal(0, RedMoveCount)
               End Sub)
    End Sub

    <Fact>
    Sub Undoing_a_capture_brings_the_captured_pawn_back()
        Ui.Run(Sub()
                   NewHumanGame()
                   PlayToCapture()
                   ' After PlayToCapture's seven moves, index 7 moves the blue pawn from C05 to
                   ' C04, and index 8 has the red panther take it from D04.
                   Drop("pb_C05", "pb_C04")
                   Drop("pb_D04", "pb_C04")
                   ' Undo the second capture, take the wolf again, then undo back to the first.
                   RollBack(0)
                   Assert.Equal("pb_blue_home5", Square("pb_C04").Tag)
                   Drop("pb_D04", "pb_C04")
                   ' The capture is booked again as move 8, beside the first capture's record.
                   Assert.Equal(2, KilledPawns.Length)
                   Assert.Equal(8, KilledPawns(KilledPawnInx).MoveInx)
                   ' Row 2 is move 6, so moves 8, 7 and 6 are undone. Both captures are reversed,
                   ' both panthers return to D04 and E04, KilledPawns empties and Red is to move
                   ' again.
                   RollBack(2)
                   Assert.Equal("pb_D04", Pawns(11).MyCurrentLocation)
                   Assert.Equal("pb_blue_home3", Square("pb_D04").Tag)
                   Assert.Same(Forms.graphics.pb_blue_panther.Image, Square("pb_D04").Image)
                   Assert.Null(Square("pb_blue_home3").Image)
                   Assert.Equal("pb_red_home3", Square("pb_E04").Tag)
                   Assert.Null(KilledPawns)
                   Assert.Equal(0, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub Undo_with_nothing_selected_reports_its_error_and_an_arrow_key_on_an_empty_list_does_nothing()
        Ui.Run(Sub()
                   NewHumanGame()
                   Drop("pb_G01", "pb_F01")
                   ' With the debug log on, the error dump must not fail on its own.
                   LogDir = IO.Path.Combine(Environment.CurrentDirectory, "log")
                   DebugLogFile = IO.Path.Combine(LogDir, "debug.log")
                   Debugrun = True
                   Dim Box As Timer = Nothing
                   Dim Failure As Exception
                   Try
                       Failure = InRollback(Sub()
                                                ' The row is cleared inside the open dialog, and the
                                                ' timer for the error box is started just before
                                                ' undo is clicked.
                                                Forms.Rollback.lv.SelectedItems.Clear()
                                                Box = Answer("OK")
                                                Forms.Rollback.btn_undo.PerformClick()
                                            End Sub)
                   Finally
                       ' Debugrun is reset in Finally because every test shares this thread, and
                       ' later ones must not run with the debug log on.
                       Debugrun = False
                   End Try
                   Dim Shown = Not Box.Enabled
                   Box.Stop()
                   ' No exception escaped, the box was shown, and the drop on F01 is still on the
                   ' board.
                   Assert.Null(Failure)
                   Assert.True(Shown)
                   Assert.Equal("pb_red_home0", Square("pb_F01").Tag)
                   ' Once all is rolled back the list is empty, and an arrow key finds nothing.
                   RollBack(0)
                   ' A Down key on the emptied list throws nothing out of the dialog.
                   Assert.Null(InRollback(Sub() Raise(Forms.Rollback.lv, "OnKeyUp", New KeyEventArgs(Keys.Down))))
               End Sub)
    End Sub

    <Fact>
    Sub A_ticked_restore_point_saves_the_game_first()
        Ui.Run(Sub()
                   NewHumanGame()
                   Drop("pb_G01", "pb_F01")
                   ' Restore points are counted against the rows there before the undo.
                   Dim Before = Get_String("select count(*) from SaveGames")
                   RollBack(0, True)
                   Dim Id = Get_String("select max(ID) from SaveGames")
                   ' A ticked restore point adds one save with 2 player rows and 16 pawn rows. It
                   ' keeps pawn 0 on F01, the position before the undo, and the undo still runs.
                   Assert.Equal(CInt(Before) + 1, CInt(Get_String("select count(*) from SaveGames")))
                   Assert.Equal("2", Get_String("select count(*) from Player where GME_ID = " & Id))
                   Assert.Equal("16", Get_String("select count(*) from Pawns where GME_ID = " & Id))
                   Assert.Equal("pb_F01", Get_String("select MyCurrentLocation from Pawns where INX = 0 and GME_ID = " & Id))
                   Assert.Null(MoveHistory)
               End Sub)
    End Sub
End Class
