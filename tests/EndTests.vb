''' <summary>
''' Tests that the yield and draw buttons end the game. Each click opens modal boxes, so the Answer
''' timers are started before the click: "Yes" confirms and "OK" closes the message after it. Yield
''' crowns the other player; draw crowns no one, and once the game is idle neither button opens a
''' box.
''' </summary>
Public Class EndTests
    <Fact>
    Sub Yield_ends_the_game_with_the_other_player_crowned()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' One red move passes the turn to Blue. It is therefore Blue that yields, and
                   ' Red, player 0, that is crowned and shown to move.
                   Drop("pb_G01", "pb_F01")
                   Answer("Yes")
                   Answer("OK")
                   Raise(Frm.pb_yield_button, "OnClick", EventArgs.Empty)
                   Assert.Equal("Idle", GameStage)
                   Assert.Equal(0, CurrentPlayer)
                   Assert.True(Frm.crown.Visible)
                   Assert.Same(Forms.graphics.elephant_red_75px.Image, Frm.pctCurrPlayer.Image)
               End Sub)
    End Sub

    <Fact>
    Sub Draw_ends_the_game_without_a_crown_and_an_idle_click_does_nothing()
        Ui.Run(Sub()
                   NewHumanGame()
                   ' The draw is offered before any move, with Red to move.
                   Answer("Yes")
                   Answer("OK")
                   Raise(Frm.pb_draw_button, "OnClick", EventArgs.Empty)
                   Assert.Equal("Idle", GameStage)
                   Assert.False(Frm.crown.Visible)
                   Assert.Equal("Game Over", Frm.txt_info.Text)
                   ' While idle neither button opens a box.
                   Dim Opened As Boolean = False
                   ' The watch looks every 100 ms for any visible window other than the main one,
                   ' answering No so that a box could not hold the thread.
                   Dim Watch = Later(Function()
                                         Opened = Application.OpenForms.Cast(Of Form)().Any(Function(f) f IsNot Frm AndAlso f.Visible)
                                         If Opened Then Answer("No")
                                         Return Opened
                                     End Function)
                   Raise(Frm.pb_yield_button, "OnClick", EventArgs.Empty)
                   Raise(Frm.pb_draw_button, "OnClick", EventArgs.Empty)
                   ' DoEvents lets pending messages run, a due timer tick among them, before the
                   ' watch is stopped.
                   Application.DoEvents()
                   Watch.Stop()
                   Assert.False(Opened)
                   Assert.Equal("Idle", GameStage)
               End Sub)
    End Sub
End Class
