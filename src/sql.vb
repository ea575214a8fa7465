' Saves a game to a SQLite database and loads it back through the shared connection Connect,
' tagging every row with a game id in the GME_ID column. The Write routines turn the module-level
' arrays (players, pawns, move history, killed pawns) and the current game state into one INSERT
' per element, and GME_SEQ1_NEXTVAL hands out new ids. The Get_ routines run a statement supplied
' by the caller, bind the game id to @ID, and copy each row back into the same arrays. Control
' names stored as text are turned back into PictureBox references through the forms' Controls
' collections. Errors are caught, shown in a message box and reported through the Boolean result
' or an out flag instead of being rethrown.
Imports System.Data.SQLite

''' --------------------------------------------------------------
''' Modulenaam       : SQL
''' 
''' Description      : This module contains all Code related to
'''                  : the SQLite Database
''' --------------------------------------------------------------

Module SQL
    ''' <summary>
    ''' Writes one KilledPawns row per element of the KilledPawns array, using the array index as
    ''' RecNum so Get_KilledPawns can put each row back in the same slot. Returns True only if every
    ''' insert ran. If an insert fails partway, the rows already written stay in the table.
    ''' </summary>
    Function WriteKilledPawns(ByRef ID As Integer) As Boolean
        Dim myResult As Boolean = False ' Flag for function
        ' Declared outside the Try so the Catch block can log the last statement that was built.
        Dim Sqlcmd As String = ""

        Try
            'Open Connection
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            ' A single command object is reused for every row, and only its CommandText changes
            ' between inserts.
            SqlDbCmd = Connect.CreateCommand

            ' Prepare SQL-command to insert killed pawns into SQLite-db
            Dim myStaticPart As String
            myStaticPart = "insert into KilledPawns (RecNum , MoveInx , GME_ID ,PawnInx ,KillingField) " & _
                           "VALUES ("

            ' Write content of the array as separate records
            Dim myDynamicPart As String
            ' For element 0 with MoveInx 4, game id 12, PawnInx 3 and a killing field control
            ' named F, the statement becomes "insert into KilledPawns (...) VALUES
            ' (0,4,12,3,'F');". The killing field is stored by control name only.
            For myRecnum = 0 To KilledPawns.Length - 1
                Dim mySource As String = MoveHistory(KilledPawns(myRecnum).MoveInx).Source.Name
                Dim myDestination As String = MoveHistory(KilledPawns(myRecnum).MoveInx).Destination.Name
                myDynamicPart = myRecnum & "," &
                    KilledPawns(myRecnum).MoveInx & "," &
                    ID & "," &
                    KilledPawns(myRecnum).PawnInx & "," &
                    "'" & KilledPawns(myRecnum).KillingField.Name & "');"

                ' Compose SQL
                Dim mySQL As String = myStaticPart & myDynamicPart
                Sqlcmd = mySQL
                SqlDbCmd.CommandText = mySQL
                SqlDbCmd.ExecuteNonQuery()
            Next

            SqlDbCmd.Dispose()

            myResult = True

        Catch ex As Exception
            ' The detailed dump goes to the log only when Debugrun is set, but the message box is
            ' shown on every error.
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[WriteKilledPawns] Error")
            If Debugrun Then WriteLog("SQL-statement: " & Sqlcmd)
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[WriteKilledPawns] Error (check dump) : " & ex.Message)

        Finally
            ' Assigning the result in Finally means both the success path and the error path
            ' return myResult, which stays False unless the loop finished.
            WriteKilledPawns = myResult
        End Try

    End Function

    ''' <summary>
    ''' Writes one Pawns row per element of Pawns, with INX equal to the array index so Get_Pawns
    ''' can write each row back into the same element. Locations and picture boxes are stored by
    ''' name, and the tooltip text is sent as a bound parameter.
    ''' </summary>
    Function WritePawns(ByRef ID As Integer) As Boolean
        Dim myResult As Boolean = False ' Flag for function

        'Open Connection
        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand

            ' Prepare SQL-command to update moves into SQLite-db
            Dim myPicBox As PictureBox = Nothing
            Dim myCanMove As Boolean

            Dim myStaticPart As String
            myStaticPart = "insert into Pawns (INX , GME_ID ,MyCurrentLocation ,MyBaseLocation, " &
                           "Startposition, MyPicBoxName, PlayerInx , MyColour, Animal, Strength, CanMove, ToolTip ) " &
                           "VALUES ("

            ' Write content of the array as separate records
            Dim myDynamicPart As String
            For Inx = 0 To Pawns.Length - 1

                ' The tooltip is read from the control found at the pawn's current location on
                ' MainFrm, not from the pawn's own MyPicBox. If the name does not match a
                ' PictureBox, TryCast gives Nothing.
                myPicBox = TryCast(MainFrm.Controls(Pawns(Inx).MyCurrentLocation), PictureBox)
                If Pawns(Inx).CanMove Then
                    myCanMove = True
                Else
                    myCanMove = False
                End If

                ' The Boolean myCanMove is concatenated into the SQL as its text, True or False.
                ' Get_Pawns later reads this column back with GetBoolean.
                myDynamicPart = Inx & "," &
                    ID & "," &
                    "'" & Pawns(Inx).MyCurrentLocation & "'," &
                    "'" & Pawns(Inx).MyBaseLocation & "'," &
                    "'" & Pawns(Inx).StartPosition.Name & "'," &
                    "'" & Pawns(Inx).MyPicBox.Name & "'," &
                    Pawns(Inx).PlayerInx & "," &
                    "'" & Pawns(Inx).MyColor & "'," &
                    "'" & Pawns(Inx).Animal & "'," &
                    Pawns(Inx).Strength & "," &
                    myCanMove & "," &
                    "@ToolTip);"

                ' Compose SQL
                Dim mySQL As String = myStaticPart & myDynamicPart
                If Debugrun Then WriteLog(mySQL)
                SqlDbCmd.CommandText = mySQL
                ' Because the command is reused, the parameter list is cleared first. Without
                ' this, AddWithValue would add a second @ToolTip on every pass.
                SqlDbCmd.Parameters.Clear()
                SqlDbCmd.Parameters.AddWithValue("@ToolTip", MainFrm.ToolTip.GetToolTip(myPicBox))
                SqlDbCmd.ExecuteNonQuery()
            Next

            SqlDbCmd.Dispose()

            myResult = True

        Catch ex As Exception
            MsgBox("[WritePawns] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
            WritePawns = myResult
        End Try

    End Function

    Function Get_SaveGames(ByVal MySQL As String, ByRef Succes As Boolean, Optional ByVal GameId As Integer = 0) As SavegamesRecord

        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand()
            SqlDbCmd.CommandText = MySQL
            ' The game id is bound to @ID, which the caller's statement may name.
            SqlDbCmd.Parameters.AddWithValue("@ID", GameId)


            Dim Datareader As SQLiteDataReader = SqlDbCmd.ExecuteReader()

            ' Only one Read is done, so any rows after the first are ignored.
            Datareader.Read()

            If Datareader.HasRows Then
                ' The first selected column is the test for a usable row. A NULL there counts as
                ' no save game.
                If Not IsDBNull(Datareader(0)) Then

                    Succes = True

                    ' The columns are found by name, so the caller's statement must return ID,
                    ' GAMESTAGE, CURRENT_PLAYER, TXT_INFO and DESCRIPTION. If any is missing, the
                    ' code falls into the Catch block with Succes set to False.
                    SaveGameArray(0).ID = Datareader.GetInt32(Datareader.GetOrdinal("ID"))
                    SaveGameArray(0).GAMESTAGE = Datareader.GetString(Datareader.GetOrdinal("GAMESTAGE"))
                    SaveGameArray(0).CURRENT_PLAYER = Datareader.GetInt32(Datareader.GetOrdinal("CURRENT_PLAYER"))
                    SaveGameArray(0).TXT_INFO = Datareader.GetString(Datareader.GetOrdinal("TXT_INFO"))
                    SaveGameArray(0).DESCRIPTION = Datareader.GetString(Datareader.GetOrdinal("DESCRIPTION"))

                Else
                    Succes = False
                End If
            Else
                Succes = False
            End If

            SqlDbCmd.Dispose()
            Datareader.Close()
            Datareader.Dispose()

        Catch ex As Exception
            Succes = False

            If Debugrun Then WriteLog("[Get_SaveGames] error: " & ex.Message)
            MsgBox("[Get_SaveGames] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")

        End Try

        ' SaveGameArray(0) is returned on every path. On failure it still holds whatever it held
        ' before, so callers must check Succes rather than the returned record.
        Return SaveGameArray(0)

    End Function

    ''' <summary>
    ''' Fills the list view on the Restoregame form with every save game, newest id first. It then
    ''' selects the first entry and copies its id, date and description into the form's text boxes,
    ''' and enables the restore button.
    ''' </summary>
    Sub Vul_lv()

        'Opstellen sql
        Dim mysql As String = ""

        ' ID and TIMESTAMP are cast to text so that all three columns can be read with GetString.
        ' Sorting by id descending puts the most recent save at the top.
        mysql = "select cast(ID as text), cast(TIMESTAMP as text), DESCRIPTION from SaveGames order by id DESC"

        Try

            Restoregame.lv.Items.Clear()

            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand()
            SqlDbCmd.CommandText = mysql

            Dim Datareader As SQLiteDataReader
            Datareader = SqlDbCmd.ExecuteReader

            ' Each row becomes one item: the id is the item text, and the timestamp and
            ' description are subitems 1 and 2, which is the layout the code below reads back.
            While Datareader.Read()

                Dim myItem As New ListViewItem
                Dim sId As String, sTimeStamp As String, sDescription As String

                sId = Datareader.GetString(0)
                sTimeStamp = Datareader.GetString(1)
                sDescription = Datareader.GetString(2)

                myItem.Text = sId

                With myItem
                    .SubItems.Add(sTimeStamp)
                    .SubItems.Add(sDescription)
                End With

                Restoregame.lv.Items.Add(myItem)

            End While

            'When die-command exists, put 1st record on screen and activate controls on page
            If Restoregame.lv.Items.Count >= 1 Then

                ' When the table is empty, this block is skipped, so the text boxes keep their
                ' earlier values and the restore button is not enabled here.
                Dim myitem As New ListViewItem

                Restoregame.lv.Items(0).Selected = True
                myitem = Restoregame.lv.Items(0)

                Restoregame.txt_game_id.Text = myitem.Text
                Restoregame.txt_date.Text = myitem.SubItems(1).Text
                Restoregame.txt_description.Text = CompactString(myitem.SubItems(2).Text, 200, Restoregame.txt_description.Font, TextFormatFlags.PathEllipsis)
                Restoregame.btn_restore.Text = "Restore Game " & Restoregame.txt_game_id.Text
                Restoregame.btn_restore.Enabled = True
            End If

        Catch ex As Exception
            If Debugrun Then WriteLog("[Vul_lv] error: " & ex.Message)
            MsgBox("[Vul_lv] error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the SaveGames row whose id is shown in SaveGame.txt_game_id. Only that one table is
    ''' touched.
    ''' </summary>
    Sub doRollBack()

        Dim SaveId As Integer
        ' CInt runs before the Try, so text that is not a number raises out of this Sub instead of
        ' reaching the message box.
        SaveId = CInt(SaveGame.txt_game_id.Text)

        ' Remove last savegame from saveGames (in case of a rollback)
        Try

            ' The connection is closed and reopened before the delete, so it runs on a fresh
            ' connection.
            If Connect.State = ConnectionState.Open Then Connect.Close()
            If Connect.State() = ConnectionState.Closed Then Connect.Open()
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand()
            Dim Sqlcmd As String = "delete from SaveGames " &
                                   "where ID =" & SaveId
            SqlDbCmd.CommandText = Sqlcmd
            SqlDbCmd.ExecuteNonQuery()
            SqlDbCmd.Dispose()

        Catch ex As Exception
            MsgBox("[doRollBack] error " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        End Try

    End Sub

    ''' <summary>
    ''' Writes one MoveHistory row per element of MoveHistory for game ID. Source and destination
    ''' fields are stored as control names, and Get_MoveHistory resolves them back to controls on
    ''' MainFrm.
    ''' </summary>
    Public Function WriteMovesHistory(ByRef ID As Integer) As Boolean
        Dim myResult As Boolean = False ' Flag for function
        Dim mySource As String = ""
        Dim myDestination As String = ""

        'Open Connection
        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand

            ' Prepare SQL-command to insert sequence_moves into SQLite-db
            Dim myStaticPart As String
            myStaticPart = "insert into MoveHistory (RecNum , GME_ID , PlayerInx ,MoveNumber ,PawnInx, Source, Destination, " &
                            "KillCount) " &
                            "VALUES ("

            ' Write content of the array as separate records
            Dim myDynamicPart As String
            ' RecNum is the array index, which is what lets Get_MoveHistory ReDim the array to
            ' RecNum and put each row back in the same position.
            For myRecnum = 0 To MoveHistory.Length - 1
                ' Convert info from movehistory to variables (makes code better readable in SQL)
                mySource = MoveHistory(myRecnum).Source.Name
                myDestination = MoveHistory(myRecnum).Destination.Name
                ' For element 2 of game 12, played by player 1 as move 5 with pawn 7 from control
                ' A to control B and no kills, the values are "2,12,1,5,7,'A','B',0);".
                myDynamicPart = myRecnum & "," &
                                ID & "," &
                                MoveHistory(myRecnum).PlayerInx & "," &
                                MoveHistory(myRecnum).MoveNumber & "," &
                                MoveHistory(myRecnum).PawnInx & "," &
                                "'" & mySource & "'," &
                                "'" & myDestination & "'," &
                                MoveHistory(myRecnum).KillCount & ");"

                ' Compose SQL
                Dim mySQL As String = myStaticPart & myDynamicPart
                If Debugrun Then WriteLog(mySQL)
                SqlDbCmd.CommandText = mySQL
                SqlDbCmd.ExecuteNonQuery()
            Next

            SqlDbCmd.Dispose()

            myResult = True

        Catch ex As Exception
            MsgBox("[WriteMovesHistory] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
            WriteMovesHistory = myResult
        End Try

    End Function

    ''' <summary>
    ''' Writes one Player row per element of PlayerSequence, using the array index as INX so
    ''' Get_player can fill the same slots again.
    ''' </summary>
    Public Function WritePlayer(ByRef ID As Integer) As Boolean
        Dim myResult As Boolean = False ' Flag for function


        'Open Connection
        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand

            ' Prepare SQL-command to insert players into SQLite-db
            Dim myStaticPart As String
            myStaticPart = "insert into Player (INX , GME_ID ,myAlias ,myTypeOfPlayer ,myColour) " &
                           " VALUES ("

            ' Write content of the array as separate records
            Dim myDynamicPart As String
            For Inx = 0 To PlayerSequence.Length - 1
                ' The alias goes in as the @Alias parameter, while type and colour are placed
                ' directly into the statement as quoted text.
                myDynamicPart = Inx & "," &
                                ID & "," &
                                "@Alias," &
                                "'" & PlayerSequence(Inx).myTypeOfPlayer & "'," &
                                "'" & PlayerSequence(Inx).myColor & "');"


                ' Compose SQL
                Dim mySQL As String = myStaticPart & myDynamicPart
                SqlDbCmd.CommandText = mySQL
                ' The command is reused across players, so the old @Alias binding is cleared
                ' before the new one is added.
                SqlDbCmd.Parameters.Clear()
                SqlDbCmd.Parameters.AddWithValue("@Alias", PlayerSequence(Inx).myAlias)
                SqlDbCmd.ExecuteNonQuery()
            Next

            SqlDbCmd.Dispose()

            myResult = True

        Catch ex As Exception
            MsgBox("[WritePlayer] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
            WritePlayer = myResult
        End Try

    End Function

    ''' <summary>
    ''' Inserts the SaveGames header row for game ID. It stores the current time, the module-level
    ''' GameStage and CurrentPlayer, the text of MainFrm.txt_info and the given description.
    ''' </summary>
    Public Function WriteToSaveGames(ByRef ID As Integer, ByRef Description As String) As Boolean
        Dim myResult As Boolean = False ' Flag for function

        ' Zero-padded, year-first, 24-hour format, so sorting these strings as text also sorts
        ' them by time.
        Dim myTimestamp As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
        'Open Connection
        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand
            ' GameStage and CurrentPlayer are written into the statement directly, while the info
            ' text and description go in as bound parameters.
            Dim Sqlcmd As String = "insert into SaveGames (ID, TIMESTAMP, GAMESTAGE,CURRENT_PLAYER,TXT_INFO,DESCRIPTION) " &
                                   "VALUES (" &
                                   ID & "," &
                                   "'" & myTimestamp & "'," &
                                   "'" & GameStage & "'," &
                                    CurrentPlayer & "," &
                                   "@TxtInfo," &
                                   "@Description);"
            If Debugrun Then WriteLog(Sqlcmd)
            SqlDbCmd.CommandText = Sqlcmd
            SqlDbCmd.Parameters.AddWithValue("@TxtInfo", MainFrm.txt_info.Text)
            SqlDbCmd.Parameters.AddWithValue("@Description", Description)
            SqlDbCmd.ExecuteNonQuery()

            SqlDbCmd.Dispose()

            myResult = True

        Catch ex As Exception
            MsgBox("[WriteToSaveGames] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
            WriteToSaveGames = myResult
        End Try

    End Function

    ''' <summary>
    ''' For example, if GME_SEQ1 holds 3 and 7, the max is 7, 8 is inserted, and the delete removes
    ''' 3 and 7, leaving only 8, which is returned. The connection is closed when the function
    ''' returns.
    ''' </summary>
    Public Function GME_SEQ1_NEXTVAL() As Integer
        ' Function gets #NextId from db-object seq_nextid
        '
        ' 1) Get last id from seq_nextid and set newid = last id +1
        '    If no rows in seq_nextid, start newid at 1
        '    Reason is that last added id could be deleted and we
        '    don't want to reuse that id.
        '       (1a) Get Max(nextval) from gme_seq1
        '       (1b) Insert new id
        ' 2) If (1a) had rows(s), then delete all
        '    lower next vals than newid
        '
        ' Do all vars
        Dim myResult As Integer
        Dim myMaxId As Integer = -1
        Dim myNewId As Integer = -1
        Dim SqlDbCmd As SQLiteCommand
        Dim DataReader As SQLiteDataReader

        Try

            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            ' (1a) Get Max(nextval)
            SqlDbCmd = Connect.CreateCommand

            SqlDbCmd.CommandText = "select max(NEXTVAL) from GME_SEQ1"
            DataReader = SqlDbCmd.ExecuteReader()
            DataReader.Read()
            ' Max over an empty table gives one row with NULL, so the NULL branch is what gives
            ' the first id, 0 + 1 = 1.
            If DataReader.HasRows Then
                ' Get content
                If Not IsDBNull(DataReader(0)) Then
                    myMaxId = CInt(DataReader(0))
                Else
                    myMaxId = 0
                End If
            Else
                myMaxId = 0
            End If
            myNewId = myMaxId + 1
            DataReader.Close()

            ' (1b) Insert newrow into gme_seq1
            SqlDbCmd.CommandText = "insert into GME_SEQ1 (NEXTVAL) values (" & myNewId & ");"
            SqlDbCmd.ExecuteNonQuery()
            DataReader.Close()
            DataReader.Dispose()
            ' The connection is closed after the insert and opened again for the delete, with the
            ' same command object.
            Connect.Close()

            If Connect.State() = ConnectionState.Closed Then Connect.Open()
            ' Deleting every value below the new id keeps the table at a single row holding the
            ' last id handed out.
            SqlDbCmd.CommandText = "delete from GME_SEQ1 where NEXTVAL < " & myNewId & ";"
            SqlDbCmd.ExecuteNonQuery()
            SqlDbCmd.Dispose()

            If Connect.State() = ConnectionState.Open Then Connect.Close()
            myResult = myNewId

        Catch ex As Exception
            MsgBox("[GME_SEQ1_NEXTVAL] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
            ' -1 on error lets callers tell a failed allocation apart from a real id, since real
            ' ids start at 1.
            myResult = -1
        End Try

        Return myResult
    End Function

    ''' <summary>
    ''' Runs any statement that returns no rows and reports True only if it ran without an
    ''' exception. Errors go to a message box, and to the log when Debugrun is set.
    ''' </summary>
    Public Function ExecuteSQL(ByVal SQLCmd As String) As Boolean
        Dim myResult As Boolean = False ' Flag for function

        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand()
            SqlDbCmd.CommandText = SQLCmd
            SqlDbCmd.ExecuteNonQuery()

            SqlDbCmd.Dispose()

            myResult = True

        Catch ex As Exception
            If Debugrun Then WriteLog("[ExecuteSQL] error: " & ex.Message)
            MsgBox("[ExecuteSQL] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
            ExecuteSQL = myResult
        End Try

    End Function

    ''' <summary>
    ''' Returns the first column of the first row as a string. It returns "" when there is no row,
    ''' when the value is NULL, or when an error occurs, so these cases cannot be told apart.
    ''' </summary>
    Public Function Get_String(ByVal MySQL As String) As String

        Dim myResult As String

        Try
            ' Make sure there is no connection with the db
            ' When previous statement was not closed
            Connect.Close()

            ' After the unconditional Close above, the state is always Closed here, so the
            ' connection is always reopened.
            If Connect.State() = ConnectionState.Closed Then Connect.Open()


            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand()
            SqlDbCmd.CommandText = MySQL


            Dim Datareader As SQLiteDataReader = SqlDbCmd.ExecuteReader()

            Datareader.Read()
            If Datareader.HasRows Then
                If Not IsDBNull(Datareader(0)) Then
                    myResult = CStr(Datareader(0))
                Else
                    myResult = ""
                End If
            Else
                myResult = ""
            End If

            SqlDbCmd.Dispose()
            Datareader.Close()
            Datareader.Dispose()

        Catch ex As Exception
            MsgBox("[Get_String] error " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
            myResult = ""
        End Try
        Return myResult

    End Function

    Public Function Get_MoveHistory(ByVal MySQL, Optional ByVal GameId = 0) As Boolean
        Dim myResult As Boolean = False ' Flag for function
        Dim RecNum As Integer
        Dim mySource As PictureBox = Nothing
        Dim myDestination As PictureBox = Nothing
        Dim SourceName As String = ""
        Dim DestinationName As String = ""

        'Open Connection
        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand
            SqlDbCmd.CommandText = MySQL
            ' Binding @ID is harmless when the caller's statement does not name it.
            SqlDbCmd.Parameters.AddWithValue("@ID", GameId)

            ' Clear previous movement before loading history
            If MoveHistory IsNot Nothing Then MoveHistory = Nothing

            Dim Datareader As SQLiteDataReader = SqlDbCmd.ExecuteReader()
            ' Setting MoveHistory to Nothing first means the array holds only the rows from this
            ' query.
            Do While Datareader.Read()
                If Datareader.HasRows Then
                    If Not IsDBNull(Datareader(0)) Then
                        myResult = True

                        RecNum = Datareader.GetInt32(Datareader.GetOrdinal("RecNum"))
                        If MoveHistory Is Nothing Then
                            ' The array is resized to RecNum each time, so the rows must come in
                            ' ascending RecNum order. A smaller RecNum after a larger one would
                            ' shrink the array and drop the higher entries. With RecNum 0, 1, 2 in
                            ' order, the array ends with three elements.
                            ReDim MoveHistory(RecNum)
                        Else
                            ReDim Preserve MoveHistory(RecNum)
                        End If

                        SourceName = Datareader.GetString(Datareader.GetOrdinal("Source"))
                        DestinationName = Datareader.GetString(Datareader.GetOrdinal("Destination"))
                        ' TryCast returns Nothing when MainFrm has no control with that name or
                        ' the control is not a PictureBox, so Source or Destination can end up
                        ' Nothing.
                        mySource = TryCast(MainFrm.Controls(SourceName), PictureBox)
                        myDestination = TryCast(MainFrm.Controls(DestinationName), PictureBox)

                        MoveHistory(RecNum).RecNum = RecNum
                        MoveHistory(RecNum).PlayerInx = Datareader.GetInt32(Datareader.GetOrdinal("PlayerInx"))
                        MoveHistory(RecNum).MoveNumber = Datareader.GetInt32(Datareader.GetOrdinal("MoveNumber"))
                        MoveHistory(RecNum).PawnInx = Datareader.GetInt32(Datareader.GetOrdinal("PawnInx"))
                        MoveHistory(RecNum).Source = mySource
                        MoveHistory(RecNum).Destination = myDestination
                        MoveHistory(RecNum).KillCount = Datareader.GetInt32(Datareader.GetOrdinal("Killcount"))

                    End If
                End If
            Loop

            SqlDbCmd.Dispose()
            Datareader.Close()
            Datareader.Dispose()

            myResult = True

        Catch ex As Exception
            myResult = False
            If Debugrun Then WriteLog("[Get_MoveHistory] error: " & ex.Message)
            MsgBox("[Get_MoveHistory] error: " & ex.Message, MsgBoxStyle.Exclamation, "Fox and Geese says:")
        End Try

        Return myResult

    End Function

    Public Function Get_KilledPawns(ByVal MySQL, Optional ByVal GameId = 0) As Boolean
        Dim myResult As Boolean = False ' Flag for function
        Dim RecNum As Integer
        Dim myKillingField As PictureBox = Nothing
        Dim KillingFieldName As String = ""

        'Open Connection
        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand
            SqlDbCmd.CommandText = MySQL
            SqlDbCmd.Parameters.AddWithValue("@ID", GameId)

            ' Clear previous killed pawns before loading history
            If KilledPawns IsNot Nothing Then KilledPawns = Nothing

            Dim Datareader As SQLiteDataReader = SqlDbCmd.ExecuteReader()
            Do While Datareader.Read()
                If Datareader.HasRows Then
                    If Not IsDBNull(Datareader(0)) Then
                        myResult = True

                        ' RecNum is the index used when WriteKilledPawns wrote the rows, so each
                        ' entry returns to its original slot.
                        RecNum = Datareader.GetInt32(Datareader.GetOrdinal("RecNum"))
                        If KilledPawns Is Nothing Then
                            ReDim KilledPawns(RecNum)
                        Else
                            ReDim Preserve KilledPawns(RecNum)
                        End If

                        KillingFieldName = Datareader.GetString(Datareader.GetOrdinal("KillingField"))
                        ' The killing field is resolved by name among MainFrm's controls and
                        ' becomes Nothing if no matching PictureBox exists.
                        myKillingField = TryCast(MainFrm.Controls(KillingFieldName), PictureBox)

                        KilledPawns(RecNum).RecNum = RecNum
                        KilledPawns(RecNum).MoveInx = Datareader.GetInt32(Datareader.GetOrdinal("MoveInx"))
                        KilledPawns(RecNum).PawnInx = Datareader.GetInt32(Datareader.GetOrdinal("PawnInx"))
                        KilledPawns(RecNum).KillingField = myKillingField

                    End If
                End If
            Loop
            myResult = True

            SqlDbCmd.Dispose()
            Datareader.Close()
            Datareader.Dispose()

        Catch ex As Exception
            myResult = False
            If Debugrun Then WriteLog("[Get_KilledPawns] error: " & ex.Message)
            MsgBox("[Get_KilledPawns] error: " & ex.Message, MsgBoxStyle.Exclamation, "Backgammon says:")

        End Try

        Return myResult

    End Function

    ''' <summary>
    ''' Copies each row of the caller's query into the existing Pawns array at index INX. Unlike
    ''' MoveHistory, Pawns is not resized, so it must already have an element for every INX
    ''' returned, or the loop fails into the Catch block. The result is True only if at least one
    ''' row had a non-NULL first column.
    ''' </summary>
    Function Get_Pawns(ByVal MySQL, Optional ByVal GameId = 0) As Boolean
        Dim myResult As Boolean = False ' Flag for function

        'Open Connection
        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            Dim Inx As Integer

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand
            SqlDbCmd.CommandText = MySQL
            SqlDbCmd.Parameters.AddWithValue("@ID", GameId)


            Dim Datareader As SQLiteDataReader = SqlDbCmd.ExecuteReader()
            Do While Datareader.Read()
                If Datareader.HasRows Then
                    If Not IsDBNull(Datareader(0)) Then
                        myResult = True

                        ' The stored INX picks the element to overwrite. Elements with no matching
                        ' row keep their current values.
                        Inx = Datareader.GetInt32(Datareader.GetOrdinal("INX"))

                        Pawns(Inx).MyCurrentLocation = Datareader.GetString(Datareader.GetOrdinal("MyCurrentLocation"))
                        Pawns(Inx).MyBaseLocation = Datareader.GetString(Datareader.GetOrdinal("MyBaseLocation"))
                        Pawns(Inx).StartPosition = TryCast(MainFrm.Controls(Datareader.GetString(Datareader.GetOrdinal("StartPosition"))), PictureBox)

                        ' The pawn's own picture box is looked up among the controls of graphics,
                        ' while the start position is looked up on MainFrm.
                        Pawns(Inx).MyPicBox = TryCast(graphics.Controls(Datareader.GetString(Datareader.GetOrdinal("MyPicBoxName"))), PictureBox)
                        Pawns(Inx).PlayerInx = Datareader.GetInt32(Datareader.GetOrdinal("PlayerInx"))
                        Pawns(Inx).MyColor = Datareader.GetString(Datareader.GetOrdinal("MyColour"))
                        Pawns(Inx).Animal = Datareader.GetString(Datareader.GetOrdinal("Animal"))
                        Pawns(Inx).ToolTip = Datareader.GetString(Datareader.GetOrdinal("ToolTip"))
                        Pawns(Inx).Strength = Datareader.GetInt32(Datareader.GetOrdinal("Strength"))
                        ' This reads back the True or False text that WritePawns concatenated into
                        ' the CanMove column.
                        Pawns(Inx).CanMove = Datareader.GetBoolean(Datareader.GetOrdinal("CanMove"))
                    End If
                End If
            Loop

            SqlDbCmd.Dispose()
            Datareader.Close()
            Datareader.Dispose()

        Catch ex As Exception
            myResult = False
            If Debugrun Then WriteLog("[Get_Pawns] error: " & ex.Message)
            MsgBox("[Get_Pawns] error: " & ex.Message, MsgBoxStyle.Exclamation, "Fox and Geese says:")

        End Try

        Return myResult

    End Function

    Public Function RemoveSaveGame(ByVal SQLCmd As String, Optional ByVal GameId As Integer = 0) As Boolean
        Dim myResult As Boolean = False ' Flag for function

        Try
            ' Closing and then reopening means the statement always runs on a freshly opened
            ' connection.
            If Connect.State = ConnectionState.Open Then Connect.Close()
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand()
            SqlDbCmd.CommandText = SQLCmd
            SqlDbCmd.Parameters.AddWithValue("@ID", GameId)
            SqlDbCmd.ExecuteNonQuery()

            SqlDbCmd.Dispose()

            myResult = True

        Catch ex As Exception
            If Debugrun Then WriteLog("[RemoveSaveGame] error: " & ex.Message)
            MsgBox("[RemoveSaveGame] error: " & ex.Message, MsgBoxStyle.Exclamation, "Agon says:")
        Finally
            RemoveSaveGame = myResult
        End Try

    End Function

    Function Get_player(ByVal MySQL As String, Optional ByVal GameId As Integer = 0) As Boolean
        Dim myResult As Boolean = False ' Flag for function

        Try
            If Connect.State() = ConnectionState.Closed Then Connect.Open()

            Dim myInx As Integer

            'Setup Sql-objects
            Dim SqlDbCmd As SQLiteCommand
            SqlDbCmd = Connect.CreateCommand
            SqlDbCmd.CommandText = MySQL
            SqlDbCmd.Parameters.AddWithValue("@ID", GameId)

            Dim Datareader As SQLiteDataReader = SqlDbCmd.ExecuteReader()
            Do While Datareader.Read()
                If Datareader.HasRows Then
                    If Not IsDBNull(Datareader(0)) Then
                        myResult = True

                        ' INX matches the index WritePlayer used, so each player goes back into
                        ' the same position in the turn order array.
                        myInx = Datareader.GetInt32(Datareader.GetOrdinal("INX"))

                        PlayerSequence(myInx).myAlias = Datareader.GetString(Datareader.GetOrdinal("MyAlias"))
                        PlayerSequence(myInx).myTypeOfPlayer = Datareader.GetString(Datareader.GetOrdinal("myTypeOfPlayer"))
                        PlayerSequence(myInx).myColor = Datareader.GetString(Datareader.GetOrdinal("myColour"))

                    End If
                End If
            Loop

            SqlDbCmd.Dispose()
            Datareader.Close()
            Datareader.Dispose()

        Catch ex As Exception
            myResult = False
            If Debugrun Then WriteLog("[Get_player] error  " & ex.Message)
            MsgBox("[Get_player] error " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")

        End Try

        Return myResult

    End Function

End Module
