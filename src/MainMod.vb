''' <summary>
''' Runs the board side of an animal-strength board game on MainFrm. A mouse press on a movable pawn
''' arms a drag, the next mouse move opens that pawn's Route fields as drop targets, and the drop
''' records the move, strikes any occupant, animates the pawn and hands over the turn. Each
''' PictureBox field's Tag holds the MyBaseLocation of the pawn standing on it, or an empty string
''' when the field is empty. The Pawns array, MoveHistory, KilledPawns and the per-pawn Route
''' strings are module-level state that these routines keep in step. After every move SwapPlayers
''' reruns AnalyseMe for both colours, which rebuilds Route and CanMove through Get_Aangrenzend,
''' Move2FieldAllowed and DoWaterJumpers, and it starts a computer move when that side is to play.
''' </summary>
Module MainMod
    ''' <summary>
    ''' Removes the pawn standing on field Veld. It records the pawn in KilledPawns against the
    ''' current MoveHistory entry, flashes the highlight over the field, copies the victim's image
    ''' into the picture box named by its MyBaseLocation, and empties the field. KillerInx is used
    ''' only for the log text, and Tekst is put in front of that text.
    ''' </summary>
    Public Sub StrikePawn(ByRef Veld As String, KillerInx As Integer, Optional Tekst As String = "")
        Dim MyPawn As PictureBox
        Dim pb As PictureBox, KilledInx As Integer
        pb = MainFrm.Controls(Veld)
        ' The field's Tag identifies the occupant; a result of -1 is treated below as an empty
        ' field.
        KilledInx = GetPawnInx(pb.Tag)
        MyPawn = Nothing
        Try
            ' An empty field is reported and left alone, so no KilledPawns entry or kill count is
            ' written for it.
            If KilledInx = -1 Then
                MsgBox("Sub StrikePawn asked to strike empty field " & Veld & ". Cannot comply, exiting sub.", vbOKOnly & vbExclamation)
                Exit Sub
            End If

            'Store Killed Pawn-.
            If KilledPawns Is Nothing Then
                ' KilledPawns grows by one slot per strike. The first strike creates index 0, and
                ' later strikes use ReDim Preserve so earlier victims are kept.
                KilledPawnInx = 0
                ReDim KilledPawns(KilledPawnInx)
            Else
                KilledPawnInx = KilledPawnInx + 1
                ReDim Preserve KilledPawns(KilledPawnInx)
            End If
            ' MoveInx links the victim to the MoveHistory record of the capturing move, and
            ' KillingField keeps the field it stood on.
            KilledPawns(KilledPawnInx).MoveInx = MoveHistoryInx
            KilledPawns(KilledPawnInx).PawnInx = KilledInx
            KilledPawns(KilledPawnInx).KillingField = pb

            'increase kill count
            MoveHistory(MoveHistoryInx).KillCount = MoveHistory(MoveHistoryInx).KillCount + 1

            'Show killed pawn in his own cage
            MyPawn = MainFrm.Controls(Pawns(KilledInx).MyBaseLocation)
            ' Right(Veld, 3) keeps the field code after the pb_ prefix, so pb_C04 gives C04; the
            ' victim's own picture box name is also shown without pb_.
            Log(Tekst & Replace(Pawns(KilledInx).MyPicBox.Name, "pb_", "") & " in field " & Right(Veld, 3) & " is killed by a " & Pawns(KillerInx).Animal)
            'set animation first
            MainFrm.highlight.Parent = pb
            ' The highlight is reparented onto the victim's field, so (0, 0) is that field's
            ' top-left corner.
            MainFrm.highlight.Location = New Point(0, 0)
            MainFrm.highlight.BringToFront() ' Needed to be able to show the highlighter over at speed.
            MainFrm.highlight.Visible = True
            ' DoEvents lets the highlight paint before the half-second Sleep blocks the UI thread;
            ' without it the flash would not be seen.
            Application.DoEvents()
            System.Threading.Thread.Sleep(500)
            ' MyPawn is the box named by the victim's MyBaseLocation. It must receive the image
            ' before the field is cleared below, because pb.Image is the only source of that
            ' picture.
            MyPawn.Image = pb.Image
            MainFrm.ToolTip.SetToolTip(MyPawn, Pawns(KilledInx).Animal & " (Power=" & Pawns(KilledInx).Strength & ")")
            MainFrm.highlight.Visible = False
            'clear field.
            pb.BringToFront()
            pb.Image = Nothing
            ' Clearing Tag is what marks the field as empty for later steps: Get_Aangrenzend,
            ' DoWaterJumpers and DoBoardDragDrop all test Tag rather than Image.
            pb.Tag = ""
            ' The victim's location goes back to its base location; AnalyseMe builds no route for
            ' a location that contains "home".
            Pawns(KilledInx).MyCurrentLocation = Pawns(KilledInx).MyBaseLocation
        Catch ex As Exception
            ' Any failure is reported in a message box, and the detailed dump goes to the log file
            ' only when Debugrun is set. Steps that finished before the failure are not undone.
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Message)
            If Debugrun AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Source)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[StrikePawn] Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handles a drop of the pawn on pb_source onto pb_sender, and only when the two are different
    ''' boxes. It appends a MoveHistory record, strikes any occupant, animates the move, and moves
    ''' the pawn's Tag, tooltip and locations to the target. It then recomputes the pawn's power,
    ''' updates that colour's move counter and label, checks for a win or a computer-versus-computer
    ''' draw, and finally hands the turn over through SwapPlayers.
    ''' </summary>
    Public Sub DoBoardDragDrop(ByRef sender As Object, ByRef e As DragEventArgs, ByVal pb_source As PictureBox, ByVal pb_sender As PictureBox)
        Dim PawnInx As Integer
        ' The dragged pawn is identified from the source field's Tag before anything moves,
        ' because MoveFromA2B clears that Tag.
        PawnInx = GetPawnInx(pb_source.Tag)
        If pb_sender.Name <> pb_source.Name Then
            Try
                'Store what has happened.
                If MoveHistory Is Nothing Then
                    ' MoveHistoryInx always points at the last record. StrikePawn and
                    ' SetMovePicture both read that record, so it must exist before either one is
                    ' called.
                    MoveHistoryInx = 0
                    ReDim MoveHistory(MoveHistoryInx)

                Else
                    MoveHistoryInx = MoveHistoryInx + 1
                    ReDim Preserve MoveHistory(MoveHistoryInx)
                End If
                MoveHistory(MoveHistoryInx).RecNum = MoveHistoryInx
                MoveHistory(MoveHistoryInx).PlayerInx = CurrentPlayer
                ' MoveNumber stays 0 until the colour branch below fills in that colour's running
                ' count.
                MoveHistory(MoveHistoryInx).MoveNumber = 0
                MoveHistory(MoveHistoryInx).PawnInx = PawnInx
                MoveHistory(MoveHistoryInx).Source = pb_source
                MoveHistory(MoveHistoryInx).Destination = pb_sender
                MoveHistory(MoveHistoryInx).KillCount = 0
                ' Strike after the move's MoveHistory entry is appended, since StrikePawn books the
                ' capture on it, and before MoveFromA2B, which overwrites the destination image;
                ' the victim's picture is copied to its cage from that image.
                If pb_sender.Tag <> "" Then
                    StrikePawn(pb_sender.Name, PawnInx)
                End If
                ' MoveFromA2B blanks the source's image, Tag and tooltip and copies the image to
                ' the target. The lines after it set the target's Tag and tooltip, which the
                ' animation does not touch.
                MoveFromA2B(pb_source, pb_sender)
                pb_source.Tag = ""
                MainFrm.ToolTip.SetToolTip(pb_source, "")
                ' The target's Tag is set to the pawn's base location name, which is the key
                ' GetPawnInx later uses to find the pawn.
                pb_sender.Tag = Pawns(PawnInx).MyBaseLocation
                pb_source.Image = Nothing
                MainFrm.ToolTip.SetToolTip(pb_sender, Pawns(PawnInx).Animal & "(Power=" & Pawns(PawnInx).Strength.ToString & ")")
                Pawns(PawnInx).MyCurrentLocation = pb_sender.Name
                ' SimPawns is given the same location as Pawns for this pawn; none of its other
                ' fields are touched here.
                SimPawns(PawnInx).MyCurrentLocation = pb_sender.Name

                'Correct power when Pawn is caught in a trap or jumps out of a trap.
                Pawns(PawnInx).Strength = SetPower(PawnInx)

                ' SetMovePicture shows this pawn's picture in the mover's colour slot, taking the
                ' pawn from the MoveHistory record written above.
                SetMovePicture()


                RollBackPossible = True
                If Debugrun Then WriteLog("[doDragDrop] ------------")
                If Debugrun Then WriteLog("[doDragDrop] movehistory")
                If Debugrun Then WriteLog("[doDragDrop] PawnInx=" & PawnInx)
                If Debugrun Then WriteLog("[doDragDrop] Source.name=" & pb_source.Name)
                If Debugrun Then WriteLog("[doDragDrop] Destination=" & pb_sender.Name)
                If Debugrun Then WriteLog("[doDragDrop] ------------")
                ' Each colour keeps its own move counter. The label shows the count and both field
                ' codes, e.g. "Move 3 - G02 to C02" after a jump.
                Select Case PlayerSequence(CurrentPlayer).myColor
                    Case "Red"
                        If Debugrun Then WriteLog("[doDragDrop] Red made a move")
                        RedMoveCount = RedMoveCount + 1
                        MoveHistory(MoveHistoryInx).MoveNumber = RedMoveCount
                        MainFrm.red_moves.Text = "Move " & RedMoveCount & " - " & Right(pb_source.Name, 3) & " to " + Right(pb_sender.Name, 3)
                    Case "Blue"
                        BlueMoveCount = BlueMoveCount + 1
                        MoveHistory(MoveHistoryInx).MoveNumber = BlueMoveCount
                        MainFrm.blue_moves.Text = "Move " & BlueMoveCount & " - " & Right(pb_source.Name, 3) & " to " + Right(pb_sender.Name, 3)
                End Select

                pb_sender.Select() 'set focus for current player pictureBox.

                'Check for gameover.
                If GameStage = "Idle" Then Exit Sub
                ' Reaching the opposite den wins at once: Red on pb_A04, or Blue on pb_I04. The
                ' turn is not swapped, so CurrentPlayer still names the winner when SetGameOver
                ' places the crown.
                If pb_sender.Name = "pb_A04" And Pawns(PawnInx).MyColor = "Red" Then
                    MsgBox(PlayerSequence(CurrentPlayer).myAlias & " has reached the Blue Den" & vbCrLf _
                           & " and therefore wins the game.", vbInformation, "Game Over")
                    SetGameOver()
                    Exit Sub
                End If

                If pb_sender.Name = "pb_I04" And Pawns(PawnInx).MyColor = "Blue" Then
                    MsgBox(PlayerSequence(CurrentPlayer).myAlias & " has reached the Red Den" & vbCrLf _
                           & " and therefore wins the game.", vbInformation, "Game Over")
                    SetGameOver()
                    Exit Sub
                End If

                ' With two computer players the game is ended as a draw when MoveHistory holds
                ' exactly 500 records, checked after each move. SetGameOver(False) leaves the
                ' crown hidden.
                If (PlayerSequence(0).myTypeOfPlayer = ComputerOpponent) _
                    And (PlayerSequence(1).myTypeOfPlayer = ComputerOpponent) _
                    Then
                    If MoveHistory.Length = 500 Then
                        'We have been playing computer versus computer long enough. draw the game.
                        MsgBox("Maximum number of Moves for Computer vs Computer has been reached." & vbCrLf _
                               & " The game ends in a draw.", vbInformation, "Game Over")
                        SetGameOver(False)
                        Exit Sub
                    End If
                End If



                ' SwapPlayers runs only when the game goes on, and it also recomputes both
                ' colours' routes for the new position.
                SwapPlayers()
            Catch ex As Exception
                ' An error in any step is reported and the rest of the move is skipped, so the
                ' turn is not swapped.
                If Debugrun Then WriteLog("------ERROR DUMP------")
                If Debugrun Then WriteLog(GetErrorLineNumber(ex))
                If Debugrun Then WriteLog(ex.Message)
                If Debugrun Then WriteLog(ex.StackTrace)
                If Debugrun AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Message)
                If Debugrun AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Source)
                If Debugrun Then WriteLog("----------------------")
                MsgBox("[DoBoardDragDrop] Error: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes the turn between the two PlayerSequence entries, so CurrentPlayer goes from 0 to 1
    ''' and from 1 back to 0. It rebuilds both colours' routes and updates the current-player
    ''' picture and prompt. While the game is Running and the new player is a ComputerOpponent, it
    ''' starts that side's computer move at once.
    ''' </summary>
    Public Sub SwapPlayers()
        Dim StatusTxt As String
        CurrentPlayer = CurrentPlayer + 1
        If CurrentPlayer = 2 Then
            CurrentPlayer = 0
        End If

        ' FirstMoveMade makes the undo button switch to its active picture on the first swap only.
        If FirstMoveMade = False Then
            FirstMoveMade = True
            MainFrm.pb_undo.Image = graphics.pb_rollback_active.Image
        End If

        ' Both colours are analysed because the move just made can open or block fields for either
        ' side; for example, a capture frees a field.
        AnalyseMe("Blue")
        AnalyseMe("Red")
        StatusTxt = PlayerSequence(CurrentPlayer).myAlias & " make your move."
        Select Case PlayerSequence(CurrentPlayer).myColor
            Case "Red"
                If Debugrun Then WriteLog("[Swapplayers] Setting current player image")
                MainFrm.pctCurrPlayer.Image = graphics.elephant_red_75px.Image
                MainFrm.txt_info.Text = StatusTxt
            Case "Blue"
                MainFrm.pctCurrPlayer.Image = graphics.elephant_blue_75px.Image
                MainFrm.txt_info.Text = StatusTxt

        End Select

        ' A human's turn ends here and waits for mouse input, while a computer's turn is played
        ' from inside this call.
        If GameStage = "Running" And PlayerSequence(CurrentPlayer).myTypeOfPlayer = ComputerOpponent Then
            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Red"
                    SimMod.doRedMove()
                Case "Blue"
                    SimMod.doBlueMove()
            End Select
        End If
        ' Focus moves to the current-player picture and away from the board field that had it.
        MainFrm.pctCurrPlayer.Select()
    End Sub

    ''' <summary>
    ''' Accepts the drag as a copy on any field that raises DragEnter. DoDragDrop offers only Copy,
    ''' so this effect is what permits the drop. Which fields can raise the event at all is decided
    ''' by AllowDrop, which DoBoardMouseMove sets.
    ''' </summary>
    Public Sub DoBoardDragEnter(ByRef sender As Object, ByRef e As DragEventArgs, ByVal pb As PictureBox)
        e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Arms a drag on a left press over a pawn that belongs to the current player and has at least
    ''' one move; the drag itself starts in DoBoardMouseMove. A right press shows details of the
    ''' field and its pawn, including MiniMaxCellValue and SimMod.Value4Blue.
    ''' </summary>
    Public Sub DoBoardMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim PawnInx As Integer
        Dim pb As Windows.Forms.PictureBox
        pb = sender
        ' An empty Tag means an empty field and gives -1. A non-empty Tag that maps to no pawn is
        ' reported, and the handler ends.
        If pb.Tag = "" Then
            PawnInx = -1
        Else
            PawnInx = GetPawnInx(pb.Tag)
            If PawnInx = -1 Then
                MsgBox("Could not find Pawn Index for " & pb.Tag)
                Exit Sub
            End If
        End If
        ' Left presses on empty fields do nothing, and so does any left press once the game is
        ' Idle.
        If e.Button = Windows.Forms.MouseButtons.Left And PawnInx >= 0 Then
            If GameStage = "Idle" Then
                Exit Sub
            End If
            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Red" 'With Red

                    ' Both colour branches apply the same test: the pawn's PlayerInx must equal
                    ' CurrentPlayer, and the last AnalyseMe must have set CanMove.
                    If Pawns(PawnInx).PlayerInx = CurrentPlayer And Pawns(PawnInx).CanMove Then
                        MouseIsDown = True
                        Exit Sub
                    End If

                Case "Blue" 'With Blue

                    If Pawns(PawnInx).PlayerInx = CurrentPlayer And Pawns(PawnInx).CanMove Then
                        MouseIsDown = True
                        Exit Sub
                    End If

            End Select

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right press on an empty field shows only the field name and its AllowDrop state,
            ' which stays as the last drag left it.
            If PawnInx = -1 Then
                MsgBox("Empty Cell:" & vbCrLf & _
                       "Location Clicked :" & pb.Name & vbCrLf & _
                       "Allow DragDrop : " & pb.AllowDrop & vbCrLf, MsgBoxStyle.Information, "Game says")
            Else

                MsgBox("Cell:" & vbCrLf & _
                       "Location Clicked :" & pb.Name & vbCrLf & _
                       "My Current Location :" & Pawns(PawnInx).MyCurrentLocation & vbCrLf & _
                       "My Array Index :" & PawnInx.ToString & vbCrLf & _
                       "My Picture :" & Pawns(PawnInx).MyPicBox.Name & vbCrLf & _
                       "Animal :" & Pawns(PawnInx).Animal & vbCrLf & _
                       "Colour :" & Pawns(PawnInx).MyColor & vbCrLf & _
                       "Power :" & Pawns(PawnInx).Strength & vbCrLf & _
                       "Allow DragDrop : " & pb.AllowDrop & vbCrLf & _
                       "Tag : " & pb.Tag & vbCrLf & _
                       "Can Move: " & Pawns(PawnInx).CanMove & vbCrLf & _
                       "Route : " & Pawns(PawnInx).Route & vbCrLf & _
                       "Cell Value : " & MiniMaxCellValue(PawnInx) & vbCrLf & _
                       "Blue Value : " & SimMod.Value4Blue() & vbCrLf, MsgBoxStyle.Information, "Game says")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Closes the board fields as drop targets before the dragged pawn's own fields are opened. The
    ''' InStr test is true when the name's first three characters occur within pb_, which holds for
    ''' every name that starts with pb_.
    ''' </summary>
    Public Sub DisAllowDropInALL()
        Dim pb As PictureBox
        For Each pb In MainFrm.Controls.OfType(Of PictureBox)()
            If InStr("pb_", Left(pb.Name, 3)) Then
                pb.AllowDrop = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the drag on the first mouse move after DoBoardMouseDown set MouseIsDown. It opens
    ''' exactly the fields in the pawn's Route as drop targets and then calls DoDragDrop.
    ''' </summary>
    Public Sub DoBoardMouseMove(ByRef sender As Object, ByRef e As Windows.Forms.MouseEventArgs)
        'DO NOT SET PCTPICKEDPAWN to Visible := True => Will alter layerpositions and therefore also the pictureboxes.....
        If MouseIsDown Then
            Dim PawnInx As Integer = -1
            ' A move that starts over an empty field disarms the drag, since there is no pawn to
            ' carry.
            If sender.tag = "" Then
                MouseIsDown = False
                Exit Sub
            End If
            PawnInx = GetPawnInx(sender.tag)
            If PawnInx = -1 Then
                MsgBox("Could not find Pawn Index for " & sender.Tag)
                Exit Sub
            End If
            'Find all cells the Pawn may move to and set alloeDrop = Yes for all of them
            'But first set alloeDrop = No for all other cells.
            DisAllowDropInALL()
            ' Route is a comma list of field names, e.g. pb_C04,pb_D05. It is not empty here,
            ' because the press was armed only while CanMove was True, and in this module CanMove
            ' becomes True only in Add2Route, together with a Route entry.
            Dim MoveStack() As String = Pawns(PawnInx).Route.Split(",")
            For Each MovePossibility As String In MoveStack
                ' Each Route entry must name a control on MainFrm; otherwise pb_hulp is Nothing
                ' and setting AllowDrop throws.
                Dim pb_hulp As PictureBox = MainFrm.Controls(MovePossibility)
                pb_hulp.AllowDrop = True
            Next
            If e.Button = Windows.Forms.MouseButtons.Left And MouseIsDown Then
                ' DoDragDrop returns only when the drag ends, and the source keeps getting
                ' MouseMove events meanwhile; MouseIsDown is reset before it so one press gives
                ' one drag.
                MouseIsDown = False
                sender.DoDragDrop(sender, DragDropEffects.Copy)
            End If
            ' MouseIsDown is cleared on every path, including a move with another button held, so
            ' later moves without a new press start no drag.
            MouseIsDown = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Route and CanMove for every pawn of colour Kleur from the current board. Rats are
    ''' checked here directly, on land also through Move2FieldAllowed; all other animals go through
    ''' it, and Lions and Tigers also get river jumps.
    ''' </summary>
    Public Sub AnalyseMe(Kleur As String)

        Dim EnemyColor As String
        Dim PawnInx As Integer

        EnemyColor = ""
        ' Any colour other than Red is treated as Blue, with Red as its enemy.
        Select Case Kleur
            Case "Red"
                EnemyColor = "Blue"
            Case Else
                EnemyColor = "Red"
        End Select
        'First rube out the current moveStack.
        For PawnInx = 0 To Pawns.Length - 1
            ' Route and CanMove are cleared for the whole colour first, so a pawn with no legal
            ' field ends with an empty Route and CanMove False.
            If Pawns(PawnInx).MyColor = Kleur Then
                Pawns(PawnInx).Route = ""
                Pawns(PawnInx).CanMove = False
            End If
        Next

        'Now create a MoveStack per Pawn
        For PawnInx = 0 To Pawns.Length - 1
            ' Pawns whose location contains "home" get no route. Get_Aangrenzend refills the
            ' shared Aangrenzend array for this pawn's field, so the loop below must come straight
            ' after it.
            If Pawns(PawnInx).MyColor = Kleur And InStr(Pawns(PawnInx).MyCurrentLocation, "home") = 0 Then
                Get_Aangrenzend(Pawns(PawnInx).MyCurrentLocation)
                For Each Veld In Aangrenzend 'Array with all surrounding fields.
                    Select Case Pawns(PawnInx).Animal
                        Case "Rat"
                            'if in pit then for each Animal in a bordering pit or home cell
                            If InStr(Watervelden, Pawns(PawnInx).MyCurrentLocation) Then
                                ' A rat in the water may move only to an empty field or to one
                                ' holding a rat; Move2FieldAllowed is not consulted on this path.
                                If Veld.Animal = "Rat" Or Veld.Tag = "" Then
                                    Add2Route(PawnInx, Veld.Veld.Name)
                                End If
                            Else

                                ' if Animal has a neighboring cell with a lower rank , home or is an Elephant (and jumped oppenent is a rat in the river) Then
                                If InStr(Watervelden, Pawns(PawnInx).MyCurrentLocation) = False Then
                                    ' On land the rat may move to an empty field (Strength -1), to
                                    ' a field whose pawn is no stronger (trapped pawns count as
                                    ' 0), or onto an enemy elephant; Move2FieldAllowed keeps it
                                    ' out of its own den and off its own pawns.
                                    If (Pawns(PawnInx).Strength >= Veld.Strength Or _
                                            Veld.Tag = "" Or _
                                            (Veld.Animal = "Elephant" And Veld.Kleur = EnemyColor)) And _
                                            Move2FieldAllowed(PawnInx, Veld.Veld.Name) Then
                                        Add2Route(PawnInx, Veld.Veld.Name)
                                    End If
                                End If
                            End If
                        Case Else
                            ' Every other animal is judged only by Move2FieldAllowed, once for
                            ' each neighbouring field.
                            If Move2FieldAllowed(PawnInx, Veld.Veld.Name) Then
                                Add2Route(PawnInx, Veld.Veld.Name)
                            End If
                    End Select
                Next Veld

                Select Case Pawns(PawnInx).Animal
                    Case "Lion", "Tiger"
                        ' Lions and Tigers add their river jumps after their ordinary moves, so
                        ' jump targets appear at the end of Route.
                        DoWaterJumpers(PawnInx)

                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Appends Destination to the pawn's comma-separated Route and marks the pawn as movable. For
    ''' example, an empty Route becomes pb_C04, and the next call makes it pb_C04,pb_D05. The same
    ''' destination added twice appears twice.
    ''' </summary>
    Public Sub Add2Route(Inx As Integer, Destination As String)
        If Pawns(Inx).Route.Length = 0 Then
            Pawns(Inx).Route = Destination
        Else
            Pawns(Inx).Route = Pawns(Inx).Route & "," & Destination
        End If
        Pawns(Inx).CanMove = True
    End Sub

    ''' <summary>
    ''' Decides whether a pawn may end on Destination; AnalyseMe calls it for every animal (the
    ''' rat on land only), and DoWaterJumpers for jumps. The ElseIf order is the rule set: own den
    ''' refused, empty land allowed, empty river only for the rat, and on an occupied field own colour
    ''' refused before any capture test. Strength is the stored value, so a Lion in an enemy trap
    ''' (0) can be taken by a Cat (2).
    ''' </summary>
    Public Function Move2FieldAllowed(PawnInx As Integer, Destination As String) As Boolean
        Dim Allowed As Boolean = False
        Dim DestInx As Integer = -1
        Dim MyColor As String = Pawns(PawnInx).MyColor
        ' DestInx is the pawn on the target field, or -1 when the field is empty. Destination must
        ' name an existing control on MainFrm.
        DestInx = GetPawnInxOnVeld(MainFrm.Controls(Destination).Name)
        If Destination = "pb_I04" And Pawns(PawnInx).MyColor = "Red" Then
            'A pawn may not enter its own den.
            Allowed = False
        ElseIf Destination = "pb_A04" And Pawns(PawnInx).MyColor = "Blue" Then
            Allowed = False
        ElseIf DestInx = -1 And InStr(Watervelden, Destination) = 0 Then
            Allowed = True
        ElseIf DestInx = -1 And InStr(Watervelden, Destination) <> 0 And Pawns(PawnInx).Animal = "Rat" Then
            'Only the rat may swim.
            Allowed = True
        ElseIf DestInx <> -1 Then
            ' A pawn of one's own colour always blocks, before any rule about animals applies.
            If Pawns(DestInx).MyColor = MyColor Then
                Allowed = False
            ElseIf Pawns(PawnInx).Animal = "Rat" And InStr(Watervelden, Pawns(PawnInx).MyCurrentLocation) = 0 And Pawns(DestInx).Animal = "Elephant" Then
                Allowed = True
            ElseIf Pawns(PawnInx).Animal <> "Rat" And InStr(Watervelden, Destination) <> 0 Then
                Allowed = False
            ElseIf Pawns(PawnInx).Animal = "Elephant" And Pawns(DestInx).Animal = "Rat" Then
                Allowed = False
            ElseIf Pawns(PawnInx).Strength >= Pawns(DestInx).Strength Then
                Allowed = True
            End If
        End If
        Return Allowed
    End Function

    ''' <summary>
    ''' Adds the river jumps for a Lion or Tiger standing on a bank field. Vertical jumps link rows
    ''' G and C across rows F, E and D in columns 02, 03, 05 and 06. Horizontal jumps link columns
    ''' 01, 04 and 07 in rows D, E and F across the two fields between. A jump is added only when
    ''' Move2FieldAllowed accepts the landing field and every field jumped over has an empty Tag, so
    ''' any occupant blocks it.
    ''' </summary>
    Private Sub DoWaterJumpers(i As Integer)
        Select Case Pawns(i).MyCurrentLocation
            ' For example, from pb_G02 the pawn lands on pb_C02, and only when pb_F02, pb_E02 and
            ' pb_D02 are all empty.
            Case "pb_G02"
                If Move2FieldAllowed(i, "pb_C02") Then
                    If MainFrm.pb_F02.Tag = "" And MainFrm.pb_E02.Tag = "" And MainFrm.pb_D02.Tag = "" Then
                        Add2Route(i, "pb_C02")
                        Exit Sub
                    End If
                End If
            Case "pb_G03"
                If Move2FieldAllowed(i, "pb_C03") Then
                    If MainFrm.pb_F03.Tag = "" And MainFrm.pb_E03.Tag = "" And MainFrm.pb_D03.Tag = "" Then
                        Add2Route(i, "pb_C03")
                        Exit Sub
                    End If
                End If
            Case "pb_G05"
                If Move2FieldAllowed(i, "pb_C05") Then
                    If MainFrm.pb_F05.Tag = "" And MainFrm.pb_E05.Tag = "" And MainFrm.pb_D05.Tag = "" Then
                        Add2Route(i, "pb_C05")
                        Exit Sub
                    End If
                End If
            Case "pb_G06"
                If Move2FieldAllowed(i, "pb_C06") Then
                    If MainFrm.pb_F06.Tag = "" And MainFrm.pb_E06.Tag = "" And MainFrm.pb_D06.Tag = "" Then
                        Add2Route(i, "pb_C06")
                        Exit Sub
                    End If
                End If
            Case "pb_C02"
                If Move2FieldAllowed(i, "pb_G02") Then
                    If MainFrm.pb_F02.Tag = "" And MainFrm.pb_E02.Tag = "" And MainFrm.pb_D02.Tag = "" Then
                        Add2Route(i, "pb_G02")
                        Exit Sub
                    End If
                End If
            Case "pb_C03"
                If Move2FieldAllowed(i, "pb_G03") Then
                    If MainFrm.pb_F03.Tag = "" And MainFrm.pb_E03.Tag = "" And MainFrm.pb_D03.Tag = "" Then
                        Add2Route(i, "pb_G03")
                        Exit Sub
                    End If
                End If
            Case "pb_C05"
                If Move2FieldAllowed(i, "pb_G05") Then
                    If MainFrm.pb_F05.Tag = "" And MainFrm.pb_E05.Tag = "" And MainFrm.pb_D05.Tag = "" Then
                        Add2Route(i, "pb_G05")
                        Exit Sub
                    End If
                End If
            Case "pb_C06"
                If Move2FieldAllowed(i, "pb_G06") Then
                    If MainFrm.pb_F06.Tag = "" And MainFrm.pb_E06.Tag = "" And MainFrm.pb_D06.Tag = "" Then
                        Add2Route(i, "pb_G06")
                        Exit Sub
                    End If
                End If
            Case "pb_D01"
                If Move2FieldAllowed(i, "pb_D04") Then
                    If MainFrm.pb_D02.Tag = "" And MainFrm.pb_D03.Tag = "" Then
                        Add2Route(i, "pb_D04")
                        Exit Sub
                    End If
                End If
            Case "pb_E01"
                If Move2FieldAllowed(i, "pb_E04") Then
                    If MainFrm.pb_E02.Tag = "" And MainFrm.pb_E03.Tag = "" Then
                        Add2Route(i, "pb_E04")
                        Exit Sub
                    End If
                End If
            Case "pb_F01"
                If Move2FieldAllowed(i, "pb_F04") Then
                    If MainFrm.pb_F02.Tag = "" And MainFrm.pb_F03.Tag = "" Then
                        Add2Route(i, "pb_F04")
                        Exit Sub
                    End If
                End If
            ' On column 04 a pawn sits between two stretches of water, so both directions are
            ' tried and both jumps may be added.
            Case "pb_D04"
                If Move2FieldAllowed(i, "pb_D01") Then
                    If MainFrm.pb_D02.Tag = "" And MainFrm.pb_D03.Tag = "" Then
                        Add2Route(i, "pb_D01")
                    End If
                End If
                If Move2FieldAllowed(i, "pb_D07") Then
                    If MainFrm.pb_D05.Tag = "" And MainFrm.pb_D06.Tag = "" Then
                        Add2Route(i, "pb_D07")
                        Exit Sub
                    End If
                End If
            Case "pb_E04"
                If Move2FieldAllowed(i, "pb_E01") Then
                    If MainFrm.pb_E02.Tag = "" And MainFrm.pb_E03.Tag = "" Then
                        Add2Route(i, "pb_E01")
                    End If
                End If
                If Move2FieldAllowed(i, "pb_E07") Then
                    If MainFrm.pb_E05.Tag = "" And MainFrm.pb_E06.Tag = "" Then
                        Add2Route(i, "pb_E07")
                        Exit Sub
                    End If
                End If
            Case "pb_F04"
                If Move2FieldAllowed(i, "pb_F01") Then
                    If MainFrm.pb_F02.Tag = "" And MainFrm.pb_F03.Tag = "" Then
                        Add2Route(i, "pb_F01")
                    End If
                End If
                If Move2FieldAllowed(i, "pb_F07") Then
                    If MainFrm.pb_F05.Tag = "" And MainFrm.pb_F06.Tag = "" Then
                        Add2Route(i, "pb_F07")
                        Exit Sub
                    End If
                End If
            Case "pb_D07"
                If Move2FieldAllowed(i, "pb_D04") Then
                    If MainFrm.pb_D05.Tag = "" And MainFrm.pb_D06.Tag = "" Then
                        Add2Route(i, "pb_D04")
                        Exit Sub
                    End If
                End If
            Case "pb_E07"
                If Move2FieldAllowed(i, "pb_E04") Then
                    If MainFrm.pb_E05.Tag = "" And MainFrm.pb_E06.Tag = "" Then
                        Add2Route(i, "pb_E04")
                        Exit Sub
                    End If
                End If
            Case "pb_F07"
                If Move2FieldAllowed(i, "pb_F04") Then
                    If MainFrm.pb_F05.Tag = "" And MainFrm.pb_F06.Tag = "" Then
                        Add2Route(i, "pb_F04")

                        Exit Sub
                    End If
                End If
        End Select


    End Sub


    ''' <summary>
    ''' Refills the shared Aangrenzend array with one entry per neighbour of Cell, taken from the
    ''' comma list that Buren stores under that key. Each entry holds the neighbouring field and a
    ''' snapshot of its pawn: index, Tag, animal, colour and strength. An empty field gets PawnInx
    ''' -1, blank text and Strength -1, so any pawn's strength is at least that value.
    ''' </summary>
    Public Sub Get_Aangrenzend(Cell As String)
        Dim i As Integer, tmpPawnInx As Integer

        Try
            tmpPawnInx = -1
            Dim StackItems() As String = CStr(Buren.Item(Cell)).Split(",")
            ' The array is dropped first so that no entry from the previous cell survives; it then
            ' grows by one slot per neighbour.
            If Aangrenzend IsNot Nothing Then Aangrenzend = Nothing
            For Each X In StackItems

                If Aangrenzend Is Nothing Then
                    ReDim Aangrenzend(0)
                    i = 0
                Else
                    i = Aangrenzend.Length
                    ReDim Preserve Aangrenzend(i)
                End If
                Aangrenzend(i).Veld = MainFrm.Controls(X)
                If Aangrenzend(i).Veld.Tag = "" Then
                    Aangrenzend(i).PawnInx = -1
                    Aangrenzend(i).Tag = ""
                    Aangrenzend(i).Animal = ""
                    Aangrenzend(i).Strength = -1
                    Aangrenzend(i).Kleur = ""
                Else
                    ' A non-empty Tag must map to a pawn here; an index of -1 would fail on Pawns
                    ' and end in the error message below.
                    tmpPawnInx = GetPawnInxOnVeld(X)
                    Aangrenzend(i).PawnInx = tmpPawnInx
                    Aangrenzend(i).Tag = Aangrenzend(i).Veld.Tag
                    Aangrenzend(i).Animal = Pawns(tmpPawnInx).Animal
                    Aangrenzend(i).Strength = Pawns(tmpPawnInx).Strength
                    Aangrenzend(i).Kleur = Pawns(tmpPawnInx).MyColor

                    ' A pawn standing on one of the trap fields listed for its colour counts as
                    ' strength 0, the same fields SetPower uses. For example, a Red Lion on pb_B04
                    ' is entered with 0 instead of 7.
                    If InStr("pb_A03 pb_A05 pb_B04", Pawns(tmpPawnInx).MyCurrentLocation) And Pawns(tmpPawnInx).MyColor = "Red" Then
                        Aangrenzend(i).Strength = 0
                    End If

                    If InStr("pb_I03 pb_I05 pb_H04", Pawns(tmpPawnInx).MyCurrentLocation) And Pawns(tmpPawnInx).MyColor = "Blue" Then
                        Aangrenzend(i).Strength = 0
                    End If

                End If

            Next
        Catch ex As Exception
            ' On failure the array holds only the neighbours filled so far, and AnalyseMe then
            ' works from that shorter list.
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Message)
            If Debugrun AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Source)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[GetAangrenzend] Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Animates a pawn image from Bron to Bestemming using the spare pb_temp box. The source's
    ''' image, tooltip and Tag are cleared first, and pb_temp is then stepped across the form with
    ''' DoEvents and a short Sleep after each step. At the end the image lands in Bestemming, and
    ''' pb_temp is hidden and parked at (0, 0). The target's Tag and tooltip are left to the caller.
    ''' </summary>
    Public Sub MoveFromA2B(ByRef Bron As PictureBox, ByRef Bestemming As PictureBox)
        Dim xStep As Long, yStep As Single, loopingx As Single, loopingy As Single
        Dim timedelay As Integer, diagonaltimedelay As Integer

        Try
            MainFrm.pb_temp.Image = Bron.Image
            ' pb_temp is parented to the form so that its Location uses the same coordinates as
            ' the field boxes, which are direct children of MainFrm.
            MainFrm.pb_temp.Parent = MainFrm
            MainFrm.pb_temp.Location = Bron.Location
            Application.DoEvents()
            MainFrm.pb_temp.Visible = True

            'vertical and horizontal movement wil speed up via timedelay amd Diagonal movewment will be slowed down via diagonaltimedelay
            timedelay = 10 'Cell to Cell in milliseconds
            diagonaltimedelay = 50


            'Move pb_source to pb, a not visible cell. Its purpose is to hide the flicker effect.
            MainFrm.pb_temp.BringToFront() 'This pb_temp hides the flicker of the original cell.
            ' The source is emptied only after pb_temp covers it, so the field does not visibly
            ' blank before the moving copy appears.
            Bron.Image = Nothing
            MainFrm.ToolTip.SetToolTip(Bron, "")
            Bron.Tag = ""


            Dim current_x As Long
            Dim current_y As Long
            Dim end_x As Long
            Dim end_y As Long

            ' start animation. '
            current_x = MainFrm.pb_temp.Location.X
            current_y = MainFrm.pb_temp.Location.Y
            end_x = Bestemming.Location.X
            end_y = Bestemming.Location.Y


            ' Equal Y means a horizontal move, stepped 4 pixels at a time. Every other move,
            ' including a straight vertical one, takes the sloped branch, and because that branch
            ' is never reached with equal Y its slope never divides by zero.
            If current_y = end_y Then 'Horizontal Movement
                yStep = 1
                If end_x > current_x Then
                    xStep = 4
                Else
                    xStep = -4
                End If
                loopingy = current_y
                ' xStep * yStep is plus or minus 4 here. When the distance is not a multiple of 4
                ' the loop stops short, and the Left assignment after it snaps the box onto the
                ' target.
                For loopingx = current_x To end_x Step xStep * yStep
                    MainFrm.pb_temp.Location = New Point(loopingx, loopingy)
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(timedelay)
                    MainFrm.pb_temp.BringToFront()
                Next loopingx
                MainFrm.pb_temp.Left = Bestemming.Left
            Else
                'Diagonal Movement
                If end_y > current_y Then
                    ' In this branch xStep is the vertical step of 10 pixels, signed toward the
                    ' target row, and yStep is the horizontal distance per vertical pixel. For
                    ' example, from (100, 200) to (160, 140) xStep is -10 and yStep is 60 / 60 =
                    ' 1, so each step moves 10 up and 10 right; a vertical move gives yStep 0.
                    xStep = 10
                Else
                    xStep = -10
                End If
                yStep = (end_x - current_x) / Math.Abs(current_y - end_y)
                loopingx = current_x
                For loopingy = current_y To end_y Step xStep
                    loopingx = loopingx + yStep * Math.Abs(xStep) 'xStep regelen op veld=20pixels
                    MainFrm.pb_temp.Location = New Point(loopingx, loopingy)
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(diagonaltimedelay)
                    MainFrm.pb_temp.BringToFront()
                Next loopingy
                ' Left and Top are taken from the target afterwards, so the final position is
                ' exact whatever the steps reached.
                MainFrm.pb_temp.Left = Bestemming.Left
                MainFrm.pb_temp.Top = Bestemming.Top
            End If
            MainFrm.pb_temp.BringToFront()
            Bestemming.BringToFront()
            ' The image is copied from pb_temp, which still holds the source image; for a capture,
            ' StrikePawn has already copied the victim's image away.
            Bestemming.Image = MainFrm.pb_temp.Image
            MainFrm.pb_temp.Visible = False
            MainFrm.pb_temp.Location = New System.Drawing.Point(0, 0)
        Catch ex As Exception

            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[MoveFromA2B] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[MoveFromA2B] Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ends the game by setting GameStage to Idle, which makes DoBoardMouseDown ignore left presses
    ''' and keeps SwapPlayers from starting computer moves. With SetCrown the crown is shown and the
    ''' current-player picture takes CurrentPlayer's colour, so callers must call this before the
    ''' turn is swapped; a draw passes False. The yield and draw buttons switch to their inactive
    ''' pictures.
    ''' </summary>
    Public Sub SetGameOver(Optional SetCrown As Boolean = True)

        GameStage = "Idle"
        If SetCrown = True Then
            If PlayerSequence(CurrentPlayer).myColor = "Red" Then
                MainFrm.pctCurrPlayer.Image = graphics.elephant_red_75px.Image
                MainFrm.crown.BringToFront()
                MainFrm.crown.Visible = True
            Else
                MainFrm.pctCurrPlayer.Image = graphics.elephant_blue_75px.Image
                MainFrm.crown.BringToFront()
                MainFrm.crown.Visible = True
            End If
        End If
        MainFrm.txt_info.Text = "Game Over"
        MainFrm.pb_yield_button.Image = graphics.pb_yield_inactive.Image
        MainFrm.pb_draw_button.Image = graphics.pb_draw_inactive.Image
    End Sub

    ''' <summary>
    ''' Returns MyString shortened to fit Width pixels in Font, as TextRenderer.MeasureText produces
    ''' it under ModifyString. How the text is shortened, e.g. with an ellipsis, depends on
    ''' FormatFlags.
    ''' </summary>
    Public Function CompactString(ByVal MyString As String, ByVal Width As Integer, Font As Font, FormatFlags As TextFormatFlags) As String
        'Function used for trimming strings.
        Dim ResizedString As String
        ' ModifyString makes MeasureText write the shortened text into the string it is given, so
        ' a separate copy keeps the caller's string unchanged.
        ResizedString = String.Copy(MyString)
        TextRenderer.MeasureText(ResizedString, Font, New Size(Width, 0), FormatFlags Or TextFormatFlags.ModifyString)
        Return ResizedString
    End Function

    ''' <summary>
    ''' Clears the status strip item named "status". DoEvents repaints it at once, which matters
    ''' while the UI thread is busy in animations and sleeps.
    ''' </summary>
    Public Sub LeegStatus()
        MainFrm.lbl_status.Items("status").Text = ""
        Application.DoEvents()
    End Sub

    Public Sub MeldStatus(Bericht As String)
        MainFrm.lbl_status.Items("status").Text = Bericht
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Log shows the text in the status strip only; it writes nothing to the debug log file, which
    ''' is WriteLog's job.
    ''' </summary>
    Public Sub Log(Txt As String)
        MeldStatus(Txt)
    End Sub

    ''' <summary>
    ''' Reports the source line of the top frame of the exception's stack trace, which is the method
    ''' that threw. The line number comes from debug symbols, and GetFileLineNumber gives 0 when
    ''' they are not available.
    ''' </summary>
    Function GetErrorLineNumber(ByRef ex As Exception) As String
        Dim botline = New Diagnostics.StackTrace(ex, True)
        Return "Error at Line: " & botline.GetFrame(0).GetFileLineNumber.ToString
    End Function

    ''' <summary>
    ''' Appends Msg and a line break to DebugLogFile, creating LogDir first when it is absent. Each
    ''' call opens and closes the file, so each line is written out before the call returns. A
    ''' failure is shown in a message box instead of being thrown to the caller.
    ''' </summary>
    Public Sub WriteLog(Msg As String)
        Try
            If Not System.IO.Directory.Exists(LogDir) Then
                System.IO.Directory.CreateDirectory(LogDir)
            End If
            Using w As System.IO.StreamWriter = System.IO.File.AppendText(DebugLogFile)
                w.Write(Msg & vbCrLf)
                w.Flush()
            End Using
        Catch ex As Exception
            MsgBox("[WriteLog] error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Scores pawn i as a fixed base for its animal plus a field bonus, looked up by field name in
    ''' that animal's table. For indices 8 and above, the field is first mapped through Opposite
    ''' before the lookup. For example, a Tiger whose table gives 5 on its field scores 805, and an
    ''' animal that matches no case scores 0.
    ''' </summary>
    Public Function MiniMaxCellValue(i As Integer) As Integer
        MiniMaxCellValue = 0
        Dim CurrField As String
        CurrField = Pawns(i).MyCurrentLocation
        If i >= 8 Then
            CurrField = Opposite.Item(CurrField)
        End If
        Select Case Pawns(i).Animal
            Case "Rat"
                MiniMaxCellValue = 500 + (Rat.Item(CurrField))
            Case "Cat"
                MiniMaxCellValue = 200 + (Cat.Item(CurrField))
            Case "Wolf"
                MiniMaxCellValue = 300 + (Wolf.Item(CurrField))
            Case "Dog"
                MiniMaxCellValue = 400 + (Dog.Item(CurrField))
            Case "Panther"
                MiniMaxCellValue = 500 + (Panther.Item(CurrField))
            Case "Tiger"
                MiniMaxCellValue = 800 + (Tiger.Item(CurrField))
            Case "Lion"
                MiniMaxCellValue = 900 + (Lion.Item(CurrField))
            Case "Elephant"
                MiniMaxCellValue = 1000 + (Elephant.Item(CurrField))

        End Select

    End Function
    ''' <summary>
    ''' Shows the picture of the pawn in the last MoveHistory record in the slot for its colour,
    ''' looked up on the graphics form by a name built from colour and animal. Outside a Running
    ''' game, or with no history, both slots show the elephants.
    ''' </summary>
    Public Sub SetMovePicture()
        Dim PawnInx As Integer = -1
        Dim TxtMove As String = "pb_x_y"
        Dim pb As PictureBox = Nothing

        If GameStage = "Running" And MoveHistoryInx <> -1 Then
            PawnInx = MoveHistory(MoveHistoryInx).PawnInx
            ' The colour is substituted first; red and blue contain no y, so the second Replace
            ' changes only the placeholder. For example, a Blue Wolf gives pb_blue_wolf.
            TxtMove = TxtMove.Replace("x", LCase(Pawns(PawnInx).MyColor))
            TxtMove = TxtMove.Replace("y", LCase(Pawns(PawnInx).Animal))
            pb = graphics.Controls(TxtMove)
            Select Case Pawns(PawnInx).MyColor
                Case "Red"
                    MainFrm.RedMove.Image = pb.Image
                Case "Blue"
                    MainFrm.BlueMove.Image = pb.Image
            End Select
        Else
            MainFrm.RedMove.Image = graphics.pb_red_elephant.Image
            MainFrm.BlueMove.Image = graphics.pb_blue_elephant.Image
        End If
    End Sub


    ''' <summary>
    ''' Returns the strength pawn i should have on its current field and updates that field's
    ''' tooltip: 0 on a trap field listed for its colour, otherwise the animal's rank, from Rat 1 up
    ''' to Elephant 8. It logs entering a trap, and it logs leaving one when the stored Strength is
    ''' still 0. It must therefore run after MyCurrentLocation is updated and before Strength is
    ''' overwritten with the result.
    ''' </summary>
    Public Function SetPower(ByVal i As Integer) As Integer
        Dim pb As PictureBox, Newstrength As Integer = 0

        pb = MainFrm.Controls(Pawns(i).MyCurrentLocation)
        ' The location is matched as a substring of the list, e.g. pb_B04 for a Red pawn. The same
        ' fields count as 0 in Get_Aangrenzend.
        If InStr("pb_A03, pb_A05, pb_B04,", Pawns(i).MyCurrentLocation) And Pawns(i).MyColor = "Red" Then
            'Strength reduced to zero when in a enemy trap.
            Newstrength = 0
            MainFrm.ToolTip.SetToolTip(pb, Pawns(i).Animal & "(Trapped, Power=0)")
            Log(Pawns(i).Animal & " is caught in a trap, power is reduced to 0")
        ElseIf InStr("pb_I03, pb_I05, pb_H04,", Pawns(i).MyCurrentLocation) And Pawns(i).MyColor = "Blue" Then
            'Strength reduced to zero when in a enemy trap.
            Newstrength = 0
            MainFrm.ToolTip.SetToolTip(pb, Pawns(i).Animal & "(Trapped, Power=0)")
            Log(Pawns(i).Animal & " is caught in a trap, power is reduced to 0")
        Else
            Select Case Pawns(i).Animal
                Case "Rat"
                    Newstrength = 1
                Case "Cat"
                    Newstrength = 2
                Case "Wolf"
                    Newstrength = 3
                Case "Dog"
                    Newstrength = 4
                Case "Panther"
                    Newstrength = 5
                Case "Tiger"
                    Newstrength = 6
                Case "Lion"
                    Newstrength = 7
                Case "Elephant"
                    Newstrength = 8
            End Select
            MainFrm.ToolTip.SetToolTip(pb, Pawns(i).Animal & "(Power=" & Newstrength.ToString & ")")
            ' A stored Strength of 0 means the pawn was last given trap strength. For example, a
            ' Red Tiger moving from pb_A03 to pb_A02 returns 6 and logs the restore, while a pawn
            ' landing on either den field is not logged.
            If InStr("pb_I04,pb_A04", pb.Name) = 0 And Pawns(i).Strength = 0 Then
                Log(Pawns(i).Animal & " is out of the trap, power is restored to " & Newstrength.ToString)
            End If
        End If
        Return Newstrength
    End Function

End Module
