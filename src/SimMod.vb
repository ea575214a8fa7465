''' <summary>
''' Chooses Blue's computer moves with a depth-limited minimax search that uses cut-offs, runs it
''' over a simulated copy of the pieces, and also places fixed board set-ups. AnalyseBlue loads
''' SimPawns from Pawns and calls AnalyseRedMovesLevel2, which calls AnalyseBlueMovesLevel3; unless
''' AI_Level is "3", that in turn calls AnalyseRedMovesLevel4, and the last level scores positions
''' with Value4Blue. Every level applies a move with a Simulate routine, rebuilds all Route strings
''' with AnalyseSimPawns, searches deeper, then undoes the move with the matching Reverse routine
''' and rebuilds the routes again, because each level has only one undo record. Legal moves come
''' from SimMove2FieldAllowed and SimDoWaterJumpers, and neighbour data comes from
''' Get_SimAangrenzend, which reads whether a square is occupied from the Tag of its PictureBox on
''' MainFrm. The module-level bounds CurrenLevel1MAX, CurrenLevel2MIN and CurrenLevel3MAX are shared
''' across levels and let deeper levels stop early.
''' </summary>
Module SimMod
    ''' <summary>
    ''' Shows a notice, logs and clears the status, then plays the SimLevel1 entry selected by i
    ''' through DoBoardDragDrop, looking up the squares the same way as the analysed branch of
    ''' doBlueMove. No search runs here, so SimLevel1 holds whatever the last Blue analysis left in
    ''' it, and i keeps its default of 0.
    ''' </summary>
    Public Sub doRedMove()
        MsgBox("Red Player has no AI component")
        Dim i As Integer
        Dim PawnObj As PictureBox = Nothing
        Dim VeldObj As PictureBox = Nothing

        MainFrm.Cursor = Cursors.AppStarting
        ' DoEvents lets the form repaint the log line and cursor before work continues on the UI
        ' thread.
        Log("Analysing Red Position...")
        Application.DoEvents()
        LeegStatus()

        MainFrm.Cursor = Cursors.Default
        ' The source square comes from the Pawns record named by SimLevel1(i).Inx and the
        ' destination from the Zet string. Both are found in MainFrm.Controls by name, so they
        ' must match PictureBox names such as pb_C06.
        VeldObj = MainFrm.Controls(Pawns(SimLevel1(i).Inx).MyCurrentLocation)
        PawnObj = MainFrm.Controls(SimLevel1(i).Zet)
        ' The destination control is passed first and the source square third, the same order
        ' doBlueMove uses in every branch.
        DoBoardDragDrop(PawnObj, Nothing, VeldObj, PawnObj)
    End Sub


    ''' <summary>
    ''' Plays one Blue move chosen by BlueMoveCount: counts 0, 1 and 2 play fixed squares, and any
    ''' other count runs AnalyseBlue and plays the best entry it reports. Every branch passes the
    ''' destination control first and the source square third to DoBoardDragDrop, and the cursor is
    ''' reset afterwards.
    ''' </summary>
    Public Sub doBlueMove()
        Dim i As Integer
        Dim PawnObj As PictureBox = Nothing
        Dim VeldObj As PictureBox = Nothing
        MainFrm.Cursor = Cursors.AppStarting
        Select Case BlueMoveCount
            ' First Blue move, pb_C07 to pb_C06. DoEvents shows the log line first, then the UI
            ' thread is blocked for 1000 ms before the move is played.
            Case Is = 0
                Log("Performing preferred initial move...")
                Application.DoEvents()
                Threading.Thread.Sleep(1000)
                i = 8
                VeldObj = MainFrm.pb_C07
                PawnObj = MainFrm.pb_C06
                DoBoardDragDrop(PawnObj, Nothing, VeldObj, PawnObj)
            ' Second Blue move, pb_C05 to pb_B05. As with the other fixed moves, it is played
            ' without consulting SimMove2FieldAllowed, so it needs a Blue piece on pb_C05 and a
            ' legal target when this count is reached.
            Case Is = 1
                Log("Performing preferred initial move...")
                Application.DoEvents()
                Threading.Thread.Sleep(1000)
                i = 13
                VeldObj = MainFrm.pb_C05
                PawnObj = MainFrm.pb_B05
                DoBoardDragDrop(PawnObj, Nothing, VeldObj, PawnObj)
            ' Third Blue move, pb_B02 to pb_B03, played the same way as the other two.
            Case Is = 2
                Log("Performing preferred initial move...")
                Application.DoEvents()
                Threading.Thread.Sleep(1000)
                i = 12
                VeldObj = MainFrm.pb_B02
                PawnObj = MainFrm.pb_B03
                DoBoardDragDrop(PawnObj, Nothing, VeldObj, PawnObj)
            Case Else
                ' With AI_Level "3" the search ends after Blue's second move and
                ' AnalyseBlueMovesLevel3 scores with Value4Blue directly. Any other value adds the
                ' AnalyseRedMovesLevel4 level, which is why the log message differs.
                If My.Settings.AI_Level = "3" Then
                    Log("Quickly Analysing Blue Position...")
                Else
                    Log("Deep Thought Analysing Blue Position...")
                End If
                Application.DoEvents()
                ' AnalyseBlue writes the index of the best SimLevel1 entry into i. That entry's
                ' Inx is also a valid index into Pawns, because AnalyseBlue loads SimPawns from
                ' Pawns element by element in the same order.
                AnalyseBlue(i)
                VeldObj = MainFrm.Controls(Pawns(SimLevel1(i).Inx).MyCurrentLocation)
                PawnObj = MainFrm.Controls(SimLevel1(i).Zet)
                DoBoardDragDrop(PawnObj, Nothing, VeldObj, PawnObj)
        End Select
        MainFrm.Cursor = Cursors.Default
        LeegStatus() 'althans als begincode dat niet al heeft gedaan
    End Sub

    ''' <summary>
    ''' Places pawn 6 on pb_I02 and pawn 8 on pb_H03. Each placement takes three steps: MoveFromA2B
    ''' moves the picture, the base location name is stored in the target's Tag, and the square is
    ''' stored in MyCurrentLocation. Get_SimAangrenzend treats a square as occupied by its Tag, and
    ''' SimPawns carries MyCurrentLocation, so the search only sees the piece if all three steps are
    ''' done.
    ''' </summary>
    Public Sub AfbTest()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing
        ' The source is looked up from MyBaseLocation, not MyCurrentLocation, so every Afb routine
        ' expects the pawns it places to still be on their base squares.
        FromObj = MainFrm.Controls(Pawns(6).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_I02")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(6).MyBaseLocation
        Pawns(6).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_H03")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name
    End Sub
    ''' <summary>
    ''' Places pawn 15 on pb_C01, 8 on pb_C06, 14 on pb_C05, 10 on pb_D01, 7 on pb_F07, 0 on pb_F01
    ''' and 1 on pb_G05, using the same three-step pattern as AfbTest. Afb1 to Afb8 are variations
    ''' of this layout.
    ''' </summary>
    Public Sub Afb0()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing
        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(14).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(14).MyBaseLocation
        Pawns(14).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F07")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_G05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub

    ''' <summary>
    ''' Same layout as Afb0 except that pawn 14 is not placed and pawn 1 goes to pb_C05, the square
    ''' pawn 14 takes in Afb0.
    ''' </summary>
    Public Sub Afb1()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing

        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F07")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub

    ''' <summary>
    ''' Same layout as Afb0 except that pawn 7 stands on pb_F06 instead of pb_F07.
    ''' </summary>
    Public Sub Afb2()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing
        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(14).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(14).MyBaseLocation
        Pawns(14).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_G05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub

    ''' <summary>
    ''' Same layout as Afb0 except that pawn 0 stands on pb_E01 instead of pb_F01.
    ''' </summary>
    Public Sub Afb3()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing

        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(14).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(14).MyBaseLocation
        Pawns(14).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F07")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_E01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_G05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub
    ''' <summary>
    ''' Same layout as Afb1 except that pawn 10 stands on pb_D04 instead of pb_D01.
    ''' </summary>
    Public Sub Afb4()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing

        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D04")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F07")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub
    ''' <summary>
    ''' Places only five pawns: 15 on pb_C01, 8 on pb_C05, 10 on pb_D01, 7 on pb_F07 and 0 on
    ''' pb_F01. Pawns 14 and 1 are not moved.
    ''' </summary>
    Public Sub Afb5()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing

        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F07")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
    End Sub
    ''' <summary>
    ''' Same layout as Afb0 except that pawn 10 stands on pb_E01 and pawn 7 on pb_F06.
    ''' </summary>
    Public Sub Afb6()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing

        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(14).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(14).MyBaseLocation
        Pawns(14).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_E01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_G05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub
    ''' <summary>
    ''' Same layout as Afb0 except that pawn 14 stands on pb_C04 and pawn 7 on pb_F06.
    ''' </summary>
    Public Sub Afb7()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing

        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(14).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C04")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(14).MyBaseLocation
        Pawns(14).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_G05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub
    ''' <summary>
    ''' Same layout as Afb0 except that pawn 10 stands on pb_D04 and pawn 0 on pb_E01.
    ''' </summary>
    Public Sub Afb8()
        Dim FromObj As PictureBox = Nothing
        Dim ToObj As PictureBox = Nothing

        FromObj = MainFrm.Controls(Pawns(15).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(15).MyBaseLocation
        Pawns(15).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(8).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C06")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(8).MyBaseLocation
        Pawns(8).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(14).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_C05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(14).MyBaseLocation
        Pawns(14).MyCurrentLocation = ToObj.Name

        FromObj = MainFrm.Controls(Pawns(10).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_D04")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(10).MyBaseLocation
        Pawns(10).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(7).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_F07")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(7).MyBaseLocation
        Pawns(7).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(0).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_E01")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(0).MyBaseLocation
        Pawns(0).MyCurrentLocation = ToObj.Name
        FromObj = MainFrm.Controls(Pawns(1).MyBaseLocation)
        ToObj = MainFrm.Controls("pb_G05")
        MoveFromA2B(FromObj, ToObj)
        ToObj.Tag = Pawns(1).MyBaseLocation
        Pawns(1).MyCurrentLocation = ToObj.Name
    End Sub
    ''' <summary>
    ''' Scores one simulated piece as a fixed value for its animal plus a positional value looked up
    ''' by square in that animal's table. For example, a Tiger whose table gives 12 for its square
    ''' scores 800 + 12 = 812. Rat and Panther share the base of 500, and an animal name outside the
    ''' list scores 0. Value4Blue and Value4Red add these scores up for each side.
    ''' </summary>
    Public Function SimMiniMaxCellValue(ByVal i As Integer) As Integer
        'id iss array index sim pawn array
        Dim Z As Integer = 0 'natuur risico op Rattentil zetten

        Dim zetzoekt As String = SimPawns(i).MyCurrentLocation
        ' For pieces with index 8 and above, the square is first translated through Opposite, so
        ' one table per animal serves both index ranges; indices 0 to 7 use their square directly.
        If i >= 8 Then 'kijk waar speler zonder pion tegenover staat
            zetzoekt = Opposite.item(zetzoekt)
        End If

        Select Case SimPawns(i).Animal

            Case Is = "Rat"
                Z = 500 + Rat.Item(zetzoekt)
            Case Is = "Cat"
                Z = 200 + Cat.Item(zetzoekt)
            Case Is = "Wolf"
                Z = 300 + Wolf.Item(zetzoekt)
            Case Is = "Dog"
                Z = 400 + Dog.Item(zetzoekt)
            Case Is = "Panther"
                Z = 500 + Panther.Item(zetzoekt)
            Case Is = "Tiger"
                Z = 800 + Tiger.Item(zetzoekt)
            Case Is = "Lion"
                Z = 900 + Lion.Item(zetzoekt)
            Case Is = "Elephant"
                Z = 1000 + Elephant.Item(zetzoekt)

        End Select

        Return Z
    End Function

    ''' <summary>
    ''' Static evaluation used by the search: the sum of SimMiniMaxCellValue over Blue pieces minus
    ''' the sum over Red pieces. For example, Blue totalling 3120 and Red 2810 gives 310; a positive
    ''' result favours Blue. Blue levels maximise this value and Red levels minimise it.
    ''' </summary>
    Public Function Value4Blue() As Integer
        Dim TotRedDamage As Integer = 0
        Dim TotBlueDamage As Integer = 0
        For i As Integer = 0 To SimPawns.Length - 1
            'als inplay
            If InStr(SimPawns(i).MyCurrentLocation, "home") = 0 Then
                Select Case SimPawns(i).MyColor
                    Case Is = "Red"

                        TotRedDamage += SimMiniMaxCellValue(i)
                    Case Is = "Blue"
                        TotBlueDamage += SimMiniMaxCellValue(i)
                End Select
            End If
        Next
        Return TotBlueDamage - TotRedDamage
    End Function
    ''' <summary>
    ''' Mirror of Value4Blue with the sign reversed, so for the same position the result is the
    ''' negative of Value4Blue.
    ''' </summary>
    Public Function Value4Red() As Integer
        Dim TotRedDamage As Integer = 0
        Dim TotBlueDamage As Integer = 0
        For i As Integer = 0 To SimPawns.Length - 1
            'als inplay
            If InStr(SimPawns(i).MyCurrentLocation, "home") = 0 Then
                Select Case SimPawns(i).MyColor
                    Case Is = "Red"

                        TotRedDamage += SimMiniMaxCellValue(i)
                    Case Is = "Blue"
                        TotBlueDamage += SimMiniMaxCellValue(i)
                End Select
            End If
        Next
        Return TotRedDamage - TotBlueDamage
    End Function
    ''' <summary>
    ''' Appends one destination to the pawn's comma-separated Route and marks the pawn as able to
    ''' move. The search counts moves as the Route length without commas divided by 6, so each
    ''' destination must be a six-character square name such as pb_C05. SideCanMove relies on the
    ''' CanMove flag set here.
    ''' </summary>
    Public Sub Add2SimRoute(ByVal Inx As Integer, ByVal Destination As String)
        If SimPawns(Inx).Route.Length = 0 Then
            SimPawns(Inx).Route = Destination
        Else
            SimPawns(Inx).Route = SimPawns(Inx).Route & "," & Destination
        End If
        SimPawns(Inx).CanMove = True
    End Sub
    ''' <summary>
    ''' Decides whether simulated pawn PawnInx may step onto Destination. The occupant is found by
    ''' scanning SimPawns, then the tests run in order: Red may never enter pb_I04 and Blue never
    ''' pb_A04; an empty land square is allowed; an empty water square is allowed only for a Rat; an
    ''' occupied square is judged by the branches below.
    ''' </summary>
    Public Function SimMove2FieldAllowed(ByVal PawnInx As Integer, ByVal Destination As String) As Boolean
        ' check if a Pawn can move from its' current location to Destination
        ' called by all SimSetAll routines, so no need to check for the same
        Dim ok As Boolean = False

        Dim inx As Integer = -1
        Dim OurTeamColor As String = SimPawns(PawnInx).MyColor
        Dim EnemyTeamColor As String
        If OurTeamColor = "Red" Then
            EnemyTeamColor = "Blue"
        Else
            EnemyTeamColor = "Red"
        End If
        ' There is no Exit For, so if two records report the same location, the highest index is
        ' taken as the occupant.
        For i As Integer = 0 To SimPawns.Length - 1
            If SimPawns(i).MyCurrentLocation = Destination Then
                inx = i
            End If
        Next

        If Destination = "pb_I04" And SimPawns(PawnInx).MyColor = "Red" Then
            ok = False
        ElseIf Destination = "pb_A04" And SimPawns(PawnInx).MyColor = "Blue" Then
            ok = False
        ElseIf inx = -1 And InStr(Watervelden, Destination) = 0 Then
            ok = True
        ElseIf inx = -1 And InStr(Watervelden, Destination) <> 0 And SimPawns(PawnInx).Animal = "Rat" Then
            ok = True
        ElseIf inx <> -1 Then
            'dan van eigen team
            If SimPawns(inx).MyColor = OurTeamColor Then
                ' An own piece on the destination always refuses the move. The remaining tests run
                ' in order, and the order matters: the Rat-attacks-Elephant and
                ' Elephant-attacks-Rat cases must come before the plain strength test. Otherwise
                ' Elephant 8 >= Rat 1 would let the Elephant capture, and Rat 1 < Elephant 8 would
                ' stop the Rat.
                ok = False
            ElseIf SimPawns(PawnInx).Animal = "Rat" And (InStr(Watervelden, SimPawns(PawnInx).MyCurrentLocation) = 0 And SimPawns(inx).Animal = "Elephant") Then
                '‘from land to water check
                ok = True
            ElseIf SimPawns(PawnInx).Animal <> "Rat" And (InStr(Watervelden, Destination) <> 0) Then '‘not allowed to move beasts to water
                ' A non-Rat may not take a piece standing in water. A Rat that starts in water and
                ' targets an Elephant misses the first capture branch and falls through to the
                ' strength test, where 1 >= 8 fails, so that move is refused.
                ok = False
            ElseIf SimPawns(PawnInx).Animal = "Elephant" And SimPawns(inx).Animal = "Rat" Then
                '‘ elephant can not kill a rat
                ok = False
            ElseIf SimPawns(PawnInx).Strength >= SimPawns(inx).Strength Then
                'vijand != mijn team, mag ik op z'n veld zetten?
                ok = True
            End If

        End If

        ' If no branch matches, for example when a weaker piece attacks a stronger one, ok stays
        ' False. The strength compared is the stored Strength, which SimSetPower sets to 0 on its
        ' trap squares, so any attacker passes the test (x >= 0) against a piece standing there.
        Return ok
    End Function


    ''' <summary>
    ''' Flags pawn i as exposed. It gathers the squares next to the pawn's current simulated
    ''' location with Get_SimAangrenzend2 and returns True if any enemy neighbour is at least as
    ''' strong as Pawns(i), or if the pawn is an Elephant and an enemy Rat stands next to it on
    ''' land. The neighbour data and the strength compared come from Pawns.
    ''' </summary>
    Public Function DestinationIsSuicide(ByVal i As Integer, ByVal Destination As String) As Boolean
        Dim IsSuicide As Boolean = False

        Dim EnemyTeamColor As String = ""
        If SimPawns(i).MyColor = "Red" Then
            EnemyTeamColor = "Blue"
        Else
            EnemyTeamColor = "Red"
        End If
        Get_SimAangrenzend2(SimPawns(i).MyCurrentLocation)
        For Each Neighbour In SimAangrenzend2
            ' Empty neighbours have Kleur set to an empty string and never match the enemy colour.
            ' A neighbour at strength 0 on a trap square only triggers this test when pawn i is
            ' also at 0.
            If Neighbour.Kleur = EnemyTeamColor And Neighbour.Strength >= Pawns(i).Strength Then
                IsSuicide = True
            End If
            ' And and AndAlso have equal precedence and group left to right, so the SimPawns
            ' lookup runs only after the colour and animal tests pass. An empty neighbour, whose
            ' PawnInx is -1, therefore never reaches it.
            If Neighbour.Kleur = EnemyTeamColor And Neighbour.Animal = "Rat" And Pawns(i).Animal = "Elephant" AndAlso InStr(Watervelden, SimPawns(Neighbour.PawnInx).MyCurrentLocation) = 0 Then
                IsSuicide = True
            End If
        Next

        Return IsSuicide
    End Function

    ''' <summary>
    ''' Rebuilds Route and CanMove for every piece of colour Kleur from the current SimPawns. Routes
    ''' are cleared for all pieces of that colour first, so a piece whose location contains "home"
    ''' ends with an empty Route and CanMove False. Each remaining piece gets its one-step moves
    ''' from Get_SimAangrenzend, then Lions and Tigers add their jumps. The search calls this for
    ''' both colours after every simulated move and every reversal, because the next level iterates
    ''' over these Route strings.
    ''' </summary>
    Public Sub AnalyseSimPawns(ByVal Kleur As String)
        Dim OpposingColor As String = ""
        Select Case Kleur
            Case "Red"
                OpposingColor = "Blue"
            Case Else
                OpposingColor = "Red"
        End Select
        ' empty routes
        For i As Integer = 0 To SimPawns.Length - 1
            If SimPawns(i).MyColor = Kleur Then
                SimPawns(i).Route = ""
                SimPawns(i).CanMove = False
            End If
        Next
        For i As Integer = 0 To SimPawns.Length - 1
            'als inplay 
            If SimPawns(i).MyColor = Kleur And InStr(SimPawns(i).MyCurrentLocation, "home") = 0 Then
                Get_SimAangrenzend(SimPawns(i).MyCurrentLocation)

                ' SimAangrenzend is rebuilt for each piece, so it is only valid inside this loop,
                ' before the next Get_SimAangrenzend call.
                For Each Neighbour In SimAangrenzend
                    Select Case SimPawns(i).Animal
                        Case Is = "Rat"
                            ' A Rat in water takes a neighbour whose Tag is empty or that holds a
                            ' Rat, without consulting SimMove2FieldAllowed. From water it
                            ' therefore steps only onto empty squares or squares holding a Rat.
                            If InStr(Watervelden, SimPawns(i).MyCurrentLocation) <> 0 Then
                                '‘ first route setting else block: rat in water only move to land, not attack enemy animal
                                If Neighbour.Animal = "Rat" Or Neighbour.Tag = "" Then    '‘ Rat can move to land cell if it is not attacking enemy
                                    Add2SimRoute(i, Neighbour.Veld.Name)
                                End If
                            Else
                                ' rat on land : can move to land if not attacking an enemy animal,can move to water five if it is alowed to move
                                ' and it is not attacking an enemy animal with a higher strength than the Rat or walking to the enemy home
                                If InStr(Watervelden, SimPawns(i).MyCurrentLocation) = 0 AndAlso (SimPawns(i).Strength >= Neighbour.Strength Or Neighbour.Tag = "" Or (Neighbour.Animal = "Elephant" And Neighbour.Kleur = OpposingColor)) AndAlso SimMove2FieldAllowed(i, Neighbour.Veld.Name) Then
                                    ' An empty neighbour has Strength -1, so for a Rat on land the
                                    ' strength test also admits empty squares, including water
                                    ' squares. An enemy Elephant is admitted even though its
                                    ' strength is higher. SimMove2FieldAllowed refuses its own den
                                    ' and its own pieces.
                                    Add2SimRoute(i, Neighbour.Veld.Name)
                                End If
                            End If
                        Case Else
                            'first route setting else block: alles behalve Rat: movement of all other animals allowed unless destination is enemy animal with equal or higher power
                            'Move destination allowed
                            If SimMove2FieldAllowed(i, Neighbour.Veld.Name) Then
                                Add2SimRoute(i, Neighbour.Veld.Name)
                            End If


                    End Select
                Next

                ' route for waterjumpers
                Select Case SimPawns(i).Animal
                    ' Only Lions and Tigers jump; SimDoWaterJumpers appends those destinations to
                    ' the same Route, after the one-step moves.
                    Case Is = "Lion", "Tiger"
                        SimDoWaterJumpers(i)
                End Select

            End If
        Next

    End Sub
    ''' <summary>
    ''' Adds a Lion or Tiger's jump across water to its Route when it stands on a take-off square.
    ''' Horizontal jumps join the pb_G and pb_C squares numbered 02, 03, 05 and 06, crossing the F,
    ''' E and D squares. Vertical jumps run from the 01 and 07 squares of D, E and F to the 04
    ''' square of the same letter, and from a 04 square back to 01 only. A jump is added only if
    ''' SimMove2FieldAllowed accepts the landing square and the checked piece is not on a crossed
    ''' square.
    ''' </summary>
    Private Sub SimDoWaterJumpers(ByVal i As Integer)
        'id  = SimPawn array id for tiger or lion
        Dim ImmunRatInx As Integer
        ' A Red jumper checks SimPawns(15) and a Blue jumper checks SimPawns(7); any other colour
        ' leaves ImmunRatInx at 0.
        Select Case SimPawns(i).MyColor
            Case Is = "Red"
                ImmunRatInx = 15 'tegenstander
            Case Is = "Blue"
                ImmunRatInx = 7
        End Select

        Select Case SimPawns(i).MyCurrentLocation
            Case Is = "pb_G02"
                '--------------------------
                ' WATERJUMP 1
                '-------------------------
                ' tiger kan naar C02 springen,
                ' maar alleen als geen eigen vos tussengevoegd
                If SimMove2FieldAllowed(i, "pb_C02") Then
                    ' InStr tests whether the checked piece's location occurs in the list of
                    ' crossed squares. With it on pb_E02, InStr returns 9 and the jump is not
                    ' added; with it on pb_A02 the result is 0 and the jump is allowed.
                    If InStr("pb_F02, pb_E02,pb_D02", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_C02")
                    End If
                End If
            Case Is = "pb_G03"
                '--------------------------
                ' WATERJUMP 2
                '-------------------------
                ' tiger kan naar C03 springen,
                ' maar alleen als geen eigen vos tussengevoegd
                If SimMove2FieldAllowed(i, "pb_C03") Then
                    If InStr("pb_F03, pb_E03,pb_D03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_C03")
                    End If
                End If
            Case Is = "pb_G05"
                '--------------------------
                ' WATERJUMP 3
                '-------------------------
                ' tiger kan naar C05 springen,
                ' maar alleen als geen eigen vos tussengevoegd
                If SimMove2FieldAllowed(i, "pb_C05") Then
                    If InStr("pb_F05, pb_E05,pb_D05", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_C05")
                    End If
                End If
            Case Is = "pb_G06"
                '--------------------------
                ' WATERJUMP 4
                '-------------------------
                ' tiger kan naar C06 springen,
                ' maar alleen als geen eigen vos tussengevoegd
                If SimMove2FieldAllowed(i, "pb_C06") Then
                    If InStr("pb_F06, pb_E06,pb_D06", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_C06")
                    End If
                End If
            ' The jumps back from pb_C reverse the four horizontal jumps and check the same
            ' crossed squares.
            Case Is = "pb_C02"
                '----------------------------------
                ' WATERJUMP BACK 1 
                '----------------------------------
                If SimMove2FieldAllowed(i, "pb_G02") Then
                    If InStr("pb_F02, pb_E02,pb_D02", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_G02")
                    End If
                End If
            Case Is = "pb_C03"
                '----------------------------------
                ' WATERJUMP BACK 2
                '----------------------------------
                If SimMove2FieldAllowed(i, "pb_G03") Then
                    If InStr("pb_F03, pb_E03,pb_D03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_G03")
                    End If
                End If
            Case Is = "pb_C05"
                '----------------------------------
                ' WATERJUMP BACK 3
                '----------------------------------
                If SimMove2FieldAllowed(i, "pb_G05") Then
                    If InStr("pb_F05, pb_E05,pb_D05", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_G05")
                    End If
                End If
            Case Is = "pb_C06"
                '----------------------------------
                ' WATERJUMP BACK 4
                '----------------------------------
                If SimMove2FieldAllowed(i, "pb_G06") Then
                    If InStr("pb_F06, pb_E06,pb_D06", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_G06")
                    End If
                End If
            ' Vertical jumps cross two squares, and each side has its own pair: pb_D01 checks
            ' pb_D02 and pb_D03, while pb_D07 checks pb_D05 and pb_D06.
            Case Is = "pb_D01"
                '-----------------------------------
                ' UP
                '-----------------------------------
                If SimMove2FieldAllowed(i, "pb_D04") Then
                    If InStr("pb_D02,pb_D03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_D04")
                    End If
                End If

            Case Is = "pb_E01"
                '----------------------------------
                ' DOWN 
                ' WATERJUMP DOWN
                '----------------------------------
                If SimMove2FieldAllowed(i, "pb_E04") Then
                    If InStr("pb_E02,pb_E03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_E04")
                    End If
                End If
            Case Is = "pb_F01"
                '-----------------------------------
                ' WATERJUMP up
                '-----------------------------------
                If SimMove2FieldAllowed(i, "pb_F04") Then
                    If InStr("pb_F02,pb_F03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_F04")
                    End If
                End If
            ' From a 04 square the only jump added is back to the 01 square with the same letter.
            Case Is = "pb_D04"
                '-----------------------------------
                ' UP
                '-----------------------------------
                If SimMove2FieldAllowed(i, "pb_D01") Then
                    If InStr("pb_D02,pb_D03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_D01")
                    End If
                End If

            Case Is = "pb_E04"
                '----------------------------------
                ' DOWN 
                ' WATERJUMP DOWN
                '----------------------------------
                If SimMove2FieldAllowed(i, "pb_E01") Then
                    If InStr("pb_E02,pb_E03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_E01")
                    End If
                End If
            Case Is = "pb_F04"
                '-----------------------------------
                ' WATERJUMP up
                '-----------------------------------
                If SimMove2FieldAllowed(i, "pb_F01") Then
                    If InStr("pb_F02,pb_F03", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_F01")
                    End If
                End If
            Case Is = "pb_D07"
                '-----------------------------------
                ' UP
                '-----------------------------------
                If SimMove2FieldAllowed(i, "pb_D04") Then
                    If InStr("pb_D05,pb_D06", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_D04")
                    End If
                End If

            Case Is = "pb_E07"
                '----------------------------------
                ' DOWN 
                ' WATERJUMP DOWN
                '----------------------------------
                If SimMove2FieldAllowed(i, "pb_E04") Then
                    If InStr("pb_E05,pb_E06", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_E04")
                    End If
                End If
            Case Is = "pb_F07"
                '-----------------------------------
                ' WATERJUMP up
                '-----------------------------------
                If SimMove2FieldAllowed(i, "pb_F04") Then
                    If InStr("pb_F05,pb_F06", SimPawns(ImmunRatInx).MyCurrentLocation) = 0 Then
                        Add2SimRoute(i, "pb_F04")
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Applies one Red move to SimPawns and records what is needed to undo it in the single slot
    ''' SimulatedRedMove(0). The mover is the first piece found on Van. When HitField is given, the
    ''' victim is the first piece found there, looked up before the mover is moved so the mover
    ''' cannot be taken for it. The mover's strength is recomputed for its new square and the victim
    ''' is sent to MyBaseLocation. ReDim replaces the record, so ReverseARedSimulation must run
    ''' before the next call or the earlier move can no longer be undone.
    ''' </summary>
    Public Sub SimulateARedMove(ByVal Van As String, ByVal Naar As String, Optional ByVal HitField As String = "")
        Try
            ReDim SimulatedRedMove(0)
            SimulatedRedMove(0).OriginalLocation = Van
            SimulatedRedMove(0).OriginalDestination = Naar
            For i As Integer = 0 To SimPawns.Length - 1
                If SimPawns(i).MyCurrentLocation = Van Then
                    SimulatedRedMove(0).PawnInx = i
                    Exit For
                End If
            Next
            If HitField <> "" Then
                SimulatedRedMove(0).SimulateHit = True
                SimulatedRedMove(0).VictimLocation = HitField
                For i As Integer = 0 To SimPawns.Length - 1
                    If SimPawns(i).MyCurrentLocation = HitField Then
                        SimulatedRedMove(0).VictimInx = i
                        Exit For
                    End If
                Next
                SimulatedRedMove(0).VictimBase = SimPawns(SimulatedRedMove(0).VictimInx).MyBaseLocation
            Else
                SimulatedRedMove(0).SimulateHit = False
            End If
            SimPawns(SimulatedRedMove(0).PawnInx).MyCurrentLocation = SimulatedRedMove(0).OriginalDestination
            ' Strength depends on the square: moving onto an enemy trap square gives 0, and
            ' leaving it restores the animal's rank.
            SimPawns(SimulatedRedMove(0).PawnInx).Strength = SimSetPower(SimulatedRedMove(0).PawnInx)
            If SimulatedRedMove(0).SimulateHit Then
                ' The victim's Strength is left unchanged here; the Reverse routine recomputes it
                ' when the piece is put back.
                SimPawns(SimulatedRedMove(0).VictimInx).MyCurrentLocation = SimulatedRedMove(0).VictimBase
            End If
            ' Every simulated move passes through here, so DoEvents keeps the form responsive
            ' during a long search.
            Application.DoEvents()
        Catch ex As Exception
            ' The error is written to the log only when Debugrun is set, but it is always shown in
            ' a message box. Any SimPawns changes made before the exception stay in place.
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[SimulateARedMove] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[SimulateARedMove] Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as SimulateARedMove, but recorded in SimulatedRedMoveLevel4, so the Red move
    ''' tried at the fourth level has its own undo slot and does not overwrite the Red move being
    ''' tried at the second level.
    ''' </summary>
    Public Sub SimulateARedMoveLevel4(ByVal Van As String, ByVal Naar As String, Optional ByVal HitField As String = "")
        Try
            ReDim SimulatedRedMoveLevel4(0)
            SimulatedRedMoveLevel4(0).OriginalLocation = Van
            SimulatedRedMoveLevel4(0).OriginalDestination = Naar
            For i As Integer = 0 To SimPawns.Length - 1
                If SimPawns(i).MyCurrentLocation = Van Then
                    SimulatedRedMoveLevel4(0).PawnInx = i
                    Exit For
                End If
            Next
            If HitField <> "" Then
                SimulatedRedMoveLevel4(0).SimulateHit = True
                SimulatedRedMoveLevel4(0).VictimLocation = HitField
                For i As Integer = 0 To SimPawns.Length - 1
                    If SimPawns(i).MyCurrentLocation = HitField Then
                        SimulatedRedMoveLevel4(0).VictimInx = i
                        Exit For
                    End If
                Next
                SimulatedRedMoveLevel4(0).VictimBase = SimPawns(SimulatedRedMoveLevel4(0).VictimInx).MyBaseLocation
            Else
                SimulatedRedMoveLevel4(0).SimulateHit = False
            End If
            SimPawns(SimulatedRedMoveLevel4(0).PawnInx).MyCurrentLocation = SimulatedRedMoveLevel4(0).OriginalDestination
            SimPawns(SimulatedRedMoveLevel4(0).PawnInx).Strength = SimSetPower(SimulatedRedMoveLevel4(0).PawnInx)
            If SimulatedRedMoveLevel4(0).SimulateHit Then
                SimPawns(SimulatedRedMoveLevel4(0).VictimInx).MyCurrentLocation = SimulatedRedMoveLevel4(0).VictimBase
            End If
            Application.DoEvents()
        Catch ex As Exception
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[SimulateARedMoveLevel4] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[SimulateARedMoveLevel4] Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps for Blue, recorded in SimulatedBlueMove; AnalyseBlue uses it at the first level
    ''' and undoes it with ReverseABlueSimulation.
    ''' </summary>
    Public Sub SimulateABlueMove(ByVal Van As String, ByVal Naar As String, Optional ByVal HitField As String = "")
        Try
            ReDim SimulatedBlueMove(0)
            SimulatedBlueMove(0).OriginalLocation = Van
            SimulatedBlueMove(0).OriginalDestination = Naar
            For i As Integer = 0 To SimPawns.Length - 1
                If SimPawns(i).MyCurrentLocation = Van Then
                    SimulatedBlueMove(0).PawnInx = i
                    Exit For
                End If
            Next
            If HitField <> "" Then
                SimulatedBlueMove(0).SimulateHit = True
                SimulatedBlueMove(0).VictimLocation = HitField
                For i As Integer = 0 To SimPawns.Length - 1
                    If SimPawns(i).MyCurrentLocation = HitField Then
                        SimulatedBlueMove(0).VictimInx = i
                        Exit For
                    End If
                Next
                SimulatedBlueMove(0).VictimBase = SimPawns(SimulatedBlueMove(0).VictimInx).MyBaseLocation
            Else
                SimulatedBlueMove(0).SimulateHit = False
            End If
            SimPawns(SimulatedBlueMove(0).PawnInx).MyCurrentLocation = SimulatedBlueMove(0).OriginalDestination
            SimPawns(SimulatedBlueMove(0).PawnInx).Strength = SimSetPower(SimulatedBlueMove(0).PawnInx)
            If SimulatedBlueMove(0).SimulateHit Then
                SimPawns(SimulatedBlueMove(0).VictimInx).MyCurrentLocation = SimulatedBlueMove(0).VictimBase
            End If
            Application.DoEvents()
        Catch ex As Exception
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[SimulateABlueMove] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[SimulateABlueMove] Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes the move stored in SimulatedRedMove(0). The mover returns to OriginalLocation, and
    ''' after a capture the victim returns to VictimLocation; each gets its strength recomputed by
    ''' SimSetPower for the restored square. Only these two pieces are restored, so Route strings
    ''' stay out of date until AnalyseSimPawns runs again, which every caller does next.
    ''' </summary>
    Public Sub ReverseARedSimulation()
        Try
            ' An OriginalLocation of Nothing means no move was recorded in this slot, and the
            ' routine then only shows a message.
            If IsNothing(SimulatedRedMove(0).OriginalLocation) Then
                MsgBox("Nothing to reverse")
                Exit Sub
            End If
            SimPawns(SimulatedRedMove(0).PawnInx).MyCurrentLocation = SimulatedRedMove(0).OriginalLocation
            SimPawns(SimulatedRedMove(0).PawnInx).Strength = SimSetPower(SimulatedRedMove(0).PawnInx)
            If SimulatedRedMove(0).SimulateHit Then
                'set Strength to value before hit
                SimPawns(SimulatedRedMove(0).VictimInx).MyCurrentLocation = SimulatedRedMove(0).VictimLocation
                SimPawns(SimulatedRedMove(0).VictimInx).Strength = SimSetPower(SimulatedRedMove(0).VictimInx)
            End If
        Catch ex As Exception
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[ReverseARedSimulation] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[ReverseARedSimulation] Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Undo counterpart of SimulateARedMoveLevel4; it restores the pieces recorded in
    ''' SimulatedRedMoveLevel4 in the same way.
    ''' </summary>
    Public Sub ReverseARedSimulationLevel4()
        Try
            If IsNothing(SimulatedRedMoveLevel4(0).OriginalLocation) Then
                MsgBox("Nothing to reverse")
                Exit Sub
            End If
            SimPawns(SimulatedRedMoveLevel4(0).PawnInx).MyCurrentLocation = SimulatedRedMoveLevel4(0).OriginalLocation
            SimPawns(SimulatedRedMoveLevel4(0).PawnInx).Strength = SimSetPower(SimulatedRedMoveLevel4(0).PawnInx)
            If SimulatedRedMoveLevel4(0).SimulateHit Then
                'set Strength to value before hit
                SimPawns(SimulatedRedMoveLevel4(0).VictimInx).MyCurrentLocation = SimulatedRedMoveLevel4(0).VictimLocation
                SimPawns(SimulatedRedMoveLevel4(0).VictimInx).Strength = SimSetPower(SimulatedRedMoveLevel4(0).VictimInx)
            End If
        Catch ex As Exception
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[ReverseARedSimulationLevel4] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[ReverseARedSimulationLevel4] Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Undo counterpart of SimulateABlueMove; it restores the pieces recorded in SimulatedBlueMove
    ''' in the same way.
    ''' </summary>
    Public Sub ReverseABlueSimulation()
        Try
            If IsNothing(SimulatedBlueMove(0).OriginalLocation) Then
                MsgBox("Nothing to reverse")
                Exit Sub
            End If
            SimPawns(SimulatedBlueMove(0).PawnInx).MyCurrentLocation = SimulatedBlueMove(0).OriginalLocation
            SimPawns(SimulatedBlueMove(0).PawnInx).Strength = SimSetPower(SimulatedBlueMove(0).PawnInx)
            If SimulatedBlueMove(0).SimulateHit Then
                'set Strength to value before hit
                SimPawns(SimulatedBlueMove(0).VictimInx).MyCurrentLocation = SimulatedBlueMove(0).VictimLocation
                SimPawns(SimulatedBlueMove(0).VictimInx).Strength = SimSetPower(SimulatedBlueMove(0).VictimInx)
            End If
        Catch ex As Exception
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[ReverseABlueSimulation] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[ReverseABlueSimulation] Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Undo counterpart of SimulateABlueMoveLevel3. AnalyseBlueMovesLevel3 calls it after scoring
    ''' each Blue move and before its cut-off jump.
    ''' </summary>
    Public Sub ReverseABlueSimulationLevel3()
        Try
            If IsNothing(SimulatedBlueMoveLevel3(0).OriginalLocation) Then
                MsgBox("Nothing to reverse")
                Exit Sub
            End If
            SimPawns(SimulatedBlueMoveLevel3(0).PawnInx).MyCurrentLocation = SimulatedBlueMoveLevel3(0).OriginalLocation
            SimPawns(SimulatedBlueMoveLevel3(0).PawnInx).Strength = SimSetPower(SimulatedBlueMoveLevel3(0).PawnInx)
            If SimulatedBlueMoveLevel3(0).SimulateHit Then
                'set Strength to value before hit
                SimPawns(SimulatedBlueMoveLevel3(0).VictimInx).MyCurrentLocation = SimulatedBlueMoveLevel3(0).VictimLocation
                SimPawns(SimulatedBlueMoveLevel3(0).VictimInx).Strength = SimSetPower(SimulatedBlueMoveLevel3(0).VictimInx)
            End If
        Catch ex As Exception
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[ReverseABlueSimulationLevel3] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[ReverseABlueSimulationLevel3] Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Third search level, with Blue to move. It tries every destination in every in-play Blue
    ''' Route and returns the highest score in Levelschade. With AI_Level "3" each move is scored by
    ''' Value4Blue; otherwise AnalyseRedMovesLevel4 supplies Red's best reply. Each move is stored
    ''' in SimLevel2 with its score, and CurrenLevel3MAX tracks the best score so far as the bound
    ''' for level 4. The search stops early once a score exceeds CurrenLevel2MIN.
    ''' </summary>
    Public Sub AnalyseBlueMovesLevel3(ByRef Levelschade As Integer)
        ' also computes CurrentMax and CurrenMin values
        ' return value in Levelschade
        Dim TotalRoutes As Integer = 0
        Dim Vanoorlog As String = ""
        Dim i As Integer
        Dim j As Integer
        ' Reset on each call, because this bound belongs only to the Blue position now being
        ' searched.
        CurrenLevel3MAX = -999999999
        If Debugrun Then
            WriteLog("--------------------AnalyseBlueMovesLevel3 BEGIN--------------------------")
        End If
        For Each Pawn As PawnRecord In SimPawns
            If Pawn.MyColor = "Blue" And InStr(Pawn.MyCurrentLocation, "home") = 0 And Trim(Pawn.Route).Length <> 0 Then
                ' Counts destinations: for the Route "pb_C02,pb_D01" the length without commas is
                ' 12, giving 2. The division yields a Double that is converted to Integer on
                ' assignment, and with six-character square names it is exact.
                TotalRoutes += Pawn.Route.Replace(",", "").Length / 6
            End If
        Next
        i = -1
        ' ReDim takes the count as the upper bound, giving one slot more than there are moves. The
        ' unused slot keeps Zet as Nothing and is skipped at BepaalMax.
        ReDim SimLevel2(TotalRoutes)
        For a As Integer = 0 To SimPawns.Length - 1
            'als inplay  and route length unequal to 0
            If SimPawns(a).MyColor = "Blue" And InStr(SimPawns(a).MyCurrentLocation, "home") = 0 And Trim(SimPawns(a).Route).Length <> 0 Then
                Dim roep As String() = SimPawns(a).Route.Split(",")
                For Each Zoek In roep
                    i += 1
                    If Debugrun Then
                        WriteLog("[AnalyseBlueMovesLevel3] blue Pawn " & SimPawns(a).Animal & " simulate zet naar " & Zoek)
                    End If
                    SimLevel2(i).Inx = a
                    SimLevel2(i).Zet = Zoek
                    Vanoorlog = ""
                    ' Looks for a Red piece on the destination; if one is found, its square is
                    ' passed as HitField so the simulated move captures it.
                    For n As Integer = 0 To SimPawns.Length - 1
                        If SimPawns(n).MyColor = "Red" And SimPawns(n).MyCurrentLocation = Zoek Then
                            Vanoorlog = SimPawns(n).MyCurrentLocation
                            Exit For
                        End If
                    Next

                    ' This record has a single slot, so ReverseABlueSimulationLevel3 must undo the
                    ' move before this is called again.
                    SimulateABlueMoveLevel3(SimPawns(a).MyCurrentLocation, Zoek, Vanoorlog)
                    'at this moment the blue Pawn has moved and potentially killed a red

                    ' filling the array
                    AnalyseSimPawns("Blue")
                    ' Both colours are rebuilt because a Blue move can also change Red's options,
                    ' for example by capturing a Red piece.
                    AnalyseSimPawns("Red")
                    If Debugrun Then
                        WriteLog("[AnalyseBlueMovesLevel3] Blue value na deze Blue reactie=" & Value4Blue())
                    End If
                    If Debugrun Then
                        WriteLog("[AnalyseBlueMovesLevel3] Level2inx=" & i)
                    End If
                    If My.Settings.AI_Level = "3" Then
                        Levelschade = Value4Blue()
                    Else
                        ' Levelschade is passed ByRef and comes back holding Red's lowest reply
                        ' score for this Blue move.
                        AnalyseRedMovesLevel4(Levelschade)
                    End If

                    If Levelschade > CurrenLevel3MAX Then
                        CurrenLevel3MAX = Levelschade
                    End If
                    If Debugrun Then
                        WriteLog("[AnalyseBlueMovesLevel3] Blue levelschade bijgesteld naar " & Levelschade)
                    End If
                    If Debugrun Then
                        WriteLog("[AnalyseBlueMovesLevel3] eind level schade bepalen")
                    End If
                    SimLevel2(i).Damage = Levelschade
                    If Debugrun Then
                        WriteLog("[AnalyseBlueMovesLevel3] levelschade = " & Levelschade)
                    End If
                    If Debugrun Then
                        WriteLog("-------------------------")
                    End If
                    ' The move is undone before the cut-off test, so stopping early never leaves
                    ' it applied to SimPawns.
                    ReverseABlueSimulationLevel3()
                    AnalyseSimPawns("Blue")
                    ' The beta cut-off follows. If this Blue reply already beats CurrenLevel2MIN,
                    ' the best Red move found so far at level 2, Red will never choose the Red
                    ' move being tested, so the remaining Blue replies are skipped. Example: with
                    ' CurrenLevel2MIN = 150 and this reply scoring 220, the value returned is at
                    ' least 220.
                    AnalyseSimPawns("Red")
                    'verlies deze Pawn
                    If Levelschade > CurrenLevel2MIN Then GoTo BepaalMax
                Next
            End If
        Next
        If Debugrun Then
            WriteLog("--------------------AnalyseBlueMovesLevel3 Einde--------------------------")
        End If
BepaalMax:
        ' BepaalMax takes the maximum over the filled SimLevel2 slots, including the score just
        ' stored when the loop stopped early. With no Blue moves at all, the result stays
        ' -999999999.
        j = -999999999
        For q As Integer = 0 To SimLevel2.Length - 1
            If SimLevel2(q).Zet IsNot Nothing Then
                If SimLevel2(q).Damage > j Then
                    j = SimLevel2(q).Damage
                End If
            End If
        Next
        ' Levelschade is overwritten with this maximum, replacing whatever the last inner call
        ' left in the ByRef variable.
        Levelschade = j
        AnalyseSimPawns("Blue")
        AnalyseSimPawns("Red")
        AnalyseMe("Red")
        AnalyseMe("Blue")
    End Sub

    ''' <summary>
    ''' Second search level, with Red to move. It tries each destination of each in-play Red piece
    ''' and returns in Levelschade the lowest score Blue can then reach. A move onto pb_A04, or one
    ''' after which no Blue piece can move, scores -100000000; otherwise AnalyseBlueMovesLevel3
    ''' supplies the score. If Red has no moves, the result stays 10000000.
    ''' </summary>
    Public Sub AnalyseRedMovesLevel2(ByRef Levelschade As Integer)
        ' also computes CurrenMin values
        ' return value in Levelschade
        Levelschade = 10000000 ' big value: first guestimate of real loss in first level analysis 
        ' Reset for each Red position and lowered as replies are scored; AnalyseBlueMovesLevel3
        ' reads it as its cut-off bound while this call runs.
        CurrenLevel2MIN = 999999999
        Dim Vanoorlog As String = ""
        Dim Level3schade As Integer = 0
        For a As Integer = 0 To SimPawns.Length - 1
            If SimPawns(a).MyColor = "Red" And InStr(SimPawns(a).MyCurrentLocation, "home") = 0 And SimPawns(a).Route.Length <> 0 Then
                If Debugrun Then
                    WriteLog("[AnalyseRedMovesLevel2] Red Pawn " & SimPawns(a).Animal & " route=" & SimPawns(a).Route)
                End If
                Dim roep As String() = SimPawns(a).Route.Split(",")

                For Each Zoek In roep
                    If Debugrun Then
                        WriteLog("[AnalyseRedMovesLevel2] Red Pawn " & SimPawns(a).Animal & " simulatie zet naar " & Zoek)
                    End If
                    Vanoorlog = ""
                    For n As Integer = 0 To SimPawns.Length - 1
                        ' Whether a Blue piece stands on the destination decides if the simulated
                        ' move captures; Vanoorlog stays empty for a plain step.
                        If SimPawns(n).MyColor = "Blue" And SimPawns(n).MyCurrentLocation = Zoek Then
                            Vanoorlog = Zoek
                            If Debugrun Then
                                WriteLog("[AnalyseRedMovesLevel2] Red Pawn " & SimPawns(a).Animal & " slaat " & SimPawns(n).Animal)
                            End If
                            Exit For
                        End If
                    Next


                    SimulateARedMove(SimPawns(a).MyCurrentLocation, Zoek, Vanoorlog)
                    'at this moment the red Pawn has moved and potentially killed a blue

                    AnalyseSimPawns("Red")
                    AnalyseSimPawns("Blue")
                    If Zoek = "pb_A04" Then
                        ' This is my piece, no sense in analysing anything blue as the game is won by me with this one move
                        Level3schade = -100000000
                    Else
                        'Deze methode retourneert Schade cijfer voor deze zet
                        'For the first move blue might have used up all his moves
                        If SideCanMove("Blue") Then
                            If Debugrun Then
                                WriteLog("[AnalyseRedMovesLevel2] Blauw kan nog zetten")
                            End If
                            ' SideCanMove reads the CanMove flags that AnalyseSimPawns("Blue") set
                            ' just above, so that rebuild must come before this test.
                            AnalyseBlueMovesLevel3(Level3schade)
                        Else
                            If Debugrun Then
                                WriteLog("[AnalyseRedMovesLevel2] Blauw kan NIET meer zetten")
                            End If
                            Level3schade = -100000000
                        End If
                        If Level3schade < CurrenLevel2MIN Then
                            CurrenLevel2MIN = Level3schade
                        End If
                        If Debugrun Then
                            WriteLog("[AnalyseRedMovesLevel2] Level3Schade na deze Blue reactie=" & Level3schade)
                        End If
                    End If

                    ' Keeps the minimum over Red's moves, since Red aims for the lowest Blue
                    ' score.
                    If Level3schade < Levelschade Then
                        Levelschade = Level3schade

                        If Debugrun Then
                            WriteLog("[AnalyseRedMovesLevel2] Red levelschade bijgesteld naar " & Levelschade)
                        End If
                    End If
                    ' The move is undone and the routes rebuilt before the cut-off test, so an
                    ' early exit leaves SimPawns as it was on entry.
                    ReverseARedSimulation()
                    AnalyseSimPawns("Red")
                    AnalyseSimPawns("Blue")
                    ' Alpha cut-off: CurrenLevel1MAX is the best score Blue already has from an
                    ' earlier first move. Once a Red reply pushes this line below it, Levelschade
                    ' is at least as low, so AnalyseBlue will not choose this first move and the
                    ' other replies are skipped. Example: with CurrenLevel1MAX = 300 and a reply
                    ' scoring 250, the routine returns at most 250.
                    If Level3schade < CurrenLevel1MAX Then Exit Sub
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fourth search level, used when AI_Level is not "3", with Red to move. Each Red move is
    ''' simulated and scored by Value4Blue, and the lowest score is returned in Levelschade. A move
    ''' onto pb_A04, or one that leaves Blue unable to move, scores -100000000. With no Red moves,
    ''' the result stays 10000000.
    ''' </summary>
    Public Sub AnalyseRedMovesLevel4(ByRef Levelschade As Integer)
        ' also computes CurrenMin values
        ' return value in Levelschade
        Levelschade = 10000000 ' big value: first guestimate of real loss in first level analysis 
        Dim Vanoorlog As String = ""
        Dim Level5schade As Integer = 0
        For a As Integer = 0 To SimPawns.Length - 1
            If SimPawns(a).MyColor = "Red" And InStr(SimPawns(a).MyCurrentLocation, "home") = 0 And SimPawns(a).Route.Length <> 0 Then
                If Debugrun Then
                    WriteLog("[AnalyseRedMovesLevel4] Red Pawn " & SimPawns(a).Animal & " route=" & SimPawns(a).Route)
                End If
                Dim roep As String() = SimPawns(a).Route.Split(",")

                For Each Zoek In roep
                    If Debugrun Then
                        WriteLog("[AnalyseRedMovesLevel4] Red Pawn " & SimPawns(a).Animal & " simulatie zet naar " & Zoek)
                    End If
                    Vanoorlog = ""
                    For n As Integer = 0 To SimPawns.Length - 1
                        If SimPawns(n).MyColor = "Blue" And SimPawns(n).MyCurrentLocation = Zoek Then
                            Vanoorlog = Zoek
                            If Debugrun Then
                                WriteLog("[AnalyseRedMovesLevel4] Red Pawn " & SimPawns(a).Animal & " slaat " & SimPawns(n).Animal)
                            End If
                            Exit For
                        End If
                    Next

                    ' Uses its own undo slot, so the Red move simulated at level 2 is still
                    ' recorded while this one is tried.
                    SimulateARedMoveLevel4(SimPawns(a).MyCurrentLocation, Zoek, Vanoorlog)
                    'at this moment the red Pawn has moved and potentially killed a blue
                    AnalyseSimPawns("Red")
                    AnalyseSimPawns("Blue")
                    If Zoek = "pb_A04" Then
                        ' This is my piece, no sense in analysing anything blue as the game is won by me with this one move
                        Level5schade = -100000000
                    Else
                        'Deze methode retourneert Schade cijfer voor deze zet
                        'For the first move blue might have used up all his moves
                        If Not SideCanMove("Blue") Then
                            If Debugrun Then
                                WriteLog("[AnalyseRedMovesLevel4] Blauw kan NIET meer zetten")
                            End If
                            Level5schade = -100000000
                        Else
                            ' This is the last level of the search, so the position is scored
                            ' statically without looking at further replies.
                            Level5schade = Value4Blue()
                            If Debugrun Then
                                WriteLog("[AnalyseRedMovesLevel4] Level4Schade na deze Red reactie=" & Level5schade)
                            End If
                        End If
                    End If

                    If Level5schade < Levelschade Then
                        Levelschade = Level5schade

                        If Debugrun Then
                            WriteLog("[AnalyseRedMovesLevel4] Red levelschade bijgesteld naar " & Levelschade)
                        End If
                    End If
                    ReverseARedSimulationLevel4()
                    AnalyseSimPawns("Red")
                    AnalyseSimPawns("Blue")
                    ' Cuts off against two bounds. If the score falls below the best first move
                    ' (CurrenLevel1MAX) or below the best Blue reply found so far at level 3
                    ' (CurrenLevel3MAX), the Blue move being tested at level 3 cannot raise either
                    ' maximum, so Red's remaining moves are skipped.
                    If Level5schade < CurrenLevel1MAX OrElse Level5schade < CurrenLevel3MAX Then Exit Sub
                Next

            End If
        Next
    End Sub
    ''' <summary>
    ''' Top of the search: finds Blue's best move and returns its SimLevel1 index through BesteZet.
    ''' It loads SimPawns from Pawns, builds routes for both sides and lists every Blue destination
    ''' in SimLevel1. Each destination is simulated and scored by AnalyseRedMovesLevel2 as Red's
    ''' best reply. A move onto pb_I04 ends the search at once with 100000000. The highest score
    ''' wins, and on a tie the first move listed is kept because the comparison is strict.
    ''' </summary>
    Public Sub AnalyseBlue(ByRef BesteZet As Integer)

        Dim TotaleSchade As Integer
        Dim Vanoorlog As String
        Dim Level2schade As Integer = 0
        Dim TotalRoutes As Integer
        Dim i1 As Integer

        'First preset CurrMin en CurrMax op min of meer neutrale waarde
        For l As Integer = 0 To Pawns.Length - 1
            ' After this loop SimPawns and Pawns share indices, which doBlueMove relies on when it
            ' reads Pawns(SimLevel1(i).Inx).
            SimPawns(l) = Pawns(l)
        Next
        ' Set once per analysis; it rises as first moves are scored and serves as the cut-off
        ' bound for the deeper levels.
        CurrenLevel1MAX = -999999999


        AnalyseSimPawns("Red")
        AnalyseSimPawns("Blue")


        TotalRoutes = 0
        For Each Pawn As PawnRecord In SimPawns
            If Pawn.MyColor = "Blue" And InStr(Pawn.MyCurrentLocation, "home") = 0 And Pawn.Route.Length <> 0 Then
                ' Same count as in AnalyseBlueMovesLevel3: a Route of three destinations, 20
                ' characters with commas, gives 18 / 6 = 3.
                TotalRoutes += Pawn.Route.Replace(",", "").Length / 6
            End If

        Next
        Vanoorlog = ""
        i1 = -1
        ' Here the upper bound is the count minus one, giving exactly one slot per Blue
        ' destination; three destinations give indices 0 to 2.
        ReDim SimLevel1(TotalRoutes - 1)
        For a As Integer = 0 To SimPawns.Length - 1
            'als inplay en route length ongelijk 0
            If SimPawns(a).MyColor = "Blue" And InStr(SimPawns(a).MyCurrentLocation, "home") = 0 And SimPawns(a).Route.Length <> 0 Then
                Dim roep As String() = SimPawns(a).Route.Split(",")
                For Each Zoek In roep
                    i1 += 1
                    ' Starts above any score the search can return: AnalyseRedMovesLevel2 gives at
                    ' most 10000000, when Red has no reply, and that still replaces 10000001.
                    SimLevel1(i1).Damage = 10000001 'high value to de boolean eff uitsluiten
                    'deze loopt cel voor cel logs kunnen grote violation opleveren 
                    If Debugrun Then
                        WriteLog("[AnalyseBlue] blue Pawn " & SimPawns(a).Animal & " simulate zet naar " & Zoek)
                    End If
                    SimLevel1(i1).Inx = a
                    SimLevel1(i1).Zet = Zoek
                    If Debugrun Then
                        WriteLog("[AnalyseBlue] Level =  " & i1)
                    End If
                    Vanoorlog = ""
                    For n As Integer = 0 To SimPawns.Length - 1
                        If SimPawns(n).MyColor = "Red" And SimPawns(n).MyCurrentLocation = Zoek Then
                            Vanoorlog = SimPawns(n).MyCurrentLocation
                            Exit For
                        End If
                    Next
                    ' The move is simulated as a capture when a Red piece stands on the
                    ' destination.
                    SimulateABlueMove(SimPawns(a).MyCurrentLocation, Zoek, Vanoorlog)
                    'at this moment the blue Pawn has moved and potentially killed a red
                    'maar vooral de meeste kunnen daar staan komen of blijven na deze zet
                    ' filling the array
                    AnalyseSimPawns("Blue")
                    AnalyseSimPawns("Red")
                    ' pb_I04 is the square SimMove2FieldAllowed never lets Red enter. Blue
                    ' reaching it scores 100000000, above every other slot (all at most 10000001),
                    ' so the move is undone and the loop left at once.
                    If Zoek = "pb_I04" Then
                        ' this is my piece, no sense in analysing anything blue as the game is won by me with the one move
                        SimLevel1(i1).Damage = 100000000
                        'lijkt mij topzet, en met te groot getal manque perdu!
                        ReverseABlueSimulation()
                        AnalyseSimPawns("Blue")
                        AnalyseSimPawns("Red")
                        GoTo KiesBesteZet 'forget current zet, there is nothing better
                    End If
                    'Deze methode retourneert Schade cijfer voor deze zet
                    If Debugrun Then
                        WriteLog("[AnalyseBlue] call AnalyseRedMovesLevel2 for response van Red op deze zet")
                    End If
                    AnalyseRedMovesLevel2(Level2schade) 'schade case van zet Zoek voor het spelerskleur
                    If Debugrun Then
                        WriteLog("[AnalyseBlue] AnalyseRedMovesLevel2 response van Red levelschade=" & Level2schade)
                    End If
                    ' CurrenLevel1MAX only rises; the deeper levels compare against it to cut
                    ' short the replies to later first moves.
                    If Level2schade > CurrenLevel1MAX Then
                        CurrenLevel1MAX = Level2schade

                    End If
                    ' Since Damage starts at 10000001, this stores the level-2 score for the move.
                    If SimLevel1(i1).Damage > Level2schade Then
                        SimLevel1(i1).Damage = Level2schade
                    End If
                    ' The move is undone and routes rebuilt before the next destination, so the
                    ' next Blue pawn's Route reflects the position on entry.
                    ReverseABlueSimulation()
                    AnalyseSimPawns("Blue")
                    AnalyseSimPawns("Red")
                Next
            End If
        Next

KiesBesteZet:
        ' Starts below the initial slot value, so any filled slot scoring above -10000001 can be
        ' chosen; slots whose Zet is Nothing are skipped.
        TotaleSchade = -10000001
        For xq As Integer = 0 To SimLevel1.Length - 1
            If SimLevel1(xq).Zet IsNot Nothing Then
                If SimLevel1(xq).Damage > TotaleSchade Then
                    BesteZet = xq
                    TotaleSchade = SimLevel1(xq).Damage
                End If
            End If
        Next
        AnalyseSimPawns("Blue")
        AnalyseSimPawns("Red")
        AnalyseMe("Red")
        AnalyseMe("Blue")
    End Sub
    ''' <summary>
    ''' Same steps as SimulateABlueMove, recorded in SimulatedBlueMoveLevel3 so the third level has
    ''' its own undo slot beside the first-level Blue move.
    ''' </summary>
    Public Sub SimulateABlueMoveLevel3(ByVal Van As String, ByVal Naar As String, Optional ByVal HitField As String = "")
        Try
            ReDim SimulatedBlueMoveLevel3(0)
            SimulatedBlueMoveLevel3(0).OriginalLocation = Van
            SimulatedBlueMoveLevel3(0).OriginalDestination = Naar
            For i As Integer = 0 To SimPawns.Length - 1
                If SimPawns(i).MyCurrentLocation = Van Then
                    SimulatedBlueMoveLevel3(0).PawnInx = i
                    Exit For
                End If
            Next
            If HitField <> "" Then
                SimulatedBlueMoveLevel3(0).SimulateHit = True
                SimulatedBlueMoveLevel3(0).VictimLocation = HitField
                For i As Integer = 0 To SimPawns.Length - 1
                    If SimPawns(i).MyCurrentLocation = HitField Then
                        SimulatedBlueMoveLevel3(0).VictimInx = i
                        Exit For
                    End If
                Next
                SimulatedBlueMoveLevel3(0).VictimBase = SimPawns(SimulatedBlueMoveLevel3(0).VictimInx).MyBaseLocation
            Else
                SimulatedBlueMoveLevel3(0).SimulateHit = False
            End If
            SimPawns(SimulatedBlueMoveLevel3(0).PawnInx).MyCurrentLocation = SimulatedBlueMoveLevel3(0).OriginalDestination
            SimPawns(SimulatedBlueMoveLevel3(0).PawnInx).Strength = SimSetPower(SimulatedBlueMoveLevel3(0).PawnInx)
            If SimulatedBlueMoveLevel3(0).SimulateHit Then
                SimPawns(SimulatedBlueMoveLevel3(0).VictimInx).MyCurrentLocation = SimulatedBlueMoveLevel3(0).VictimBase
            End If
            Application.DoEvents()
        Catch ex As Exception
            If Debugrun Then
                WriteLog("------ERROR DUMP------")
            End If
            If Debugrun Then
                WriteLog("[SimulateABlueMoveLevel3] Error")
            End If
            If Debugrun Then
                WriteLog(GetErrorLineNumber(ex))
            End If
            If Debugrun Then
                WriteLog(ex.Message)
            End If
            If Debugrun Then
                WriteLog(ex.StackTrace)
            End If
            If Debugrun Then
                WriteLog("----------------------")
            End If
            MsgBox("[SimulateABlueMoveLevel3] Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills SimAangrenzend with one entry per square that Buren lists for Cell. Whether a square
    ''' is occupied is decided by the Tag of its PictureBox on MainFrm. For an occupied square,
    ''' GetPawnInxOnVeld supplies the piece index, and animal, strength and colour are read from
    ''' SimPawns; an empty square gets PawnInx -1.
    ''' </summary>
    Public Sub Get_SimAangrenzend(ByVal Cell As String)
        ' requires SimPawns
        Dim Zoek As String() = Buren.Item(Cell).Split(",")
        Dim Inx As Integer = -1
        Dim Range As Integer
        'erase SimAangrenzend
        If Not SimAangrenzend Is Nothing Then
            ' Erase sets the array to Nothing, so the loop below restarts at index 0 and no entry
            ' from the previous cell survives.
            Erase SimAangrenzend
        End If

        For Each Veld As String In Zoek
            If SimAangrenzend Is Nothing Then
                ReDim SimAangrenzend(0)
                Range = 0
            Else
                Range = SimAangrenzend.Length
                ' Grows the array by one entry per neighbour; a cell with four neighbours ends
                ' with indices 0 to 3.
                ReDim Preserve SimAangrenzend(Range)
            End If
            SimAangrenzend(Range).Veld = MainFrm.Controls(Veld)
            If SimAangrenzend(Range).Veld.Tag = "" Then
                SimAangrenzend(Range).PawnInx = -1
                SimAangrenzend(Range).Tag = ""
                SimAangrenzend(Range).Animal = ""
                SimAangrenzend(Range).Strength = -1
                SimAangrenzend(Range).Kleur = ""
            Else
                ' The index returned here is used to read SimPawns and is stored as PawnInx for
                ' callers.
                Inx = GetPawnInxOnVeld(Veld)
                SimAangrenzend(Range).PawnInx = Inx
                SimAangrenzend(Range).Tag = SimAangrenzend(Range).Veld.Tag
                SimAangrenzend(Range).Animal = SimPawns(Inx).Animal
                SimAangrenzend(Range).Strength = SimPawns(Inx).Strength
                SimAangrenzend(Range).Kleur = SimPawns(Inx).MyColor
                ' A Red piece on pb_A03, pb_A05 or pb_B04, or a Blue piece on pb_I03, pb_I05 or
                ' pb_H04, is reported with strength 0; these are the same squares on which
                ' SimSetPower gives 0.
                If InStr("pb_A03 pb_A05 pb_B04", SimPawns(Inx).MyCurrentLocation) <> 0 And SimPawns(Inx).MyColor = "Red" Then
                    SimAangrenzend(Range).Strength = 0
                End If
                If InStr("pb_I03 pb_I05 pb_H04", SimPawns(Inx).MyCurrentLocation) <> 0 And SimPawns(Inx).MyColor = "Blue" Then
                    SimAangrenzend(Range).Strength = 0
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same as Get_SimAangrenzend but fills SimAangrenzend2 and reads animal, strength, colour and
    ''' location from Pawns instead of SimPawns. DestinationIsSuicide is the caller that uses it.
    ''' </summary>
    Public Sub Get_SimAangrenzend2(ByVal Cell As String)
        ' requires SimPawns
        Dim Zoek As String() = Buren.Item(Cell).Split(",")
        Dim Inx As Integer = -1
        Dim Range As Integer
        'erase SimAangrenzend2
        If Not SimAangrenzend2 Is Nothing Then
            Erase SimAangrenzend2
        End If

        For Each Veld As String In Zoek
            If SimAangrenzend2 Is Nothing Then
                ReDim SimAangrenzend2(0)
                Range = 0
            Else
                Range = SimAangrenzend2.Length
                ReDim Preserve SimAangrenzend2(Range)
            End If
            SimAangrenzend2(Range).Veld = MainFrm.Controls(Veld)
            If SimAangrenzend2(Range).Veld.Tag = "" Then
                SimAangrenzend2(Range).PawnInx = -1
                SimAangrenzend2(Range).Tag = ""
                SimAangrenzend2(Range).Animal = ""
                SimAangrenzend2(Range).Strength = -1
                SimAangrenzend2(Range).Kleur = ""
            Else
                Inx = GetPawnInxOnVeld(Veld)
                SimAangrenzend2(Range).PawnInx = Inx
                SimAangrenzend2(Range).Tag = SimAangrenzend2(Range).Veld.Tag
                SimAangrenzend2(Range).Animal = Pawns(Inx).Animal
                SimAangrenzend2(Range).Strength = Pawns(Inx).Strength
                SimAangrenzend2(Range).Kleur = Pawns(Inx).MyColor
                If InStr("pb_A03 pb_A05 pb_B04", Pawns(Inx).MyCurrentLocation) <> 0 And Pawns(Inx).MyColor = "Red" Then
                    SimAangrenzend2(Range).Strength = 0
                End If
                If InStr("pb_I03 pb_I05 pb_H04", Pawns(Inx).MyCurrentLocation) <> 0 And Pawns(Inx).MyColor = "Blue" Then
                    SimAangrenzend2(Range).Strength = 0
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the strength a simulated piece has on its current square. A Red piece on pb_A03,
    ''' pb_A05 or pb_B04, or a Blue piece on pb_I03, pb_I05 or pb_H04, gets 0; otherwise it gets its
    ''' rank from Rat 1 to Elephant 8. A Red Tiger on pb_B04 gets 0, and the same Tiger on pb_C04
    ''' gets 6. An unknown animal name gets 0.
    ''' </summary>
    Public Function SimSetPower(ByVal i As Integer) As Integer
        'does setpower code for the Pawn with index "i"
        Dim Z As Integer = 0
        Dim VeldObj As PictureBox
        VeldObj = MainFrm.Controls(SimPawns(i).MyCurrentLocation)

        ' InStr is a substring test on the list, so the commas and spaces in the literal do not
        ' affect matching full six-character square names.
        If InStr("pb_A03, pb_A05, pb_B04,", SimPawns(i).MyCurrentLocation) <> 0 And SimPawns(i).MyColor = "Red" Then
            Z = 0
        ElseIf InStr("pb_I03, pb_I05, pb_H04,", SimPawns(i).MyCurrentLocation) <> 0 And SimPawns(i).MyColor = "Blue" Then
            Z = 0
        Else
            Select Case SimPawns(i).Animal
                Case Is = "Rat"
                    Z = 1
                Case Is = "Cat"
                    Z = 2
                Case Is = "Wolf"
                    Z = 3
                Case Is = "Dog"
                    Z = 4
                Case Is = "Panther"
                    Z = 5
                Case Is = "Tiger"
                    Z = 6
                Case Is = "Lion"
                    Z = 7
                Case Is = "Elephant"
                    Z = 8

            End Select
        End If

        Return Z
    End Function
    ''' <summary>
    ''' Returns True when at least one piece of colour Kleur has CanMove set, which Add2SimRoute
    ''' does whenever it adds a destination. The flags reflect the last AnalyseSimPawns call for
    ''' that colour, so routes must be rebuilt after the latest simulated move before this is asked.
    ''' </summary>
    Public Function SideCanMove(ByVal Kleur As String) As Boolean
        Dim ok As Boolean = False
        For Each Pawn As PawnRecord In SimPawns
            If Pawn.MyColor = Kleur And Pawn.CanMove Then
                ok = True
                If Debugrun Then
                    WriteLog("[SideCanMove] " & Pawn.MyColor & " " & Pawn.Animal & " on " & Pawn.MyCurrentLocation & " canmove.")
                End If
                Exit For
            End If
        Next
        Return ok
    End Function

End Module
