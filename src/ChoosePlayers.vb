''' <summary>
''' Dialog form that lets the user pick a player type and alias for each of the two sides. It is
''' pre-filled from the shared PlayerSequence array, and on OK writes the choices back to that array
''' and to MainFrm. The AI level list maps to the stored setting by an offset of 3: index 0 is "3"
''' and index 1 is "4". Any change of level saves the setting at once. Cancel sets CancelWasPressed
''' and closes the form, while OK hides it and sets GameStage to "Running".
''' </summary>
Public Class ChoosePlayers

    Private Sub ChoosePlayers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VulWaardenIn()
    End Sub

    Private Sub VulWaardenIn()
        cmb_red.SelectedIndex = 0
        ' Only the blue side, PlayerSequence(1), can be a computer, so only it shows the level
        ' controls.
        If PlayerSequence(1).myTypeOfPlayer = HumanOpponent Then
            cmb_blue.SelectedIndex = 0
            lbl_ai.Visible = False
            cmb_ai_level.Visible = False
        Else
            ' Setting these indices raises the SelectedIndexChanged handlers below, which can
            ' rewrite and save the level setting during load.
            cmb_blue.SelectedIndex = 1
            lbl_ai.Visible = True
            cmb_ai_level.Visible = True
            If My.Settings.AI_Level = "3" Then
                cmb_ai_level.SelectedIndex = 0
            Else
                cmb_ai_level.SelectedIndex = 1
            End If
        End If

        txt_alias_player1.Text = PlayerSequence(0).myAlias
        txt_alias_player2.Text = PlayerSequence(1).myAlias

    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        CancelWasPressed = True
        Me.Close()
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        PlayerSequence(0).myAlias = txt_alias_player1.Text
        ' The combo's display text itself is stored as the player type, so it must match
        ' HumanOpponent or ComputerOpponent.
        PlayerSequence(0).myTypeOfPlayer = cmb_red.Text
        PlayerSequence(1).myAlias = txt_alias_player2.Text
        PlayerSequence(1).myTypeOfPlayer = cmb_blue.Text
        MainFrm.pctCurrPlayer.Image = graphics.elephant_red_75px.Image
        MainFrm.txt_info.Text = "Game on" + vbCrLf + PlayerSequence(CurrentPlayer).myAlias + " make your move."
        If PlayerSequence(1).myTypeOfPlayer = ComputerOpponent Then
            ' For example, a stored "4" gives index 1.
            MainFrm.cmb_ai_level.SelectedIndex = CInt(My.Settings.AI_Level) - 3 'AI level is 3 when word is at index 0
            MainFrm.lbl_ai.Visible = True
            MainFrm.cmb_ai_level.Visible = True
        Else
            MainFrm.lbl_ai.Visible = False
            MainFrm.cmb_ai_level.Visible = False
        End If
        GameStage = "Running" 'the game has begun
        Me.Hide()
    End Sub

    Private Sub cmb_blue_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_blue.SelectedIndexChanged
        If cmb_blue.SelectedIndex = 0 Then 'if human opponent selected
            cmb_ai_level.Visible = False
            lbl_ai.Visible = False
        Else
            cmb_ai_level.Visible = True
            lbl_ai.Visible = True
            cmb_ai_level.SelectedIndex = CInt(My.Settings.AI_Level) - 3 'AI level is 3 when word is at index 0
        End If
    End Sub

    Private Sub cmb_ai_level_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_ai_level.SelectedIndexChanged
        ' Index 1 stores "4". It is saved immediately, so it persists even if Cancel is pressed.
        My.Settings.AI_Level = (cmb_ai_level.SelectedIndex + 3).ToString
        My.Settings.Save()
    End Sub
End Class
