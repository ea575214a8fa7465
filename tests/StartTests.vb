''' <summary>
''' Checks a fresh start. Setting the default MainFrm to Nothing makes Frm create a new window.
''' After Show, every pawn stands on its start square with its picture and base name, the stage is
''' still Idle, and the six tables exist in the SQLite database.
''' </summary>
Public Class StartTests
    <Fact>
    Sub Start_puts_the_pawns_on_their_start_squares_and_creates_the_tables()
        Ui.Run(Sub()
                   ' A restart: a new main window and the stage the program starts with.
                   Forms.MainFrm = Nothing
                   GameStage = "Idle"
                   Frm.Show()
                   For Each Pawn As PawnRecord In Pawns
                       Assert.Equal(Pawn.MyCurrentLocation, Pawn.StartPosition.Name)
                       Assert.Same(Frm.Controls(Pawn.MyCurrentLocation), Pawn.StartPosition)
                       Assert.Same(Pawn.MyPicBox.Image, Pawn.StartPosition.Image)
                       Assert.Equal(Pawn.MyBaseLocation, Pawn.StartPosition.Tag)
                   Next
                   ' Sixteen is one non-empty Tag per pawn, so no other square carries a Tag.
                   Assert.Equal(16, Frm.Controls.OfType(Of PictureBox)().Count(Function(pb) pb.Tag <> ""))
                   Assert.Equal("Idle", GameStage)
                   Assert.Equal("6", Get_String("select count(*) from sqlite_master where type = 'table' and name in " &
                                                "('SaveGames', 'Player', 'Pawns', 'MoveHistory', 'KilledPawns', 'GME_SEQ1')"))
               End Sub)
    End Sub
End Class
