Imports System.Data.SQLite

Module Init
    ''' <summary>
    ''' Starts as "Idle"; no routine in this module assigns it, SetUpNewGame included.
    ''' </summary>
    Public GameStage As String = "Idle"
    ''' <summary>
    ''' Sixteen slots, indices 0 to 15. InitPawns puts Red in 0–7 and Blue in 8–15, with the same
    ''' animal at i and i+8 and Strength equal to 8 minus (i Mod 8), so indices 3 and 11 are both
    ''' Panthers of strength 5.
    ''' </summary>
    Public Pawns(15) As PawnRecord
    ''' <summary>
    ''' Same size and record type as Pawns, so a full second set of pawn records can be kept beside
    ''' the live one; nothing in this module fills it.
    ''' </summary>
    Public SimPawns(15) As PawnRecord
    ''' <summary>
    ''' Index into PlayerSequence, so only 0 and 1 are valid; SetUpNewGame sets it to 0, which lets
    ''' PlayerSequence(0) move first.
    ''' </summary>
    Public CurrentPlayer As Integer = 0
    Public CancelWasPressed As Boolean = False
    Public Debugrun As Boolean = False
    Public LogDir As String = ""
    Public DebugLogFile As String = ""
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until some code sizes it.
    ''' </summary>
    Public Aangrenzend() As AangrenzendRecord


    ''' <summary>
    ''' Two entries, 0 and 1, the same values InitPawns gives as PlayerInx to Red and Blue pawns and
    ''' the seats Initplayers fills as Red and Blue.
    ''' </summary>
    Public PlayerSequence(1) As PlayerSequenceRecord
    ''' <summary>
    ''' 63 entries in the order InitVelden writes them: letter index times 7 plus number minus 1.
    ''' For example, pb_H04 is 7*7+3 = 52 and pb_I07 is 8*7+6 = 62.
    ''' </summary>
    Public Velden(62) As VeldenRecord
    ''' <summary>
    ''' These fields have no As clause, so their declared type is Object even though each holds a
    ''' typed Dictionary; calls on them such as Cat.add are late-bound, and a misspelt member or
    ''' wrong argument shows up only at run time.
    ''' </summary>
    Public Buren = New Dictionary(Of String, String)
    ''' <summary>
    ''' Rat through Elephant each map all 63 field names to an integer score for that animal; each
    ''' is filled once by its own Init routine below.
    ''' </summary>
    Public Rat = New Dictionary(Of String, Integer)
    Public Cat = New Dictionary(Of String, Integer)
    Public Wolf = New Dictionary(Of String, Integer)
    Public Dog = New Dictionary(Of String, Integer)
    Public Panther = New Dictionary(Of String, Integer)
    Public Tiger = New Dictionary(Of String, Integer)
    Public Lion = New Dictionary(Of String, Integer)
    Public Elephant = New Dictionary(Of String, Integer)
    ''' <summary>
    ''' Maps each field to the field reached by turning the board half around; see InitOpposites for
    ''' the rule.
    ''' </summary>
    Public Opposite = New Dictionary(Of String, String)
    ''' <summary>
    ''' Per-colour move counters; SetUpNewGame sets both to 0 and blanks the labels that show them.
    ''' </summary>
    Public RedMoveCount As Integer = 0
    Public BlueMoveCount As Integer = 0
    Public MouseIsDown As Boolean = False
    ''' <summary>
    ''' SetUpNewGame sets this False at the same time as it shows the inactive rollback image.
    ''' </summary>
    Public RollBackPossible As Boolean = False
    ''' <summary>
    ''' Unsized at load; SetUpNewGame sets it back to Nothing, so a new game never sees the previous
    ''' game's records.
    ''' </summary>
    Public MoveHistory() As MoveHistoryRecord
    ''' <summary>
    ''' Defaults to 0 at load, but SetUpNewGame sets it to -1 together with an empty MoveHistory.
    ''' </summary>
    Public MoveHistoryInx As Integer
    Public FirstMoveMade As Boolean = False
    ''' <summary>
    ''' Also set to Nothing by SetUpNewGame, so captures from an earlier game are not kept.
    ''' </summary>
    Public KilledPawns() As KilledPawnsRecord
    Public KilledPawnInx As Integer
    ''' <summary>
    ''' PawnInx is an index into Pawns, and the field is held as a PictureBox reference rather than
    ''' as the name string that PawnRecord uses for locations.
    ''' </summary>
    Public Structure KilledPawnsRecord
        Public RecNum As Integer
        Public MoveInx As Integer
        Public PawnInx As Integer
        Public KillingField As PictureBox
    End Structure
    ''' <summary>
    ''' Source and Destination are control references, not field names, so comparing them with
    ''' PawnRecord.MyCurrentLocation needs the control's Name.
    ''' </summary>
    Public Structure MoveHistoryRecord
        Public RecNum As Integer
        Public PlayerInx As Integer
        Public MoveNumber As Integer
        Public PawnInx As Integer
        Public Source As PictureBox
        Public Destination As PictureBox
        Public KillCount As Integer
    End Structure
    ''' <summary>
    ''' Constructing an SQLiteConnection does not open it. The Data Source is a bare relative file
    ''' name, so the database file found depends on the process's working directory.
    ''' </summary>
    Public Connect As New SQLiteConnection("Data Source=The Jungle Game.db;version=3;")
    ''' <summary>
    ''' Starts with one element at index 0, so Length is 1 before anything is stored.
    ''' </summary>
    Public SaveGameArray(0) As SavegamesRecord
    Public Structure SavegamesRecord
        Public ID As Integer
        Public GAMESTAGE As String
        Public CURRENT_PLAYER As Integer
        Public TXT_INFO As String
        Public DESCRIPTION As String
    End Structure
    ''' <summary>
    ''' Each of these four arrays is declared with upper bound 0, so it already has one default
    ''' element and Length 1, not 0.
    ''' </summary>
    Public SimulatedRedMove(0) As SimulatedMoveRecord
    Public SimulatedRedMoveLevel4(0) As SimulatedMoveRecord
    Public SimulatedBlueMove(0) As SimulatedMoveRecord
    Public SimulatedBlueMoveLevel3(0) As SimulatedMoveRecord
    ''' <summary>
    ''' Both level arrays are unsized and stay Nothing until sized elsewhere.
    ''' </summary>
    Public SimLevel1() As LevelRecord
    Public SimLevel2() As LevelRecord
    ''' <summary>
    ''' All three start at -1; no routine in this module changes them.
    ''' </summary>
    Public CurrenLevel1MAX As Integer = -1
    Public CurrenLevel2MIN As Integer = -1
    Public CurrenLevel3MAX As Integer = -1
    Public SimAangrenzend() As AangrenzendRecord
    Public SimAangrenzend2() As AangrenzendRecord
    Public Structure LevelRecord
        Public Inx As Integer
        Public Zet As String
        Public Damage As Integer
    End Structure
    ''' <summary>
    ''' Combines a control reference with copies of pawn data such as colour, animal and strength;
    ''' because this is a Structure, those copies do not follow later changes to the pawn in Pawns.
    ''' </summary>
    Public Structure AangrenzendRecord
        Public Veld As PictureBox
        Public Tag As String
        Public PawnInx As Integer
        Public Kleur As String
        Public Animal As String
        Public Strength As Integer
    End Structure
    ''' <summary>
    ''' Locations here are field name strings, unlike MoveHistoryRecord, which stores PictureBox
    ''' references.
    ''' </summary>
    Public Structure SimulatedMoveRecord
        Public OriginalLocation As String
        Public OriginalDestination As String
        Public PawnInx As Integer
        Public SimulateHit As Boolean
        Public VictimLocation As String
        Public VictimBase As String
        Public VictimInx As Integer
    End Structure
    ''' <summary>
    ''' SetUpNewGame compares myTypeOfPlayer with these constants. The stored values are these full
    ''' phrases, not just "Human" or "Computer" as the field's comment says, so any comparison must
    ''' use the constants.
    ''' </summary>
    Public Const HumanOpponent As String = "Human Opponent"
    Public Const ComputerOpponent As String = "Computer Opponent"
    ''' <summary>
    ''' Lists the same twelve fields that InitVelden marks as Water, as one comma-separated string
    ''' ending in a space, so a field can be tested with a substring search on its full name, for
    ''' example "pb_E03".
    ''' </summary>
    Public Const Watervelden As String = "pb_D02,pb_D03,pb_D05,pb_D06,pb_E02,pb_E03,pb_E05,pb_E06,pb_F02,pb_F03,pb_F05,pb_F06 "
    Public Structure PlayerSequenceRecord
        Public myAlias As String
        Public myTypeOfPlayer As String 'Human or Computer
        Public myColor As String
    End Structure
    ''' <summary>
    ''' InitVelden writes these Funktie values: "None", "Water", "Red Trap", "Red Den", "Blue Trap"
    ''' and "Blue Den".
    ''' </summary>
    Public Structure VeldenRecord
        Public Veld As String
        Public Funktie As String
    End Structure
    ''' <summary>
    ''' MyCurrentLocation is a field name string and MyBaseLocation the unique base name that
    ''' GetPawnInx searches on. MyPicBox is the control on the graphics form whose Image is drawn
    ''' for the pawn, and StartPosition is the MainFrm field control where the pawn begins.
    ''' </summary>
    Public Structure PawnRecord
        Public MyCurrentLocation As String
        Public MyBaseLocation As String
        Public StartPosition As PictureBox
        Public MyPicBox As PictureBox
        Public PlayerInx As Integer
        Public MyColor As String
        Public Animal As String
        Public ToolTip As String
        Public Strength As Integer
        Public CanMove As Boolean
        Public Route As String
    End Structure
    ''' <summary>
    ''' Clears matching picture boxes on MainFrm, rebuilds Pawns through InitPawns, then tags and
    ''' draws each pawn on its start field. The order matters: the clear loop wipes all tooltips,
    ''' InitPawns writes the start-field tooltips back and blanks their Tag, and only after that
    ''' does the second loop put the base names into the tags.
    ''' </summary>
    Sub ResetBoard()
        ' handmatig alle images op nothing te zetten.
        For Each pb_veld As PictureBox In MainFrm.Controls.OfType(Of PictureBox)() 'stap langs alle boardfields en zet eerst alles op spatie
            ' True when the first two characters of the name occur in "pb_", so every name
            ' beginning with "pb" passes, including any non-board pb_ control placed directly on
            ' the form; controls nested inside containers are not in MainFrm.Controls and are not
            ' visited.
            If InStr("pb_", Left(pb_veld.Name, 2)) Then
                pb_veld.Image = Nothing
                ' After this reset, a start field's Tag holds its pawn's base name, so every other
                ' field is left with an empty Tag.
                pb_veld.Tag = ""
                MainFrm.ToolTip.SetToolTip(pb_veld, "") 'elk veld heeft een tooltip nodig
            End If
        Next
        ' Must follow the clearing loop; otherwise the loop would erase the start-field tooltips
        ' that InitPawns sets.
        InitPawns() ' herlaad alle pawns als reset van alle pawns.

        ' Runs after InitPawns, so StartPosition is set. For example, Pawns(0) starts on pb_G01,
        ' whose Tag becomes "pb_red_home0".
        For i = 0 To Pawns.Length - 1 ' Zet tag op ieder veld waar een pawn staat
            Pawns(i).StartPosition.Tag = Pawns(i).MyBaseLocation
        Next

        ' PawnRecord is a Structure, so Pawn is a copy, but StartPosition and MyPicBox are control
        ' references, so this assignment changes the real board field; pb_G01, for instance, gets
        ' the image of graphics.pb_red_elephant.
        For Each Pawn As PawnRecord In Pawns
            Pawn.StartPosition.Image = Pawn.MyPicBox.Image
        Next
    End Sub
    ''' <summary>
    ''' Starts a game with whatever PlayerSequence currently holds. It calls ResetBoard, LeegStatus,
    ''' AnalyseMe for Blue and then Red, and SetMovePicture in that order, after the pawns are back
    ''' on their start fields and the move counters, buttons and history have been reset.
    ''' </summary>
    Sub SetUpNewGame()
        ResetBoard() ' alle pawns resetten
        LeegStatus()
        FirstMoveMade = False
        MainFrm.crown.Visible = False
        MainFrm.crown.SendToBack()
        RedMoveCount = 0
        BlueMoveCount = 0
        MainFrm.red_moves.Text = ""
        MainFrm.blue_moves.Text = ""
        ' These images are assigned after ResetBoard, so they take effect even if the clearing
        ' loop there matched these controls.
        MainFrm.pb_yield_button.Image = graphics.pb_yield_active.Image
        MainFrm.pb_draw_button.Image = graphics.pb_draw_active.Image
        ' The inactive rollback image goes with RollBackPossible = False set just below.
        MainFrm.pb_undo.Image = graphics.pb_rollback_inactive.Image
        ' Drops the previous game's moves and captures. Together with RollBackPossible = False
        ' and MoveHistoryInx = -1, the history reads as empty.
        If MoveHistory IsNot Nothing Then MoveHistory = Nothing
        If KilledPawns IsNot Nothing Then KilledPawns = Nothing
        RollBackPossible = False
        MoveHistoryInx = -1
        ' With CurrentPlayer = 0, the red elephant picture below matches only while Initplayers'
        ' layout holds, with Red in seat 0.
        CurrentPlayer = 0
        AnalyseMe("Blue")
        AnalyseMe("Red")
        MainFrm.pctCurrPlayer.Image = graphics.elephant_red_75px.Image
        ' With the defaults from Initplayers this shows "Game on", a line break, then "Player1
        ' make your move.".
        MainFrm.txt_info.Text = "Game on" & vbCrLf & PlayerSequence(CurrentPlayer).myAlias & " make your move."
        MainFrm.pctCurrPlayer.Select()
        SetMovePicture()
        ' A computer first player is dispatched by colour. A myColor other than "Red" or "Blue"
        ' matches no Case, so no move is started.
        If PlayerSequence(CurrentPlayer).myTypeOfPlayer = ComputerOpponent Then
            ' Processes pending window messages so the reset board can paint before the move
            ' routine runs.
            Application.DoEvents()
            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Red"
                    doRedMove()
                Case "Blue"
                    doBlueMove()
            End Select
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Sets both seats to human with fixed aliases: seat 0 Red and seat 1 Blue. That pairing
    ''' matches the PlayerInx values InitPawns gives (0 for Red, 1 for Blue) and the red
    ''' current-player picture SetUpNewGame shows for seat 0.
    ''' </summary>
    Sub Initplayers()
        PlayerSequence(0).myAlias = "Player1"
        PlayerSequence(0).myTypeOfPlayer = HumanOpponent
        PlayerSequence(0).myColor = "Red"
        PlayerSequence(1).myAlias = "Player2"
        PlayerSequence(1).myTypeOfPlayer = HumanOpponent
        PlayerSequence(1).myColor = "Blue"
    End Sub
    ''' <summary>
    ''' Overwrites all sixteen records in place, so unlike the dictionary fillers it is safe to call
    ''' for every new game. For each pawn it resets CanMove to True and Route to empty, points
    ''' StartPosition at the MainFrm field, blanks that field's Tag (ResetBoard fills it again right
    ''' after this call), and sets the field's tooltip text.
    ''' </summary>
    Sub InitPawns()
        Pawns(0).MyCurrentLocation = "pb_G01"
        Pawns(0).MyBaseLocation = "pb_red_home0"
        Pawns(0).MyPicBox = graphics.pb_red_elephant
        Pawns(0).PlayerInx = 0
        Pawns(0).MyColor = "Red"
        Pawns(0).Animal = "Elephant"
        Pawns(0).Strength = 8
        Pawns(0).CanMove = True
        Pawns(0).Route = ""
        Pawns(0).StartPosition = MainFrm.pb_G01
        Pawns(0).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_G01, "Red Elephant (Power=8)")
        Pawns(1).MyCurrentLocation = "pb_I07"
        Pawns(1).MyBaseLocation = "pb_red_home1"
        Pawns(1).MyPicBox = graphics.pb_red_lion
        Pawns(1).PlayerInx = 0
        Pawns(1).MyColor = "Red"
        Pawns(1).Animal = "Lion"
        Pawns(1).Strength = 7
        Pawns(1).CanMove = True
        Pawns(1).Route = ""
        Pawns(1).StartPosition = MainFrm.pb_I07
        Pawns(1).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_I07, "Red Lion (Power=7")
        Pawns(2).MyCurrentLocation = "pb_I01"
        Pawns(2).MyBaseLocation = "pb_red_home2"
        Pawns(2).MyPicBox = graphics.pb_red_tiger
        Pawns(2).PlayerInx = 0
        Pawns(2).MyColor = "Red"
        Pawns(2).Animal = "Tiger"
        Pawns(2).Strength = 6
        Pawns(2).CanMove = True
        Pawns(2).Route = ""
        Pawns(2).StartPosition = MainFrm.pb_I01
        Pawns(2).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_I01, "Red Tiger (Power=6")
        Pawns(3).MyCurrentLocation = "pb_G05"
        Pawns(3).MyBaseLocation = "pb_red_home3"
        Pawns(3).MyPicBox = graphics.pb_red_panther
        Pawns(3).PlayerInx = 0
        Pawns(3).MyColor = "Red"
        Pawns(3).Animal = "Panther"
        Pawns(3).Strength = 5
        Pawns(3).CanMove = True
        Pawns(3).Route = ""
        Pawns(3).StartPosition = MainFrm.pb_G05
        Pawns(3).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_G05, "Red Panther (Power=5")
        Pawns(4).MyCurrentLocation = "pb_H06"
        Pawns(4).MyBaseLocation = "pb_red_home4"
        Pawns(4).MyPicBox = graphics.pb_red_dog
        Pawns(4).PlayerInx = 0
        Pawns(4).MyColor = "Red"
        Pawns(4).Animal = "Dog"
        Pawns(4).Strength = 4
        Pawns(4).CanMove = True
        Pawns(4).Route = ""
        Pawns(4).StartPosition = MainFrm.pb_H06
        Pawns(4).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_H06, "Red Dog (Power=4")
        Pawns(5).MyCurrentLocation = "pb_G03"
        Pawns(5).MyBaseLocation = "pb_red_home5"
        Pawns(5).MyPicBox = graphics.pb_red_wolf
        Pawns(5).PlayerInx = 0
        Pawns(5).MyColor = "Red"
        Pawns(5).Animal = "Wolf"
        Pawns(5).Strength = 3
        Pawns(5).CanMove = True
        Pawns(5).Route = ""
        Pawns(5).StartPosition = MainFrm.pb_G03
        Pawns(5).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_G03, "Red Wolf (Power=3")
        Pawns(6).MyCurrentLocation = "pb_H02"
        Pawns(6).MyBaseLocation = "pb_red_home6"
        Pawns(6).MyPicBox = graphics.pb_red_cat
        Pawns(6).PlayerInx = 0
        Pawns(6).MyColor = "Red"
        Pawns(6).Animal = "Cat"
        Pawns(6).Strength = 2
        Pawns(6).CanMove = True
        Pawns(6).Route = ""
        Pawns(6).StartPosition = MainFrm.pb_H02
        Pawns(6).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_H02, "Red Cat (Power=2")
        Pawns(7).MyCurrentLocation = "pb_G07"
        Pawns(7).MyBaseLocation = "pb_red_home7"
        Pawns(7).MyPicBox = graphics.pb_red_rat
        Pawns(7).PlayerInx = 0
        Pawns(7).MyColor = "Red"
        Pawns(7).Animal = "Rat"
        Pawns(7).Strength = 1
        Pawns(7).CanMove = True
        Pawns(7).Route = ""
        Pawns(7).StartPosition = MainFrm.pb_G07
        Pawns(7).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_G07, "Red Rat (Power=1")
        Pawns(8).MyCurrentLocation = "pb_C07"
        Pawns(8).MyBaseLocation = "pb_blue_home0"
        Pawns(8).MyPicBox = graphics.pb_blue_elephant
        Pawns(8).PlayerInx = 1
        Pawns(8).MyColor = "Blue"
        Pawns(8).Animal = "Elephant"
        Pawns(8).Strength = 8
        Pawns(8).CanMove = True
        Pawns(8).Route = ""
        Pawns(8).StartPosition = MainFrm.pb_C07
        Pawns(8).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_C07, "Blue Elephant (Power=8)")
        Pawns(9).MyCurrentLocation = "pb_A01"
        Pawns(9).MyBaseLocation = "pb_blue_home1"
        Pawns(9).MyPicBox = graphics.pb_blue_lion
        Pawns(9).PlayerInx = 1
        Pawns(9).MyColor = "Blue"
        Pawns(9).Animal = "Lion"
        Pawns(9).Strength = 7
        Pawns(9).CanMove = True
        Pawns(9).Route = ""
        Pawns(9).StartPosition = MainFrm.pb_A01
        Pawns(9).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_A01, "Blue Lion (Power=7)")
        Pawns(10).MyCurrentLocation = "pb_A07"
        Pawns(10).MyBaseLocation = "pb_blue_home2"
        Pawns(10).MyPicBox = graphics.pb_blue_tiger
        Pawns(10).PlayerInx = 1
        Pawns(10).MyColor = "Blue"
        Pawns(10).Animal = "Tiger"
        Pawns(10).Strength = 6
        Pawns(10).CanMove = True
        Pawns(10).Route = ""
        Pawns(10).StartPosition = MainFrm.pb_A07
        Pawns(10).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_A07, "Blue Tiger (Power=6)")
        Pawns(11).MyCurrentLocation = "pb_C03"
        Pawns(11).MyBaseLocation = "pb_blue_home3"
        Pawns(11).MyPicBox = graphics.pb_blue_panther
        Pawns(11).PlayerInx = 1
        Pawns(11).MyColor = "Blue"
        Pawns(11).Animal = "Panther"
        Pawns(11).Strength = 5
        Pawns(11).CanMove = True
        Pawns(11).Route = ""
        Pawns(11).StartPosition = MainFrm.pb_C03
        Pawns(11).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_C03, "Blue Panther (Power=5)")
        Pawns(12).MyCurrentLocation = "pb_B02"
        Pawns(12).MyBaseLocation = "pb_blue_home4"
        Pawns(12).MyPicBox = graphics.pb_blue_dog
        Pawns(12).PlayerInx = 1
        Pawns(12).MyColor = "Blue"
        Pawns(12).Animal = "Dog"
        Pawns(12).Strength = 4
        Pawns(12).CanMove = True
        Pawns(12).Route = ""
        Pawns(12).StartPosition = MainFrm.pb_B02
        Pawns(12).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_B02, "Blue Dog (Power=4)")
        Pawns(13).MyCurrentLocation = "pb_C05"
        Pawns(13).MyBaseLocation = "pb_blue_home5"
        Pawns(13).MyPicBox = graphics.pb_blue_wolf
        Pawns(13).PlayerInx = 1
        Pawns(13).MyColor = "Blue"
        Pawns(13).Animal = "Wolf"
        Pawns(13).Strength = 3
        Pawns(13).CanMove = True
        Pawns(13).Route = ""
        Pawns(13).StartPosition = MainFrm.pb_C05
        Pawns(13).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_C05, "Blue Wolf (Power=3)")
        Pawns(14).MyCurrentLocation = "pb_B06"
        Pawns(14).MyBaseLocation = "pb_blue_home6"
        Pawns(14).MyPicBox = graphics.pb_blue_cat
        Pawns(14).PlayerInx = 1
        Pawns(14).MyColor = "Blue"
        Pawns(14).Animal = "Cat"
        Pawns(14).Strength = 2
        Pawns(14).CanMove = True
        Pawns(14).Route = ""
        Pawns(14).StartPosition = MainFrm.pb_B06
        Pawns(14).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_B06, "Blue Cat (Power=2)")
        Pawns(15).MyCurrentLocation = "pb_C01"
        Pawns(15).MyBaseLocation = "pb_blue_home7"
        Pawns(15).MyPicBox = graphics.pb_blue_rat
        Pawns(15).PlayerInx = 1
        Pawns(15).MyColor = "Blue"
        Pawns(15).Animal = "Rat"
        Pawns(15).Strength = 1
        Pawns(15).CanMove = True
        Pawns(15).Route = ""
        Pawns(15).StartPosition = MainFrm.pb_C01
        Pawns(15).StartPosition.Tag = ""
        MainFrm.ToolTip.SetToolTip(MainFrm.pb_C01, "Blue Rat (Power=1)")
    End Sub
    ''' <summary>
    ''' Writes all 63 entries. The layout mirrors end to end: pb_A04 is "Red Den" with traps on
    ''' pb_A03, pb_A05 and pb_B04, and pb_I04 is "Blue Den" with traps on pb_I03, pb_I05 and pb_H04.
    ''' Water forms two blocks covering rows D to F on columns 02–03 and 05–06.
    ''' </summary>
    Sub InitVelden()
        Velden(0).Veld = "pb_A01"
        Velden(0).Funktie = "None"
        Velden(1).Veld = "pb_A02"
        Velden(1).Funktie = "None"
        Velden(2).Veld = "pb_A03"
        Velden(2).Funktie = "Red Trap"
        Velden(3).Veld = "pb_A04"
        Velden(3).Funktie = "Red Den"
        Velden(4).Veld = "pb_A05"
        Velden(4).Funktie = "Red Trap"
        Velden(5).Veld = "pb_A06"
        Velden(5).Funktie = "None"
        Velden(6).Veld = "pb_A07"
        Velden(6).Funktie = "None"
        Velden(7).Veld = "pb_B01"
        Velden(7).Funktie = "None"
        Velden(8).Veld = "pb_B02"
        Velden(8).Funktie = "None"
        Velden(9).Veld = "pb_B03"
        Velden(9).Funktie = "None"
        Velden(10).Veld = "pb_B04"
        Velden(10).Funktie = "Red Trap"
        Velden(11).Veld = "pb_B05"
        Velden(11).Funktie = "None"
        Velden(12).Veld = "pb_B06"
        Velden(12).Funktie = "None"
        Velden(13).Veld = "pb_B07"
        Velden(13).Funktie = "None"
        Velden(14).Veld = "pb_C01"
        Velden(14).Funktie = "None"
        Velden(15).Veld = "pb_C02"
        Velden(15).Funktie = "None"
        Velden(16).Veld = "pb_C03"
        Velden(16).Funktie = "None"
        Velden(17).Veld = "pb_C04"
        Velden(17).Funktie = "None"
        Velden(18).Veld = "pb_C05"
        Velden(18).Funktie = "None"
        Velden(19).Veld = "pb_C06"
        Velden(19).Funktie = "None"
        Velden(20).Veld = "pb_C07"
        Velden(20).Funktie = "None"
        Velden(21).Veld = "pb_D01"
        Velden(21).Funktie = "None"
        Velden(22).Veld = "pb_D02"
        Velden(22).Funktie = "Water"
        Velden(23).Veld = "pb_D03"
        Velden(23).Funktie = "Water"
        Velden(24).Veld = "pb_D04"
        Velden(24).Funktie = "None"
        Velden(25).Veld = "pb_D05"
        Velden(25).Funktie = "Water"
        Velden(26).Veld = "pb_D06"
        Velden(26).Funktie = "Water"
        Velden(27).Veld = "pb_D07"
        Velden(27).Funktie = "None"
        Velden(28).Veld = "pb_E01"
        Velden(28).Funktie = "None"
        Velden(29).Veld = "pb_E02"
        Velden(29).Funktie = "Water"
        Velden(30).Veld = "pb_E03"
        Velden(30).Funktie = "Water"
        Velden(31).Veld = "pb_E04"
        Velden(31).Funktie = "None"
        Velden(32).Veld = "pb_E05"
        Velden(32).Funktie = "Water"
        Velden(33).Veld = "pb_E06"
        Velden(33).Funktie = "Water"
        Velden(34).Veld = "pb_E07"
        Velden(34).Funktie = "None"
        Velden(35).Veld = "pb_F01"
        Velden(35).Funktie = "None"
        Velden(36).Veld = "pb_F02"
        Velden(36).Funktie = "Water"
        Velden(37).Veld = "pb_F03"
        Velden(37).Funktie = "Water"
        Velden(38).Veld = "pb_F04"
        Velden(38).Funktie = "None"
        Velden(39).Veld = "pb_F05"
        Velden(39).Funktie = "Water"
        Velden(40).Veld = "pb_F06"
        Velden(40).Funktie = "Water"
        Velden(41).Veld = "pb_F07"
        Velden(41).Funktie = "None"
        Velden(42).Veld = "pb_G01"
        Velden(42).Funktie = "None"
        Velden(43).Veld = "pb_G02"
        Velden(43).Funktie = "None"
        Velden(44).Veld = "pb_G03"
        Velden(44).Funktie = "None"
        Velden(45).Veld = "pb_G04"
        Velden(45).Funktie = "None"
        Velden(46).Veld = "pb_G05"
        Velden(46).Funktie = "None"
        Velden(47).Veld = "pb_G06"
        Velden(47).Funktie = "None"
        Velden(48).Veld = "pb_G07"
        Velden(48).Funktie = "None"
        Velden(49).Veld = "pb_H01"
        Velden(49).Funktie = "None"
        Velden(50).Veld = "pb_H02"
        Velden(50).Funktie = "None"
        Velden(51).Veld = "pb_H03"
        Velden(51).Funktie = "None"
        Velden(52).Veld = "pb_H04"
        Velden(52).Funktie = "Blue Trap"
        Velden(53).Veld = "pb_H05"
        Velden(53).Funktie = "None"
        Velden(54).Veld = "pb_H06"
        Velden(54).Funktie = "None"
        Velden(55).Veld = "pb_H07"
        Velden(55).Funktie = "None"
        Velden(56).Veld = "pb_I01"
        Velden(56).Funktie = "None"
        Velden(57).Veld = "pb_I02"
        Velden(57).Funktie = "None"
        Velden(58).Veld = "pb_I03"
        Velden(58).Funktie = "Blue Trap"
        Velden(59).Veld = "pb_I04"
        Velden(59).Funktie = "Blue Den"
        Velden(60).Veld = "pb_I05"
        Velden(60).Funktie = "Blue Trap"
        Velden(61).Veld = "pb_I06"
        Velden(61).Funktie = "None"
        Velden(62).Veld = "pb_I07"
        Velden(62).Funktie = "None"
    End Sub
    ''' <summary>
    ''' Dictionary.Add throws when a key already exists, so calling this or any other dictionary
    ''' filler below a second time raises an exception. Scores here are 0 on the twelve water fields
    ''' and on pb_I04, 50 on pb_A03, pb_A05 and pb_B04, and 999999 on pb_A04, the field InitVelden
    ''' marks "Red Den"; the other animal tables except Rat share these special values.
    ''' </summary>
    Sub InitCat()
        Cat.add("pb_A01", 11)
        Cat.add("pb_B01", 11)
        Cat.add("pb_C01", 10)
        Cat.add("pb_D01", 10)
        Cat.add("pb_E01", 10)
        Cat.add("pb_F01", 10)
        Cat.add("pb_G01", 10)
        Cat.add("pb_H01", 13)
        Cat.add("pb_I01", 8)
        Cat.add("pb_A02", 15)
        Cat.add("pb_B02", 11)
        Cat.add("pb_C02", 11)
        Cat.add("pb_D02", 0)
        Cat.add("pb_E02", 0)
        Cat.add("pb_F02", 0)
        Cat.add("pb_G02", 10)
        Cat.add("pb_H02", 10)
        Cat.add("pb_I02", 8)
        Cat.add("pb_A03", 50)
        Cat.add("pb_B03", 15)
        Cat.add("pb_C03", 11)
        Cat.add("pb_D03", 0)
        Cat.add("pb_E03", 0)
        Cat.add("pb_F03", 0)
        Cat.add("pb_G03", 10)
        Cat.add("pb_H03", 8)
        Cat.add("pb_I03", 8)
        Cat.add("pb_A04", 999999)
        Cat.add("pb_B04", 50)
        Cat.add("pb_C04", 15)
        Cat.add("pb_D04", 10)
        Cat.add("pb_E04", 8)
        Cat.add("pb_F04", 8)
        Cat.add("pb_G04", 8)
        Cat.add("pb_H04", 8)
        Cat.add("pb_I04", 0)
        Cat.add("pb_A05", 50)
        Cat.add("pb_B05", 15)
        Cat.add("pb_C05", 11)
        Cat.add("pb_D05", 0)
        Cat.add("pb_E05", 0)
        Cat.add("pb_F05", 0)
        Cat.add("pb_G05", 8)
        Cat.add("pb_H05", 8)
        Cat.add("pb_I05", 8)
        Cat.add("pb_A06", 15)
        Cat.add("pb_B06", 11)
        Cat.add("pb_C06", 11)
        Cat.add("pb_D06", 0)
        Cat.add("pb_E06", 0)
        Cat.add("pb_F06", 0)
        Cat.add("pb_G06", 8)
        Cat.add("pb_H06", 8)
        Cat.add("pb_I06", 8)
        Cat.add("pb_A07", 11)
        Cat.add("pb_B07", 11)
        Cat.add("pb_C07", 10)
        Cat.add("pb_D07", 8)
        Cat.add("pb_E07", 8)
        Cat.add("pb_F07", 8)
        Cat.add("pb_G07", 8)
        Cat.add("pb_H07", 8)
        Cat.add("pb_I07", 8)
    End Sub
    ''' <summary>
    ''' Unlike every other animal table, the water fields here score above zero: 9 on columns 02–03
    ''' and 12 on columns 05–06, so pb_D05 scores 12. The only 0 is pb_I04.
    ''' </summary>
    Sub InitRat()
        Rat.add("pb_A01", 11)
        Rat.add("pb_B01", 11)
        Rat.add("pb_C01", 10)
        Rat.add("pb_D01", 8)
        Rat.add("pb_E01", 8)
        Rat.add("pb_F01", 8)
        Rat.add("pb_G01", 8)
        Rat.add("pb_H01", 8)
        Rat.add("pb_I01", 8)
        Rat.add("pb_A02", 13)
        Rat.add("pb_B02", 12)
        Rat.add("pb_C02", 11)
        Rat.add("pb_D02", 9)
        Rat.add("pb_E02", 9)
        Rat.add("pb_F02", 9)
        Rat.add("pb_G02", 8)
        Rat.add("pb_H02", 8)
        Rat.add("pb_I02", 8)
        Rat.add("pb_A03", 50)
        Rat.add("pb_B03", 13)
        Rat.add("pb_C03", 11)
        Rat.add("pb_D03", 9)
        Rat.add("pb_E03", 9)
        Rat.add("pb_F03", 9)
        Rat.add("pb_G03", 8)
        Rat.add("pb_H03", 8)
        Rat.add("pb_I03", 8)
        Rat.add("pb_A04", 999999)
        Rat.add("pb_B04", 50)
        Rat.add("pb_C04", 13)
        Rat.add("pb_D04", 11)
        Rat.add("pb_E04", 11)
        Rat.add("pb_F04", 10)
        Rat.add("pb_G04", 9)
        Rat.add("pb_H04", 9)
        Rat.add("pb_I04", 0)
        Rat.add("pb_A05", 50)
        Rat.add("pb_B05", 13)
        Rat.add("pb_C05", 13)
        Rat.add("pb_D05", 12)
        Rat.add("pb_E05", 12)
        Rat.add("pb_F05", 12)
        Rat.add("pb_G05", 10)
        Rat.add("pb_H05", 9)
        Rat.add("pb_I05", 8)
        Rat.add("pb_A06", 13)
        Rat.add("pb_B06", 13)
        Rat.add("pb_C06", 13)
        Rat.add("pb_D06", 12)
        Rat.add("pb_E06", 12)
        Rat.add("pb_F06", 12)
        Rat.add("pb_G06", 10)
        Rat.add("pb_H06", 9)
        Rat.add("pb_I06", 8)
        Rat.add("pb_A07", 13)
        Rat.add("pb_B07", 13)
        Rat.add("pb_C07", 13)
        Rat.add("pb_D07", 13)
        Rat.add("pb_E07", 12)
        Rat.add("pb_F07", 11)
        Rat.add("pb_G07", 10)
        Rat.add("pb_H07", 9)
        Rat.add("pb_I07", 8)
    End Sub
    ''' <summary>
    ''' Identical to InitLion except on two fields: here pb_H02 scores 14 and pb_H06 scores 12,
    ''' while Lion has them the other way round. Scores run 25–30 on rows A and B outside the
    ''' special fields and drop to 10–12 on row I.
    ''' </summary>
    Sub InitTiger()
        Tiger.add("pb_A01", 25)
        Tiger.add("pb_B01", 25)
        Tiger.add("pb_C01", 18)
        Tiger.add("pb_D01", 15)
        Tiger.add("pb_E01", 15)
        Tiger.add("pb_F01", 15)
        Tiger.add("pb_G01", 14)
        Tiger.add("pb_H01", 12)
        Tiger.add("pb_I01", 10)
        Tiger.add("pb_A02", 30)
        Tiger.add("pb_B02", 25)
        Tiger.add("pb_C02", 20)
        Tiger.add("pb_D02", 0)
        Tiger.add("pb_E02", 0)
        Tiger.add("pb_F02", 0)
        Tiger.add("pb_G02", 16)
        Tiger.add("pb_H02", 14)
        Tiger.add("pb_I02", 12)
        Tiger.add("pb_A03", 50)
        Tiger.add("pb_B03", 30)
        Tiger.add("pb_C03", 20)
        Tiger.add("pb_D03", 0)
        Tiger.add("pb_E03", 0)
        Tiger.add("pb_F03", 0)
        Tiger.add("pb_G03", 16)
        Tiger.add("pb_H03", 12)
        Tiger.add("pb_I03", 12)
        Tiger.add("pb_A04", 999999)
        Tiger.add("pb_B04", 50)
        Tiger.add("pb_C04", 30)
        Tiger.add("pb_D04", 15)
        Tiger.add("pb_E04", 15)
        Tiger.add("pb_F04", 15)
        Tiger.add("pb_G04", 14)
        Tiger.add("pb_H04", 12)
        Tiger.add("pb_I04", 0)
        Tiger.add("pb_A05", 50)
        Tiger.add("pb_B05", 30)
        Tiger.add("pb_C05", 20)
        Tiger.add("pb_D05", 0)
        Tiger.add("pb_E05", 0)
        Tiger.add("pb_F05", 0)
        Tiger.add("pb_G05", 16)
        Tiger.add("pb_H05", 12)
        Tiger.add("pb_I05", 12)
        Tiger.add("pb_A06", 30)
        Tiger.add("pb_B06", 25)
        Tiger.add("pb_C06", 20)
        Tiger.add("pb_D06", 0)
        Tiger.add("pb_E06", 0)
        Tiger.add("pb_F06", 0)
        Tiger.add("pb_G06", 16)
        Tiger.add("pb_H06", 12)
        Tiger.add("pb_I06", 12)
        Tiger.add("pb_A07", 25)
        Tiger.add("pb_B07", 25)
        Tiger.add("pb_C07", 18)
        Tiger.add("pb_D07", 15)
        Tiger.add("pb_E07", 15)
        Tiger.add("pb_F07", 15)
        Tiger.add("pb_G07", 14)
        Tiger.add("pb_H07", 12)
        Tiger.add("pb_I07", 10)
    End Sub
    Sub InitElephant()
        Elephant.add("pb_A01", 25)
        Elephant.add("pb_B01", 25)
        Elephant.add("pb_C01", 18)
        Elephant.add("pb_D01", 16)
        Elephant.add("pb_E01", 14)
        Elephant.add("pb_F01", 12)
        Elephant.add("pb_G01", 10)
        Elephant.add("pb_H01", 11)
        Elephant.add("pb_I01", 11)
        Elephant.add("pb_A02", 30)
        Elephant.add("pb_B02", 25)
        Elephant.add("pb_C02", 20)
        Elephant.add("pb_D02", 0)
        Elephant.add("pb_E02", 0)
        Elephant.add("pb_F02", 0)
        Elephant.add("pb_G02", 15)
        Elephant.add("pb_H02", 11)
        Elephant.add("pb_I02", 11)
        Elephant.add("pb_A03", 50)
        Elephant.add("pb_B03", 30)
        Elephant.add("pb_C03", 20)
        Elephant.add("pb_D03", 0)
        Elephant.add("pb_E03", 0)
        Elephant.add("pb_F03", 0)
        Elephant.add("pb_G03", 14)
        Elephant.add("pb_H03", 11)
        Elephant.add("pb_I03", 11)
        Elephant.add("pb_A04", 999999)
        Elephant.add("pb_B04", 50)
        Elephant.add("pb_C04", 30)
        Elephant.add("pb_D04", 16)
        Elephant.add("pb_E04", 14)
        Elephant.add("pb_F04", 12)
        Elephant.add("pb_G04", 14)
        Elephant.add("pb_H04", 11)
        Elephant.add("pb_I04", 0)
        Elephant.add("pb_A05", 50)
        Elephant.add("pb_B05", 30)
        Elephant.add("pb_C05", 20)
        Elephant.add("pb_D05", 0)
        Elephant.add("pb_E05", 0)
        Elephant.add("pb_F05", 0)
        Elephant.add("pb_G05", 14)
        Elephant.add("pb_H05", 11)
        Elephant.add("pb_I05", 11)
        Elephant.add("pb_A06", 30)
        Elephant.add("pb_B06", 25)
        Elephant.add("pb_C06", 20)
        Elephant.add("pb_D06", 0)
        Elephant.add("pb_E06", 0)
        Elephant.add("pb_F06", 0)
        Elephant.add("pb_G06", 14)
        Elephant.add("pb_H06", 11)
        Elephant.add("pb_I06", 11)
        Elephant.add("pb_A07", 25)
        Elephant.add("pb_B07", 25)
        Elephant.add("pb_C07", 18)
        Elephant.add("pb_D07", 16)
        Elephant.add("pb_E07", 14)
        Elephant.add("pb_F07", 12)
        Elephant.add("pb_G07", 12)
        Elephant.add("pb_H07", 11)
        Elephant.add("pb_I07", 11)
    End Sub
    ''' <summary>
    ''' Equal to InitWolf except near rows G to I. Dog scores higher on pb_H05, pb_I05, pb_H06 and
    ''' pb_I06, around pb_H06 where the Red Dog starts. Wolf scores higher on pb_G03, pb_H02,
    ''' pb_H03, pb_I02 and pb_I03, around pb_G03 where the Red Wolf starts.
    ''' </summary>
    Sub InitDog()
        Dog.add("pb_A01", 11)
        Dog.add("pb_B01", 10)
        Dog.add("pb_C01", 9)
        Dog.add("pb_D01", 9)
        Dog.add("pb_E01", 8)
        Dog.add("pb_F01", 8)
        Dog.add("pb_G01", 8)
        Dog.add("pb_H01", 8)
        Dog.add("pb_I01", 8)
        Dog.add("pb_A02", 15)
        Dog.add("pb_B02", 11)
        Dog.add("pb_C02", 10)
        Dog.add("pb_D02", 0)
        Dog.add("pb_E02", 0)
        Dog.add("pb_F02", 0)
        Dog.add("pb_G02", 8)
        Dog.add("pb_H02", 8)
        Dog.add("pb_I02", 8)
        Dog.add("pb_A03", 50)
        Dog.add("pb_B03", 15)
        Dog.add("pb_C03", 11)
        Dog.add("pb_D03", 0)
        Dog.add("pb_E03", 0)
        Dog.add("pb_F03", 0)
        Dog.add("pb_G03", 8)
        Dog.add("pb_H03", 8)
        Dog.add("pb_I03", 8)
        Dog.add("pb_A04", 999999)
        Dog.add("pb_B04", 50)
        Dog.add("pb_C04", 15)
        Dog.add("pb_D04", 10)
        Dog.add("pb_E04", 8)
        Dog.add("pb_F04", 8)
        Dog.add("pb_G04", 8)
        Dog.add("pb_H04", 8)
        Dog.add("pb_I04", 0)
        Dog.add("pb_A05", 50)
        Dog.add("pb_B05", 15)
        Dog.add("pb_C05", 11)
        Dog.add("pb_D05", 0)
        Dog.add("pb_E05", 0)
        Dog.add("pb_F05", 0)
        Dog.add("pb_G05", 8)
        Dog.add("pb_H05", 13)
        Dog.add("pb_I05", 12)
        Dog.add("pb_A06", 15)
        Dog.add("pb_B06", 11)
        Dog.add("pb_C06", 10)
        Dog.add("pb_D06", 0)
        Dog.add("pb_E06", 0)
        Dog.add("pb_F06", 0)
        Dog.add("pb_G06", 8)
        Dog.add("pb_H06", 10)
        Dog.add("pb_I06", 12)
        Dog.add("pb_A07", 11)
        Dog.add("pb_B07", 10)
        Dog.add("pb_C07", 9)
        Dog.add("pb_D07", 8)
        Dog.add("pb_E07", 8)
        Dog.add("pb_F07", 8)
        Dog.add("pb_G07", 8)
        Dog.add("pb_H07", 8)
        Dog.add("pb_I07", 8)
    End Sub
    ''' <summary>
    ''' See InitTiger: the two tables differ only on pb_H02, where Lion scores 12, and pb_H06, where
    ''' Lion scores 14.
    ''' </summary>
    Sub InitLion()
        Lion.add("pb_A01", 25)
        Lion.add("pb_B01", 25)
        Lion.add("pb_C01", 18)
        Lion.add("pb_D01", 15)
        Lion.add("pb_E01", 15)
        Lion.add("pb_F01", 15)
        Lion.add("pb_G01", 14)
        Lion.add("pb_H01", 12)
        Lion.add("pb_I01", 10)
        Lion.add("pb_A02", 30)
        Lion.add("pb_B02", 25)
        Lion.add("pb_C02", 20)
        Lion.add("pb_D02", 0)
        Lion.add("pb_E02", 0)
        Lion.add("pb_F02", 0)
        Lion.add("pb_G02", 16)
        Lion.add("pb_H02", 12)
        Lion.add("pb_I02", 12)
        Lion.add("pb_A03", 50)
        Lion.add("pb_B03", 30)
        Lion.add("pb_C03", 20)
        Lion.add("pb_D03", 0)
        Lion.add("pb_E03", 0)
        Lion.add("pb_F03", 0)
        Lion.add("pb_G03", 16)
        Lion.add("pb_H03", 12)
        Lion.add("pb_I03", 12)
        Lion.add("pb_A04", 999999)
        Lion.add("pb_B04", 50)
        Lion.add("pb_C04", 30)
        Lion.add("pb_D04", 15)
        Lion.add("pb_E04", 15)
        Lion.add("pb_F04", 15)
        Lion.add("pb_G04", 14)
        Lion.add("pb_H04", 12)
        Lion.add("pb_I04", 0)
        Lion.add("pb_A05", 50)
        Lion.add("pb_B05", 30)
        Lion.add("pb_C05", 20)
        Lion.add("pb_D05", 0)
        Lion.add("pb_E05", 0)
        Lion.add("pb_F05", 0)
        Lion.add("pb_G05", 16)
        Lion.add("pb_H05", 12)
        Lion.add("pb_I05", 12)
        Lion.add("pb_A06", 30)
        Lion.add("pb_B06", 25)
        Lion.add("pb_C06", 20)
        Lion.add("pb_D06", 0)
        Lion.add("pb_E06", 0)
        Lion.add("pb_F06", 0)
        Lion.add("pb_G06", 16)
        Lion.add("pb_H06", 14)
        Lion.add("pb_I06", 12)
        Lion.add("pb_A07", 25)
        Lion.add("pb_B07", 25)
        Lion.add("pb_C07", 18)
        Lion.add("pb_D07", 15)
        Lion.add("pb_E07", 15)
        Lion.add("pb_F07", 15)
        Lion.add("pb_G07", 14)
        Lion.add("pb_H07", 12)
        Lion.add("pb_I07", 10)
    End Sub
    Sub InitPanther()
        Panther.add("pb_A01", 14)
        Panther.add("pb_B01", 13)
        Panther.add("pb_C01", 13)
        Panther.add("pb_D01", 12)
        Panther.add("pb_E01", 11)
        Panther.add("pb_F01", 10)
        Panther.add("pb_G01", 9)
        Panther.add("pb_H01", 9)
        Panther.add("pb_I01", 9)
        Panther.add("pb_A02", 15)
        Panther.add("pb_B02", 14)
        Panther.add("pb_C02", 13)
        Panther.add("pb_D02", 0)
        Panther.add("pb_E02", 0)
        Panther.add("pb_F02", 0)
        Panther.add("pb_G02", 9)
        Panther.add("pb_H02", 9)
        Panther.add("pb_I02", 9)
        Panther.add("pb_A03", 50)
        Panther.add("pb_B03", 15)
        Panther.add("pb_C03", 14)
        Panther.add("pb_D03", 0)
        Panther.add("pb_E03", 0)
        Panther.add("pb_F03", 0)
        Panther.add("pb_G03", 9)
        Panther.add("pb_H03", 9)
        Panther.add("pb_I03", 9)
        Panther.add("pb_A04", 999999)
        Panther.add("pb_B04", 50)
        Panther.add("pb_C04", 15)
        Panther.add("pb_D04", 15)
        Panther.add("pb_E04", 14)
        Panther.add("pb_F04", 13)
        Panther.add("pb_G04", 10)
        Panther.add("pb_H04", 9)
        Panther.add("pb_I04", 0)
        Panther.add("pb_A05", 50)
        Panther.add("pb_B05", 15)
        Panther.add("pb_C05", 14)
        Panther.add("pb_D05", 0)
        Panther.add("pb_E05", 0)
        Panther.add("pb_F05", 0)
        Panther.add("pb_G05", 10)
        Panther.add("pb_H05", 9)
        Panther.add("pb_I05", 9)
        Panther.add("pb_A06", 15)
        Panther.add("pb_B06", 14)
        Panther.add("pb_C06", 13)
        Panther.add("pb_D06", 0)
        Panther.add("pb_E06", 0)
        Panther.add("pb_F06", 0)
        Panther.add("pb_G06", 9)
        Panther.add("pb_H06", 9)
        Panther.add("pb_I06", 9)
        Panther.add("pb_A07", 14)
        Panther.add("pb_B07", 13)
        Panther.add("pb_C07", 13)
        Panther.add("pb_D07", 12)
        Panther.add("pb_E07", 11)
        Panther.add("pb_F07", 10)
        Panther.add("pb_G07", 9)
        Panther.add("pb_H07", 9)
        Panther.add("pb_I07", 9)
    End Sub
    Sub InitWolf()
        Wolf.add("pb_A01", 11)
        Wolf.add("pb_B01", 10)
        Wolf.add("pb_C01", 9)
        Wolf.add("pb_D01", 9)
        Wolf.add("pb_E01", 8)
        Wolf.add("pb_F01", 8)
        Wolf.add("pb_G01", 8)
        Wolf.add("pb_H01", 8)
        Wolf.add("pb_I01", 8)
        Wolf.add("pb_A02", 15)
        Wolf.add("pb_B02", 11)
        Wolf.add("pb_C02", 10)
        Wolf.add("pb_D02", 0)
        Wolf.add("pb_E02", 0)
        Wolf.add("pb_F02", 0)
        Wolf.add("pb_G02", 8)
        Wolf.add("pb_H02", 12)
        Wolf.add("pb_I02", 12)
        Wolf.add("pb_A03", 50)
        Wolf.add("pb_B03", 15)
        Wolf.add("pb_C03", 11)
        Wolf.add("pb_D03", 0)
        Wolf.add("pb_E03", 0)
        Wolf.add("pb_F03", 0)
        Wolf.add("pb_G03", 10)
        Wolf.add("pb_H03", 13)
        Wolf.add("pb_I03", 12)
        Wolf.add("pb_A04", 999999)
        Wolf.add("pb_B04", 50)
        Wolf.add("pb_C04", 15)
        Wolf.add("pb_D04", 10)
        Wolf.add("pb_E04", 8)
        Wolf.add("pb_F04", 8)
        Wolf.add("pb_G04", 8)
        Wolf.add("pb_H04", 8)
        Wolf.add("pb_I04", 0)
        Wolf.add("pb_A05", 50)
        Wolf.add("pb_B05", 15)
        Wolf.add("pb_C05", 11)
        Wolf.add("pb_D05", 0)
        Wolf.add("pb_E05", 0)
        Wolf.add("pb_F05", 0)
        Wolf.add("pb_G05", 8)
        Wolf.add("pb_H05", 8)
        Wolf.add("pb_I05", 8)
        Wolf.add("pb_A06", 15)
        Wolf.add("pb_B06", 11)
        Wolf.add("pb_C06", 10)
        Wolf.add("pb_D06", 0)
        Wolf.add("pb_E06", 0)
        Wolf.add("pb_F06", 0)
        Wolf.add("pb_G06", 8)
        Wolf.add("pb_H06", 8)
        Wolf.add("pb_I06", 8)
        Wolf.add("pb_A07", 11)
        Wolf.add("pb_B07", 10)
        Wolf.add("pb_C07", 9)
        Wolf.add("pb_D07", 8)
        Wolf.add("pb_E07", 8)
        Wolf.add("pb_F07", 8)
        Wolf.add("pb_G07", 8)
        Wolf.add("pb_H07", 8)
        Wolf.add("pb_I07", 8)
    End Sub
    ''' <summary>
    ''' Turns the board half around: letter index L (A=0) goes to 8-L and number n goes to 8-n, so
    ''' pb_C03 maps to pb_G05 and pb_G05 maps back to pb_C03. Applying the map twice returns the
    ''' starting field, pb_E04 maps to itself, the dens pb_A04 and pb_I04 map to each other, and the
    ''' water fields map onto water.
    ''' </summary>
    Sub InitOpposites()
        Opposite.add("pb_A01", "pb_I07")
        Opposite.add("pb_B01", "pb_H07")
        Opposite.add("pb_C01", "pb_G07")
        Opposite.add("pb_D01", "pb_F07")
        Opposite.add("pb_E01", "pb_E07")
        Opposite.add("pb_F01", "pb_D07")
        Opposite.add("pb_G01", "pb_C07")
        Opposite.add("pb_H01", "pb_B07")
        Opposite.add("pb_I01", "pb_A07")
        Opposite.add("pb_A02", "pb_I06")
        Opposite.add("pb_B02", "pb_H06")
        Opposite.add("pb_C02", "pb_G06")
        Opposite.add("pb_D02", "pb_F06")
        Opposite.add("pb_E02", "pb_E06")
        Opposite.add("pb_F02", "pb_D06")
        Opposite.add("pb_G02", "pb_C06")
        Opposite.add("pb_H02", "pb_B06")
        Opposite.add("pb_I02", "pb_A06")
        Opposite.add("pb_A03", "pb_I05")
        Opposite.add("pb_B03", "pb_H05")
        Opposite.add("pb_C03", "pb_G05")
        Opposite.add("pb_D03", "pb_F05")
        Opposite.add("pb_E03", "pb_E05")
        Opposite.add("pb_F03", "pb_D05")
        Opposite.add("pb_G03", "pb_C05")
        Opposite.add("pb_H03", "pb_B05")
        Opposite.add("pb_I03", "pb_A05")
        Opposite.add("pb_A04", "pb_I04")
        Opposite.add("pb_B04", "pb_H04")
        Opposite.add("pb_C04", "pb_G04")
        Opposite.add("pb_D04", "pb_F04")
        Opposite.add("pb_E04", "pb_E04")
        Opposite.add("pb_F04", "pb_D04")
        Opposite.add("pb_G04", "pb_C04")
        Opposite.add("pb_H04", "pb_B04")
        Opposite.add("pb_I04", "pb_A04")
        Opposite.add("pb_A05", "pb_I03")
        Opposite.add("pb_B05", "pb_H03")
        Opposite.add("pb_C05", "pb_G03")
        Opposite.add("pb_D05", "pb_F03")
        Opposite.add("pb_E05", "pb_E03")
        Opposite.add("pb_F05", "pb_D03")
        Opposite.add("pb_G05", "pb_C03")
        Opposite.add("pb_H05", "pb_B03")
        Opposite.add("pb_I05", "pb_A03")
        Opposite.add("pb_A06", "pb_I02")
        Opposite.add("pb_B06", "pb_H02")
        Opposite.add("pb_C06", "pb_G02")
        Opposite.add("pb_D06", "pb_F02")
        Opposite.add("pb_E06", "pb_E02")
        Opposite.add("pb_F06", "pb_D02")
        Opposite.add("pb_G06", "pb_C02")
        Opposite.add("pb_H06", "pb_B02")
        Opposite.add("pb_I06", "pb_A02")
        Opposite.add("pb_A07", "pb_I01")
        Opposite.add("pb_B07", "pb_H01")
        Opposite.add("pb_C07", "pb_G01")
        Opposite.add("pb_D07", "pb_F01")
        Opposite.add("pb_E07", "pb_E01")
        Opposite.add("pb_F07", "pb_D01")
        Opposite.add("pb_G07", "pb_C01")
        Opposite.add("pb_H07", "pb_B01")
        Opposite.add("pb_I07", "pb_A01")
    End Sub
    ''' <summary>
    ''' Stores each field's orthogonal neighbours as one comma-separated string: corner fields list
    ''' 2, other edge fields 3 and inner fields 4. For example, pb_B02 lists pb_A02, pb_C02, pb_B01
    ''' and pb_B03. Water fields are listed like any other field, so the list does not mark which of
    ''' them can be entered.
    ''' </summary>
    Sub InitBuren()
        Buren.Add("pb_A01", "pb_A02,pb_B01")
        Buren.Add("pb_A02", "pb_A01,pb_A03,pb_B02")
        Buren.Add("pb_A03", "pb_A02,pb_A04,pb_B03")
        Buren.Add("pb_A04", "pb_A03,pb_A05,pb_B04")
        Buren.Add("pb_A05", "pb_A04,pb_A06,pb_B05")
        Buren.Add("pb_A06", "pb_A05,pb_A07,pb_B06")
        Buren.Add("pb_A07", "pb_A06,pb_B07")
        Buren.Add("pb_B01", "pb_A01,pb_C01,pb_B02")
        Buren.Add("pb_B02", "pb_A02,pb_C02,pb_B01,pb_B03")
        Buren.Add("pb_B03", "pb_A03,pb_C03,pb_B02,pb_B04")
        Buren.Add("pb_B04", "pb_A04,pb_C04,pb_B03,pb_B05")
        Buren.Add("pb_B05", "pb_A05,pb_C05,pb_B04,pb_B06")
        Buren.Add("pb_B06", "pb_A06,pb_C06,pb_B05,pb_B07")
        Buren.Add("pb_B07", "pb_A07,pb_C07,pb_B06")
        Buren.Add("pb_C01", "pb_B01,pb_D01,pb_C02")
        Buren.Add("pb_C02", "pb_B02,pb_D02,pb_C01,pb_C03")
        Buren.Add("pb_C03", "pb_B03,pb_D03,pb_C02,pb_C04")
        Buren.Add("pb_C04", "pb_B04,pb_D04,pb_C03,pb_C05")
        Buren.Add("pb_C05", "pb_B05,pb_D05,pb_C04,pb_C06")
        Buren.Add("pb_C06", "pb_B06,pb_D06,pb_C05,pb_C07")
        Buren.Add("pb_C07", "pb_B07,pb_D07,pb_C06")
        Buren.Add("pb_D01", "pb_C01,pb_E01,pb_D02")
        Buren.Add("pb_D02", "pb_C02,pb_E02,pb_D01,pb_D03")
        Buren.Add("pb_D03", "pb_C03,pb_E03,pb_D02,pb_D04")
        Buren.Add("pb_D04", "pb_C04,pb_E04,pb_D03,pb_D05")
        Buren.Add("pb_D05", "pb_C05,pb_E05,pb_D04,pb_D06")
        Buren.Add("pb_D06", "pb_C06,pb_E06,pb_D05,pb_D07")
        Buren.Add("pb_D07", "pb_C07,pb_E07,pb_D06")
        Buren.Add("pb_E01", "pb_D01,pb_F01,pb_E02")
        Buren.Add("pb_E02", "pb_D02,pb_F02,pb_E01,pb_E03")
        Buren.Add("pb_E03", "pb_D03,pb_F03,pb_E02,pb_E04")
        Buren.Add("pb_E04", "pb_D04,pb_F04,pb_E03,pb_E05")
        Buren.Add("pb_E05", "pb_D05,pb_F05,pb_E04,pb_E06")
        Buren.Add("pb_E06", "pb_D06,pb_F06,pb_E05,pb_E07")
        Buren.Add("pb_E07", "pb_D07,pb_F07,pb_E06")
        Buren.Add("pb_F01", "pb_E01,pb_G01,pb_F02")
        Buren.Add("pb_F02", "pb_E02,pb_G02,pb_F01,pb_F03")
        Buren.Add("pb_F03", "pb_E03,pb_G03,pb_F02,pb_F04")
        Buren.Add("pb_F04", "pb_E04,pb_G04,pb_F03,pb_F05")
        Buren.Add("pb_F05", "pb_E05,pb_G05,pb_F04,pb_F06")
        Buren.Add("pb_F06", "pb_E06,pb_G06,pb_F05,pb_F07")
        Buren.Add("pb_F07", "pb_E07,pb_G07,pb_F06")
        Buren.Add("pb_G01", "pb_F01,pb_H01,pb_G02")
        Buren.Add("pb_G02", "pb_F02,pb_H02,pb_G01,pb_G03")
        Buren.Add("pb_G03", "pb_F03,pb_H03,pb_G02,pb_G04")
        Buren.Add("pb_G04", "pb_F04,pb_H04,pb_G03,pb_G05")
        Buren.Add("pb_G05", "pb_F05,pb_H05,pb_G04,pb_G06")
        Buren.Add("pb_G06", "pb_F06,pb_H06,pb_G05,pb_G07")
        Buren.Add("pb_G07", "pb_F07,pb_H07,pb_G06")
        Buren.Add("pb_H01", "pb_G01,pb_I01,pb_H02")
        Buren.Add("pb_H02", "pb_G02,pb_I02,pb_H01,pb_H03")
        Buren.Add("pb_H03", "pb_G03,pb_I03,pb_H02,pb_H04")
        Buren.Add("pb_H04", "pb_G04,pb_I04,pb_H03,pb_H05")
        Buren.Add("pb_H05", "pb_G05,pb_I05,pb_H04,pb_H06")
        Buren.Add("pb_H06", "pb_G06,pb_I06,pb_H05,pb_H07")
        Buren.Add("pb_H07", "pb_G07,pb_I07,pb_H06")
        Buren.Add("pb_I01", "pb_H01,pb_I02")
        Buren.Add("pb_I02", "pb_H02,pb_I01,pb_I03")
        Buren.Add("pb_I03", "pb_H03,pb_I02,pb_I04")
        Buren.Add("pb_I04", "pb_H04,pb_I03,pb_I05")
        Buren.Add("pb_I05", "pb_H05,pb_I04,pb_I06")
        Buren.Add("pb_I06", "pb_H06,pb_I05,pb_I07")
        Buren.Add("pb_I07", "pb_H07,pb_I06")
    End Sub
    ''' <summary>
    ''' Linear search over all sixteen pawns by MyBaseLocation, returning the first matching index
    ''' or -1 when nothing matches. InitPawns gives every pawn a distinct base name, so at most one
    ''' pawn can match; for example, "pb_blue_home3" gives 11. PawnName is ByRef but is never
    ''' assigned.
    ''' </summary>
    Function GetPawnInx(ByRef PawnName As String) As Integer
        Dim ret As Integer = -1
        For i = 0 To Pawns.Length - 1
            If Pawns(i).MyBaseLocation = PawnName Then
                ret = i
                Exit For
            End If
        Next
        Return ret
    End Function
    ''' <summary>
    ''' Linear search by MyCurrentLocation, returning the lowest index whose pawn stands on the
    ''' field or -1 for an empty field. Right after InitPawns, "pb_C03" gives 11 and "pb_D04" gives
    ''' -1; the result is only as current as the location strings in Pawns.
    ''' </summary>
    Function GetPawnInxOnVeld(ByVal PawnVeld As String) As Integer
        Dim ret As Integer = -1
        For i = 0 To Pawns.Length - 1
            If Pawns(i).MyCurrentLocation = PawnVeld Then
                ret = i
                Exit For
            End If
        Next
        Return ret

    End Function
End Module
