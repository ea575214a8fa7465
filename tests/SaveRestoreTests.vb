''' <summary>
''' Tests saving through the SaveGame dialog, restoring through Restoregame and removing a save.
''' Both dialogs are modal, so Save and OnSave start a timer before clicking the main window's
''' button, and the timer fills in and clicks within the dialog. The tests then read the database
''' with Get_String and compare the rebuilt board with the saved one.
''' </summary>
Public Class SaveRestoreTests
    Private Sub Save(description As String)
        Later(Function()
                  Dim dlg = Forms.SaveGame
                  If Not dlg.Visible Then Return False
                  dlg.txt_description.Text = description
                  dlg.btn_save.PerformClick()
                  ' An empty description leaves the dialog open after its message, so Cancel
                  ' closes it.
                  If dlg.Visible Then dlg.btn_cancel.PerformClick()
                  Return True
              End Function)
        Frm.btn_save.PerformClick()
    End Sub

    ''' <summary>Opens Restoregame, chooses the save with this id and clicks the button.</summary>
    Private Sub OnSave(id As String, button As String)
        Dim Listed As Boolean = True
        Later(Function()
                  Dim dlg = Forms.Restoregame
                  If Not dlg.Visible Then Return False
                  ' First throws when no row has this id. Selecting the row runs the handler that
                  ' fills the id box and renames the button, which the next two asserts check.
                  dlg.lv.Items.Cast(Of ListViewItem)().First(Function(it) it.Text = id).Selected = True
                  Assert.Equal(id, dlg.txt_game_id.Text)
                  Assert.Equal("Restore Game " & id, dlg.btn_restore.Text)
                  If button = "remove" Then
                      dlg.btn_remove.PerformClick()
                      ' Removing refills the list, so Listed tells whether the id is still there.
                      Listed = dlg.lv.Items.Cast(Of ListViewItem)().Any(Function(it) it.Text = id)
                      dlg.btn_cancel.PerformClick()
                  Else
                      dlg.btn_restore.PerformClick()
                  End If
                  Return True
              End Function)
        Frm.btn_restore.PerformClick()
        If button = "remove" Then Assert.False(Listed)
    End Sub

    <Fact>
    Sub A_saved_game_with_a_capture_comes_back_on_restore()
        Ui.Run(Sub()
                   NewHumanGame()
                   PlayToCapture()
                   Save("a capture")
                   ' The save just made is read back as the highest ID.
                   Dim Id = Get_String("select max(ID) from SaveGames")
                   Assert.Equal("a capture", Get_String("select DESCRIPTION from SaveGames where ID = " & Id))
                   Dim Saved = Pawns.Select(Function(p) p.MyCurrentLocation).ToArray()
                   ' A new game resets the board, so the checks below show what the restore put
                   ' back.
                   NewHumanGame()
                   OnSave(Id, "restore")
                   Assert.Equal(Saved, Pawns.Select(Function(p) p.MyCurrentLocation).ToArray())
                   For Each Pawn As PawnRecord In Pawns
                       Assert.Same(Pawn.MyPicBox.Image, Square(Pawn.MyCurrentLocation).Image)
                   Next
                   ' D04 holds the red panther's base name, and G05, its start square, is empty
                   ' again.
                   Assert.Equal("pb_red_home3", Square("pb_D04").Tag)
                   Assert.Equal("", Square("pb_G05").Tag)
                   Assert.Equal(6, MoveHistoryInx)
                   Assert.Same(Square("pb_E04"), MoveHistory(6).Source)
                   Assert.Equal(1, MoveHistory(6).KillCount)
                   Assert.Equal(0, KilledPawnInx)
                   Assert.Equal(6, KilledPawns(0).MoveInx)
                   ' Red has made 4 moves and Blue 3; Red's label shows the capture from E04 to
                   ' D04, and Blue is to move.
                   Assert.Equal(4, RedMoveCount)
                   Assert.Equal(3, BlueMoveCount)
                   Assert.Equal("Move 4 - E04 to D04", Frm.red_moves.Text)
                   Assert.Equal(1, CurrentPlayer)
                   Assert.Equal("Running", GameStage)
                   ' Play goes on from the restored position.
                   Drop("pb_C06", "pb_C07")
                   Assert.Equal(0, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub An_empty_description_saves_nothing()
        Ui.Run(Sub()
                   NewHumanGame()
                   Dim Before = Get_String("select count(*) from SaveGames")
                   ' The timer answers the message about the missing description.
                   Answer("OK")
                   Save("")
                   Assert.Equal(Before, Get_String("select count(*) from SaveGames"))
               End Sub)
    End Sub

    <Fact>
    Sub Removing_a_save_takes_it_out_of_the_list()
        Ui.Run(Sub()
                   NewHumanGame()
                   Save("to remove")
                   Dim Id = Get_String("select max(ID) from SaveGames")
                   OnSave(Id, "remove")
                   Assert.Equal("0", Get_String("select count(*) from SaveGames where ID = " & Id))
                   ' The save's pawn rows are gone along with its save record.
                   Assert.Equal("0", Get_String("select count(*) from Pawns where GME_ID = " & Id))
               End Sub)
    End Sub
End Class
