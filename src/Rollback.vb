' A dialog that undoes moves by walking the shared MoveHistory array back from its newest record
' to a chosen one. Load fills the list newest first and selects the newest move. The arrow keys
' and mouse clicks rewrite the summary of what a rollback to the selected record will do. The undo
' button can first save the whole game as a restore point through the Write* helpers under one new
' version number. It then restores the board images and tags, revives captured pawns, truncates
' MoveHistory and KilledPawns, rebuilds the move counters and labels on MainFrm, and gives the
' turn back.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite

Public Class Rollback
    ''' <summary>
    ''' Enables undo before SelecteerRestorePoint runs, because that method disables it again when
    ''' there is no history. A description is prefilled if the checkbox is already checked when the
    ''' form opens.
    ''' </summary>
    Private Sub Rollback_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btn_undo.Enabled = True

        SelecteerRestorePoint()
        SetUitleg()

        If chk_restorepoint.Checked Then
            Txt_Description.Enabled = True
            Txt_Description.Text = GenerateDescription()
        End If
    End Sub
    ''' <summary>
    ''' Lists the history newest first, so item 0 is always the latest move and rolling back to it
    ''' undoes exactly one move. Columns: record number, player alias, move number, source,
    ''' destination, kill count.
    ''' </summary>
    Private Sub SelecteerRestorePoint()
        lv.Items.Clear()
        Dim pb As PictureBox = Nothing

        ' A history of Nothing means no move has been recorded yet, so the dialog shows a status
        ' message and disables undo.
        If MoveHistory Is Nothing Then
            Meld("Nothing to go back to yet..")
            btn_undo.Enabled = False
            Return
        End If

        For i = MoveHistory.Length - 1 To 0 Step -1
            Dim lvi As New ListViewItem
            lvi.Text = MoveHistory(i).RecNum.ToString
            lvi.SubItems.Add(PlayerSequence(MoveHistory(i).PlayerInx).myAlias)
            lvi.SubItems.Add(MoveHistory(i).MoveNumber)
            pb = MoveHistory(i).Source
            ' Only the last three characters of each square's control name are shown, and the
            ' summary text below reuses them by column index 3 and 4.
            lvi.SubItems.Add(Strings.Right(pb.Name, 3))
            pb = MoveHistory(i).Destination
            lvi.SubItems.Add(Strings.Right(pb.Name, 3))
            lvi.SubItems.Add(MoveHistory(i).KillCount)
            lv.Items.Add(lvi)
        Next i
        Dim LastLvi As ListViewItem


        ' Selects and focuses the newest move so a rollback of one move is the default. The
        ' summary is then built from that selection, using the same column layout the key and
        ' mouse handlers read.
        lv.Items(0).Selected = True
        lv.Items(0).Focused = True
        lv.Focus()
        lv.FocusedItem = lv.Items(0)
        lv.Select()
        If lv.SelectedItems.Count = 0 Then
            'do nothing
        Else
            LastLvi = lv.SelectedItems(0)
            txt_selection.Text = "Roll back Move Number " & LastLvi.Text
            txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Move Pawn on " & LastLvi.SubItems(4).Text & " back to " & LastLvi.SubItems(3).Text
            ' The kill count column is compared as text, so the removal line appears only when the
            ' recorded count is not exactly "0".
            If LastLvi.SubItems(5).Text <> "0" Then
                txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Undo the removal of " & LastLvi.SubItems(5).Text & " pawn(s)"
            End If
            txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Give turn to make move back to player " & LastLvi.SubItems(1).Text
        End If
    End Sub
    ''' <summary>
    ''' Writes to the status strip item keyed "status". DoEvents lets the text paint before long
    ''' steps that follow, such as the save steps in MakeRestorePoint.
    ''' </summary>
    Private Sub Meld(ByVal txt As String)
        lbl_status.Items("status").Text = txt
        Application.DoEvents()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after an arrow key has already moved the selection, so SelectedItems holds the row that
    ''' is now highlighted.
    ''' </summary>
    Private Sub lv_KeyUp(sender As Object, e As KeyEventArgs) Handles lv.KeyUp
        Dim lastlvi As ListViewItem
        ' The item count minus one is used as the highest record number. With six listed moves it
        ' is 5.
        Dim LastItemInx As Integer = lv.Items.Count - 1
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down
                ' An empty history or a cleared selection leaves nothing to describe.
                If lv.SelectedItems.Count = 0 Then Exit Sub
                lastlvi = lv.SelectedItems(0)
                ' A selected record whose text equals that number describes a single move. Any
                ' other row describes a range, e.g. "from Number 5 to Number 2", which undoes 5,
                ' 4, 3 and 2 top down.
                If lastlvi.Text = LastItemInx.ToString Then
                    txt_selection.Text = "Roll back Move Number " & lastlvi.Text
                    txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Move Pawn on " & lastlvi.SubItems(4).Text & " back to " & lastlvi.SubItems(3).Text
                    If lastlvi.SubItems(5).Text <> "0" Then
                        txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Undo the removal of " & lastlvi.SubItems(5).Text & " pawn(s)"
                    End If
                    txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Give turn to make move back to player " & lastlvi.SubItems(1).Text
                Else

                    txt_selection.Text = "Roll back Moves from Number " & LastItemInx.ToString() & " to Number " & lastlvi.Text & " (Top down)"
                    txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Move Pawn on " & lastlvi.SubItems(4).Text & " back to " & lastlvi.SubItems(3).Text
                    If lastlvi.SubItems(5).Text <> "0" Then
                        txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Undo the removal of " & lastlvi.SubItems(5).Text & " pawn(s)"
                    End If
                    txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Give turn to make move back to player " & lastlvi.SubItems(1).Text
                End If


        End Select
    End Sub

    ''' <summary>
    ''' Does the same summary work as lv_KeyUp, but only when exactly one row is selected. A click
    ''' that leaves zero or several rows selected keeps the old summary.
    ''' </summary>
    Private Sub lv_MouseClick(sender As Object, e As MouseEventArgs) Handles lv.MouseClick
        Dim SelItemCount As Integer = lv.SelectedItems.Count
        Dim lastlvi As ListViewItem
        Dim LastItemInx As Integer = lv.Items.Count - 1
        If SelItemCount = 1 Then
            lastlvi = lv.SelectedItems(0)
            If lastlvi.Text = LastItemInx.ToString Then
                txt_selection.Text = "Roll back Move Number " & lastlvi.Text
                txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Move Pawn on " & lastlvi.SubItems(4).Text & " back to " & lastlvi.SubItems(3).Text
                If lastlvi.SubItems(5).Text <> "0" Then
                    txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Undo the removal of " & lastlvi.SubItems(5).Text & " pawn(s)"
                End If
                txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Give turn to make move back to player " & lastlvi.SubItems(1).Text
            Else

                txt_selection.Text = "Roll back Moves from Number " & LastItemInx.ToString() & " to Number " & lastlvi.Text & " (Top down)"
                txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Move Pawn on " & lastlvi.SubItems(4).Text & " back to " & lastlvi.SubItems(3).Text
                If lastlvi.SubItems(5).Text <> "0" Then
                    txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Undo the removal of " & lastlvi.SubItems(5).Text & " pawn(s)"
                End If
                txt_selection.Text = txt_selection.Text & ControlChars.CrLf & "Give turn to make move back to player " & lastlvi.SubItems(1).Text
            End If

        End If
    End Sub
    ''' <summary>
    ''' Fills the fixed note that warns that rolled back moves are removed from the history and can
    ''' only be brought back through a restore point.
    ''' </summary>
    Private Sub SetUitleg()

        Dim txt As String = "Note:" & ControlChars.CrLf & "All Moves that are rolled back are permanently removed from the Moves History." &
            " Consider to create a restorepoint if you want to be able to undo the restore."

        Txt_uitleg.Text = txt
    End Sub

    ''' <summary>
    ''' Checking the box enables the description and fills it with a generated timestamp text.
    ''' Unchecking clears and disables it, so btn_undo only checks for an empty description while
    ''' the box is checked.
    ''' </summary>
    Private Sub chk_restorepoint_CheckedChanged(sender As Object, e As EventArgs) Handles chk_restorepoint.CheckedChanged
        If chk_restorepoint.Checked = True Then
            Txt_Description.Enabled = True
            Txt_Description.Text = GenerateDescription()
        Else
            Txt_Description.Text = ""
            Txt_Description.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The date parts are not padded, but each time part is padded to two digits: minute 5 becomes
    ''' Right("05", 2) = "05", and hour 14 becomes Right("014", 2) = "14".
    ''' </summary>
    Private Function GenerateDescription() As String
        Dim desc As String = "Restore Point for Rollback on " & System.DateTime.Now.Year.ToString & "-" & System.DateTime.Now.Month.ToString & "-" & System.DateTime.Now.Day.ToString &
            " " & Strings.Right("0" & System.DateTime.Now.Hour.ToString(), 2) & ":" & Strings.Right("0" & System.DateTime.Now.Minute.ToString(), 2) & ":" & Strings.Right("0" & System.DateTime.Now.Second.ToString(), 2)
        Return desc

    End Function

    ''' <summary>
    ''' Runs the whole rollback. It makes an optional restore point, undoes the moves from the
    ''' newest down to the selected record, truncates the history, and rebuilds the counters, labels
    ''' and current player before a computer opponent may move again.
    ''' </summary>
    Private Sub btn_undo_Click(sender As Object, e As EventArgs) Handles btn_undo.Click
        Dim RestorePointOK As Boolean = False
        Dim ErrorMsg As String = ""
        Dim PbSource As PictureBox = Nothing
        Dim PbDestination As PictureBox = Nothing
        Dim PlayerInx As Integer = -1
        Dim PawnInx As Integer = -1
        Dim TmpHistory() As MoveHistoryRecord
        Dim KilledPawnX As Integer = -1
        Dim selitem As ListViewItem
        Dim RestoreFromRecord As Integer

        Try

            ' An empty description stops the click before anything is saved or changed, and focus
            ' goes back to the description box.
            If chk_restorepoint.Checked = True Then
                If Len(Txt_Description.Text) = 0 Then
                    MsgBox("Please give this save game a description first.", MsgBoxStyle.Exclamation, "Rollback says:")
                    Txt_Description.Select()
                    Exit Sub
                Else
                    ' RestorePointOK starts as False here and MakeRestorePoint only ever sets it
                    ' to True. Any failed step, or an exception inside it, therefore leads to the
                    ' question below.
                    MakeRestorePoint(RestorePointOK, ErrorMsg)
                    If Not RestorePointOK Then
                        ' Yes/No buttons, an information icon and No as the default button. Ok is
                        ' never returned here, so only Yes continues the rollback.
                        Select Case MsgBox("Failed to make a restorepoint: " & ControlChars.CrLf & ErrorMsg & ControlChars.CrLf & "Continue with Rollback anyway?",
                                           MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, "Rollback says:")
                            Case MsgBoxResult.Ok, MsgBoxResult.Yes
                                'do nothing
                            Case Else
                                Meld("Rollback cancelled.")
                                Exit Sub
                        End Select
                    End If

                End If
            Else
                ' do nothing
            End If
            If Debugrun = True Then WriteLog("[RollBack] start")
            ' The selected row's record number is the lowest record to undo. Under Option Strict
            ' Off its text converts implicitly to an Integer and is used as an index into
            ' MoveHistory.
            selitem = lv.SelectedItems(0)
            RestoreFromRecord = selitem.Text
            If Debugrun = True Then WriteLog("Rollback ------------------")
            ' Undoes moves newest first. With six records and record 3 selected, indices 5, 4 and
            ' 3 are undone and 0 to 2 stay.
            For i = MoveHistory.Length - 1 To RestoreFromRecord Step -1

                PawnInx = MoveHistory(i).PawnInx
                PlayerInx = MoveHistory(i).PlayerInx
                PbSource = MoveHistory(i).Source
                PbDestination = MoveHistory(i).Destination

                ' The pawn's image goes back from the destination square to the source. The source
                ' tag is set to the pawn's base location and the destination tag is emptied, which
                ' marks that square as free.
                PbSource.Image = PbDestination.Image
                PbSource.Tag = Pawns(PawnInx).MyBaseLocation
                PbDestination.Image = Nothing
                PbDestination.Tag = ""
                Pawns(PawnInx).MyCurrentLocation = PbSource.Name
                ' Strength is recomputed by SetPower after the location changes, so it matches the
                ' square the pawn is now on.
                Pawns(PawnInx).Strength = SetPower(PawnInx)

                If Debugrun = True Then WriteLog("Rollback PawnInx=" & MoveHistory(i).PawnInx)
                If Debugrun = True Then WriteLog("Rollback Pbsource.name=" & PbSource.Name)
                If Debugrun = True Then WriteLog("Rollback pbDestination.name=" & PbDestination.Name)
                If Debugrun = True Then WriteLog("Rollback pbDestination.tag=" & PbDestination.Tag)
                If Debugrun = True Then WriteLog("Rollback Pbsource.tag=" & PbSource.Tag)
                If Debugrun = True Then WriteLog("[RollBack] terugzetten pawn van " & PbDestination.Name & " naar " & PbSource.Name)
                If Debugrun = True Then WriteLog("Rollback ------------------")

                ' verlaag de movecounter color van de desbetreffende speler
                Select Case PlayerSequence(PlayerInx).myColor
                    ' Each undone move lowers its player's move counter by one. These values are
                    ' overwritten below whenever some history remains.
                    Case "Red" : RedMoveCount = RedMoveCount - 1
                    Case "Blue" : BlueMoveCount = BlueMoveCount - 1
                End Select
                ' Only moves that recorded a capture look up KilledPawns, and they do so by the
                ' move's record number rather than its array index.
                If MoveHistory(i).KillCount <> 0 Then
                    'herstel elke game pion die in deze beweging werd geeten
                    If Debugrun = True Then WriteLog("[RollBack] Killcount <>0 , dus pawns terugzetten")
                    ReviveKilledPawns(MoveHistory(i).RecNum)
                End If

            Next
            ' Undoing from record 0 empties the whole history. Nothing, not an empty array, is
            ' what SelecteerRestorePoint and MakeRestorePoint check for.
            If RestoreFromRecord = 0 Then
                If Debugrun = True Then WriteLog("[RollBack] undo rec = 0 dus legen History")
                MoveHistory = Nothing
            Else
                If Debugrun = True Then WriteLog("[RollBack] lengte History =" & MoveHistory.Length)
                ' Copies records 0 to RestoreFromRecord - 1 into a new array. KilledPawnX serves
                ' here only as the growing index, 0 on the first copy and then one more each time.
                For i As Integer = 0 To RestoreFromRecord - 1
                    If TmpHistory Is Nothing Then
                        KilledPawnX = 0
                    Else
                        KilledPawnX = KilledPawnX + 1
                    End If
                    ' ReDim Preserve grows the array one element per copy, keeping the earlier
                    ' records.
                    ReDim Preserve TmpHistory(KilledPawnX)
                    TmpHistory(KilledPawnX) = MoveHistory(i)
                Next
                MoveHistory = TmpHistory
                If Debugrun = True Then WriteLog("[RollBack] na rollback lengte History =" & MoveHistory.Length)
            End If


            If MoveHistory IsNot Nothing Then
                Dim mindex As Integer = -1
                ' With one record left only that record is read. With two or more, the last two
                ' are read, which gives one record per player when the two players alternate.
                If MoveHistory.Length = 1 Then
                    mindex = 1
                ElseIf MoveHistory.Length >= 1 Then
                    mindex = 2
                End If
                If mindex <> -1 Then
                    ' For a history of 5 records, mindex is 2 and i runs from 3 to 4. Each
                    ' colour's counter and label take the move number and squares of its latest
                    ' record there.
                    For i = MoveHistory.Length - mindex To MoveHistory.Length - 1
                        Select Case PlayerSequence(MoveHistory(i).PlayerInx).myColor
                            Case "Red"
                                RedMoveCount = MoveHistory(i).MoveNumber
                                MainFrm.red_moves.Text = "Move " & RedMoveCount & " - " & Strings.Right(MoveHistory(i).Source.Name, 3) &
                                    " to " & Strings.Right(MoveHistory(i).Destination.Name, 3)
                            Case "Blue"
                                BlueMoveCount = MoveHistory(i).MoveNumber
                                MainFrm.blue_moves.Text = "Move " & BlueMoveCount & " - " & Strings.Right(MoveHistory(i).Source.Name, 3) &
                                    " to " & Strings.Right(MoveHistory(i).Destination.Name, 3)
                        End Select
                    Next
                End If

                ' MoveHistoryInx points at the last remaining record again.
                MoveHistoryInx = MoveHistory.Length - 1
            Else
                ' With no history left both counters restart at 0 and both move labels on MainFrm
                ' are emptied.
                RedMoveCount = 0
                BlueMoveCount = 0
                MainFrm.red_moves.Text = ""
                MainFrm.blue_moves.Text = ""
            End If
            ' Undo is disabled after one rollback, so a further rollback needs the dialog to be
            ' opened again.
            btn_undo.Enabled = False
            btn_exit.Select()
            'zoek speler die aan de beuret was en zet dir dir weer aan de beuret
            For i = 0 To 1

                ' The turn goes to the player whose alias is in the selected row, the player who
                ' made the first undone move. The loop compares the two entries 0 and 1 of
                ' PlayerSequence.
                If PlayerSequence(i).myAlias = selitem.SubItems(1).Text Then
                    CurrentPlayer = i
                End If
            Next

            ' Both colours are analysed again after the board has changed.
            AnalyseMe("Red")
            AnalyseMe("Blue")

            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Red" : MainFrm.pctCurrPlayer.Image = graphics.elephant_red_75px.Image
                Case "Blue" : MainFrm.pctCurrPlayer.Image = graphics.elephant_blue_75px.Image
            End Select
            Meld("Rollback completed, click Exit to return to Game.")
            MainFrm.txt_info.Text = PlayerSequence(CurrentPlayer).myAlias & " make your move."
            LeegStatus()
            If Debugrun = True Then WriteLog("Rollback gives turn back to " & PlayerSequence(CurrentPlayer).myAlias)
            ' When the player to move is the computer, DoEvents first lets the dialog and MainFrm
            ' repaint, and then the matching colour's move routine is started straight from this
            ' click.
            If PlayerSequence(CurrentPlayer).myTypeOfPlayer = ComputerOpponent Then
                Application.DoEvents()
                Select Case PlayerSequence(CurrentPlayer).myColor
                    Case "Red" : doRedMove()
                    Case "Blue" : doBlueMove()
                End Select
            End If
        Catch ex As Exception
            ' Errors are only written to the log when Debugrun is set. The message box is always
            ' shown, and whatever was changed before the exception stays changed.
            If Debugrun = True Then WriteLog("------ERROR DUMP------")
            If Debugrun = True Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun = True Then WriteLog(ex.Message)
            If Debugrun = True Then WriteLog(ex.StackTrace)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Message)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Source)
            If Debugrun = True Then WriteLog("----------------------")
            MsgBox("[Rollback] Error: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Puts back every pawn captured in the move whose record number is MoveInx, then rebuilds
    ''' KilledPawns without those entries.
    ''' </summary>
    Private Sub ReviveKilledPawns(ByVal MoveInx As Integer)
        Dim pb As PictureBox = Nothing
        Dim PawnInx As Integer = 0
        Dim KillingField As PictureBox = Nothing
        Dim TmpKilledPawns() As KilledPawnsRecord
        Dim KilledPawnsCount As Integer = -1

        Try
            If Debugrun = True Then WriteLog("[RollBack-ReviveKilledPawns] start")
            ' A single move can have captured several pawns, so every entry is checked instead of
            ' stopping at the first match.
            For i = 0 To KilledPawns.Length - 1
                If KilledPawns(i).MoveInx = MoveInx Then
                    PawnInx = KilledPawns(i).PawnInx
                    If Debugrun = True Then WriteLog("[RollBack-ReviveKilledPawns] Gevonden Killed pawninx= " & PawnInx)
                    ' Get Original position pawn that was killed
                    If InStr(Pawns(PawnInx).MyBaseLocation, "Opposition") <> 0 Then
                        ' The control named by the pawn's base location holds its image while it
                        ' is captured. TryCast yields Nothing if that control is missing or is not
                        ' a PictureBox.
                        pb = TryCast(MainFrm.Controls(Pawns(PawnInx).MyBaseLocation), PictureBox)
                    Else
                        pb = TryCast(MainFrm.Controls(Pawns(PawnInx).MyBaseLocation), PictureBox)
                    End If
                    ' The image moves from the base location control back to the square where the
                    ' pawn was taken. That square's tag gets the base location and the pawn's
                    ' current location becomes the square's name.
                    KillingField = KilledPawns(i).KillingField ' get image from Killing Field
                    KillingField.Image = pb.Image
                    KillingField.Tag = Pawns(PawnInx).MyBaseLocation

                    If Debugrun = True Then WriteLog("[RollBack-ReviveKilledPawns] terugzetten van " & pb.Name & " naar " & KillingField.Name)
                    pb.Image = Nothing
                    pb.Tag = ""
                    Pawns(PawnInx).MyCurrentLocation = KillingField.Name
                    ' Marking the entry with -1 makes the next loop drop it, so a revived pawn is
                    ' never revived twice.
                    KilledPawns(i).MoveInx = -1
                End If
            Next
            For i = 0 To KilledPawns.Length - 1
                If KilledPawns(i).MoveInx <> -1 Then

                    ' The kept entries are packed from index 0 up. For five entries of which two
                    ' were revived, three are copied and KilledPawnsCount ends at 2.
                    If TmpKilledPawns Is Nothing Then
                        KilledPawnsCount = 0
                        ReDim TmpKilledPawns(0)
                    Else
                        KilledPawnsCount = KilledPawnsCount + 1
                        ReDim Preserve TmpKilledPawns(KilledPawnsCount)
                    End If
                    TmpKilledPawns(KilledPawnsCount) = KilledPawns(i)
                End If

            Next
            ' When every entry was revived, TmpKilledPawns was never assigned and KilledPawns
            ' becomes Nothing, which MakeRestorePoint checks before step 5. KilledPawnInx points
            ' at the last kept entry again, for StrikePawn's next capture.
            KilledPawns = TmpKilledPawns
            KilledPawnInx = KilledPawnsCount
            If Debugrun = True Then WriteLog("[RollBack-ReviveKilledPawns] einde")
        Catch ex As Exception
            If Debugrun = True Then WriteLog("------ERROR DUMP------")
            If Debugrun = True Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun = True Then WriteLog(ex.Message)
            If Debugrun = True Then WriteLog(ex.StackTrace)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Message)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Source)
            If Debugrun = True Then WriteLog("----------------------")
            MsgBox("[RollBack-ReviveKilledPawns] Error: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the current game under one new version number in five steps: meta data, players,
    ''' pawns, move history and removed pawns. Success and the last error text go back through the
    ''' ByRef parameters.
    ''' </summary>
    Private Sub MakeRestorePoint(ByRef RestorePointOK As Boolean, ByRef ErrorMsg As String)
        Dim GameSaveAbort As Boolean
        Dim GameSaveVersion As Integer

        Try
            Me.Cursor = Cursors.AppStarting
            ' GME_SEQ1_NEXTVAL supplies the version number, and every step writes its rows under
            ' that same number.
            GameSaveVersion = GME_SEQ1_NEXTVAL()

            ' ---------------------------------------
            ' Save Meta Data
            GameSaveAbort = False

            Meld("Step1: Save Meta Game Data")
            ' Only a failure of the meta data step returns at once. Later failures set
            ' GameSaveAbort and overwrite ErrorMsg but still try the remaining steps, so the
            ' caller sees the last failing step's message.
            If WriteToSaveGames(GameSaveVersion, Txt_Description.Text) Then
                Meld("Step 1 complete")
            Else
                GameSaveAbort = True
                Me.Cursor = Cursors.Default
                ErrorMsg = "Could not save Meta Game Data"
                Meld("Cannot continue save without correctly Stored Meta Game data.")
                Exit Sub
            End If
            ' save Player Data
            Meld("Step2: Saving Player Information")
            If WritePlayer(GameSaveVersion) Then
                Meld("Step 2 complete")
            Else
                Me.Cursor = Cursors.Default
                GameSaveAbort = True
                ErrorMsg = "Could not save Player Information"
                Meld("")
            End If

            ' save Pawn Data
            Meld("Step3: Saving Pawn Information")
            If WritePawns(GameSaveVersion) Then
                Meld("Step 3 complete")
            Else
                Me.Cursor = Cursors.Default
                GameSaveAbort = True
                ErrorMsg = "Could not save Pawn Information"
                Meld("")
            End If
            ' Steps 4 and 5 are skipped when their arrays are Nothing, which is the case for an
            ' empty history or after every capture was undone.
            If MoveHistory IsNot Nothing Then
                Meld("Step 4: Saving Moves History")
                If WriteMovesHistory(GameSaveVersion) Then
                    Meld("Step 4 complete")
                Else
                    Me.Cursor = Cursors.Default
                    GameSaveAbort = True
                    ErrorMsg = "Could not save Moves History"
                    Meld("")
                End If

            End If

            If KilledPawns IsNot Nothing Then
                Meld("Step 5: Saving Removed Pawns Information")
                If WriteKilledPawns(GameSaveVersion) Then
                    Meld("Step 5 complete")
                Else
                    Me.Cursor = Cursors.Default
                    GameSaveAbort = True
                    ErrorMsg = "Could not save Removed Pawns Information"
                    Meld("")

                End If

            End If

            ' When any step after the first failed, the cursor is reset and doRollBack is called.
            ' RestorePointOK then stays as the caller passed it.
            If GameSaveAbort Then
                Me.Cursor = Cursors.Default
                doRollBack()
            Else
                Meld("Restorepoint succesfully made with ID " & GameSaveVersion.ToString & ".")
                ' RestorePointOK becomes True only on this path, after all the steps that ran
                ' succeeded.
                RestorePointOK = True

                Me.Cursor = Cursors.Default
            End If


        Catch ex As Exception
            If Debugrun = True Then WriteLog("------ERROR DUMP------")
            If Debugrun = True Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun = True Then WriteLog(ex.Message)
            If Debugrun = True Then WriteLog(ex.StackTrace)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Message)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Source)
            If Debugrun = True Then WriteLog("----------------------")
            ' On an exception the cursor is reset and the error is shown. ErrorMsg is not set
            ' here, so the caller's question shows whatever text it held before.
            Me.Cursor = Cursors.Default
            MsgBox("[MakeRestorePoint] Error: " & ex.Message)
        End Try
    End Sub ' of MakeRestorePoint

    ''' <summary>
    ''' Closes the shared Connect connection only when it reports Open, clears the description and
    ''' closes the dialog.
    ''' </summary>
    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        If Connect.State = ConnectionState.Open Then Connect.Close()
        Me.Txt_Description.Text = ""
        Me.Close()

    End Sub
End Class
