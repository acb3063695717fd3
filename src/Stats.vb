' Works out a Pokémon's six stats and their total from the chosen species' base stats, the chosen
' personality's multipliers, and the level, IVs and EVs typed in. On load it sets up two list
' views and fills the species and personality lists from tblPokemon and tblPersonality. Picking
' both entries shows the base stats and enables Calculate. Text-change handlers check the IV and
' EV limits and turn Calculate off when one is broken. Calculate shows the results in lvStats and
' only then enables Hidden Power, which hands the six IVs to a new HiddenPower form.
Imports System.Math

Public Class Stats
    Inherits Pokemon2._0.BaseForm

    Private Sub Stats_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check Preference
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        '----------------
        'Setup listviews
        SetupListView(lvBaseStats, "|,Hit Points,Attack,Defense,Special Att,Special Def,Speed,Total", "0,71,71,71,71,71,71,74")
        SetupListView(lvStats, "|,Hit Points,Attack,Defense,Special Att,Special Def,Speed,Total", "0,71,71,71,71,71,71,74")
        'Load in data for listboxes
        LoadListData(lstPokemon, tblPokemon, "Pokemon")
        LoadListData(lstPersonality, tblPersonality, "Trait")
        'Align columns appropriately
        SetupColumnAlign()
    End Sub

    ''' <summary>
    ''' Right-aligns every column but the hidden one at index 0. It takes the count from lvStats for
    ''' both views, which holds only while both are set up with the same eight columns.
    ''' </summary>
    Private Sub SetupColumnAlign()
        For i As Integer = 1 To lvStats.Columns.Count - 1
            lvBaseStats.Columns.Item(i).TextAlign = HorizontalAlignment.Right
            lvStats.Columns.Item(i).TextAlign = HorizontalAlignment.Right
        Next
    End Sub

    Private Sub txtLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLevel.KeyPress
        CheckNumeric(e)
    End Sub

    Private Sub txtAttack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAttack.KeyPress, txtSpeed.KeyPress, txtHP.KeyPress, txtSpecialD.KeyPress, txtSpecialA.KeyPress, txtDefense.KeyPress
        CheckNumeric(e)
    End Sub

    Private Sub txtEVAtt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEVAtt.KeyPress, txtEVDef.KeyPress, txtEVHP.KeyPress, txtEVSpA.KeyPress, txtEVSpD.KeyPress, txtEVSpeed.KeyPress
        CheckNumeric(e)
    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub lstPersonality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPersonality.SelectedIndexChanged
        Verify()
    End Sub

    ''' <summary>
    ''' Runs whenever either list's selection changes, and clears the base stats first so an old row
    ''' never stays after a selection is lost.
    ''' </summary>
    Private Sub Verify()
        'Verify pokemon type selection
        lvBaseStats.Items.Clear()
        If lstPokemon.SelectedIndex >= 0 And lstPersonality.SelectedIndex >= 0 Then
            ' The selected list index is used directly as the row index into tblPokemon, here and
            ' in every formula in cmdCalculate_Click, so the list order must match the table's row
            ' order.
            LoadListViewData(lvBaseStats, tblPokemon, "HP,HP,Att,Def,Sp A,Sp D,Spd,Total", lstPokemon.SelectedIndex, lstPokemon.SelectedIndex)
            cmdCalculate.Enabled = True
        Else
            cmdCalculate.Enabled = False
            ' Hidden Power is turned off only when a selection is missing; when both are chosen it
            ' keeps its current state.
            cmdHiddenPower.Enabled = False
        End If
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        'Named so that it finds the nearest pokemon
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub txtPersonality_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPersonality.TextChanged
        'Automatically find's the best type match
        TypeFind(lstPersonality, txtPersonality.Text)
    End Sub

    Private Sub txtHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHP.TextChanged, txtAttack.TextChanged, txtSpeed.TextChanged, txtSpecialD.TextChanged, txtSpecialA.TextChanged, txtDefense.TextChanged
        ' Any IV edit turns Calculate back on first, so the limit check below must come after this
        ' line to be able to turn it off again.
        If lstPokemon.SelectedIndex >= 0 And lstPersonality.SelectedIndex >= 0 Then cmdCalculate.Enabled = True

        ' Each of the six IVs is held to 31; one value over the limit is enough to block
        ' Calculate.
        If GetEVValue(txtHP.Text) > 31 Or GetEVValue(txtAttack.Text) > 31 Or GetEVValue(txtDefense.Text) > 31 Or GetEVValue(txtSpeed.Text) > 31 Or GetEVValue(txtSpecialA.Text) > 31 Or GetEVValue(txtSpecialD.Text) > 31 Then
            MsgBox("IV cannot be greater than 31!", MsgBoxStyle.Critical)
            cmdCalculate.Enabled = False
        End If
    End Sub

    Private Sub txtEVHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEVAtt.TextChanged, txtEVDef.TextChanged, txtEVHP.TextChanged, txtEVSpA.TextChanged, txtEVSpD.TextChanged, txtEVSpeed.TextChanged
        If lstPokemon.SelectedIndex >= 0 And lstPersonality.SelectedIndex >= 0 Then cmdCalculate.Enabled = True
        'Ensure the total evs <= 510 and each stat <= 255
        Dim total As Integer = GetEVValue(txtEVHP.Text) + GetEVValue(txtEVAtt.Text) + _
        GetEVValue(txtEVDef.Text) + GetEVValue(txtEVSpeed.Text) + GetEVValue(txtEVSpA.Text) + GetEVValue(txtEVSpD.Text)
        ' For example, 252 + 252 + 6 = 510 is allowed, while 511 shows the message and blocks
        ' Calculate.
        If total > 510 Then
            MsgBox("Total EV points cannot exceed 510!", MsgBoxStyle.Critical)
            cmdCalculate.Enabled = False
        End If
        ' Finds the per-stat EV boxes by the txtEV name prefix, skipping the total box. Only
        ' controls placed directly on the form are in this collection, so a box moved into a
        ' container would no longer be checked.
        For i As Integer = 0 To Controls.Count - 1
            If Controls(i).Name.StartsWith("txtEV") And Controls(i).Name <> "txtEVTotal" Then
                If Controls(i).Text <> "" Then
                    ' The text is converted to a number for this comparison, so 255 passes and 256
                    ' blocks Calculate.
                    If Controls(i).Text > 255 Then
                        MsgBox("No more than 255 EVs can be assigned to each stat!", MsgBoxStyle.Critical)
                        cmdCalculate.Enabled = False
                    End If
                End If
            End If
        Next
        ' The total is shown even when it breaks the 510 limit.
        txtEVTotal.Text = total
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        ' Hidden Power is turned off first, so either early exit below leaves it off until a
        ' calculation succeeds.
        cmdHiddenPower.Enabled = False
        If txtLevel.Text = "" Then
            MsgBox("Please enter a level!", MsgBoxStyle.Critical)
            txtLevel.Focus()
        ElseIf txtHP.Text = "" Or txtAttack.Text = "" Or txtDefense.Text = "" Or txtSpeed.Text = "" Or txtSpecialA.Text = "" Or txtSpecialD.Text = "" Then
            MsgBox("Please provide all IVs!", MsgBoxStyle.Critical)
        Else
            ' Empty EV boxes are read through GetEVValue here, while the level and IV boxes must
            ' be filled in before the formulas run.
            Dim EVHP, EVAtt, EVDef, EVSpeed, EVSpecialA, EVSpecialD As Integer
            EVHP = GetEVValue(txtEVHP.Text)
            EVAtt = GetEVValue(txtEVAtt.Text)
            EVDef = GetEVValue(txtEVDef.Text)
            EVSpeed = GetEVValue(txtEVSpeed.Text)
            EVSpecialA = GetEVValue(txtEVSpA.Text)
            EVSpecialD = GetEVValue(txtEVSpD.Text)

            ' HP adds the level and 10 instead of 5 and takes no nature multiplier. The level
            ' part is floored as in the game. For example, base 45, IV 31, EV 0 and level 50 give
            ' (90 + 31 + 0) * 50 / 100 = 60.5, floored to 60, then 60 + 10 + 50 = 120.
            Dim iHP As Integer = Floor((((tblPokemon.Rows(lstPokemon.SelectedIndex).Item("HP") * 2 + txtHP.Text + Floor(EVHP / 4)) * txtLevel.Text) / 100)) + 10 + txtLevel.Text
            ' The other five stats use (floor((base * 2 + IV + EV \ 4) * level / 100) + 5) times
            ' the nature multiplier, floored again at the end. For example, base 100, IV 31, EV
            ' 252, level 50 and a multiplier of 1.1 give (200 + 31 + 63) * 50 / 100 = 147, then
            ' 152 * 1.1 = 167.2, shown as 167.
            Dim iAtt As Integer = Floor((Floor(((tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Att") * 2 + txtAttack.Text + _
            Floor(EVAtt / 4)) * txtLevel.Text) / 100) + 5) * (tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Att")))

            ' Same formula as Attack. Each personality multiplier is read from the tblPersonality
            ' column with the same name as the stat.
            Dim iDef As Integer = Floor((Floor(((tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Def") * 2 + txtDefense.Text + _
           Floor(EVDef / 4)) * txtLevel.Text) / 100) + 5) * (tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Def")))

            Dim iSpd As Integer = Floor((Floor(((tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Spd") * 2 + txtSpeed.Text + _
          Floor(EVSpeed / 4)) * txtLevel.Text) / 100) + 5) * (tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Spd")))

            Dim iSpA As Integer = Floor((Floor(((tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Sp A") * 2 + txtSpecialA.Text + _
            Floor(EVSpecialA / 4)) * txtLevel.Text) / 100) + 5) * (tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Sp A")))

            Dim iSpDef As Integer = Floor((Floor(((tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Sp D") * 2 + txtSpecialD.Text + _
           Floor(EVSpecialD / 4)) * txtLevel.Text) / 100) + 5) * (tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Sp D")))

            ' The total is the sum of the already floored stats, so it can differ from a total
            ' worked out before rounding.
            Dim iTotal As Integer = iHP + iAtt + iDef + iSpd + iSpA + iSpDef
            lvStats.Items.Clear()
            ' The results go into a one-row table with the same column names as tblPokemon, so
            ' lvStats can be filled by the same loader as the base stats view, reading row 0.
            Dim temptbl As New DataTable
            temptbl.Columns.Add("HP")
            temptbl.Columns.Add("Att")
            temptbl.Columns.Add("Def")
            temptbl.Columns.Add("Sp A")
            temptbl.Columns.Add("Sp D")
            temptbl.Columns.Add("Spd")
            temptbl.Columns.Add("Total")
            Dim datrow As DataRow = temptbl.NewRow
            datrow("HP") = iHP
            datrow("Att") = iAtt
            datrow("Def") = iDef
            datrow("Sp A") = iSpA
            datrow("Sp D") = iSpDef
            datrow("Spd") = iSpd
            datrow("Total") = iTotal
            cmdHiddenPower.Enabled = True
            temptbl.Rows.Add(datrow)
            ' The same eight-name field list as in Verify, so both views line up column by column.
            LoadListViewData(lvStats, temptbl, "HP,HP,Att,Def,Sp A,Sp D,Spd,Total", 0, 0)
        End If
    End Sub

    Private Sub cmdHiddenPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHiddenPower.Click
        Dim hPower As New HiddenPower
        ' The IVs are joined in the order HP, Attack, Defense, Sp A, Sp D, Speed. This differs
        ' from the list view order, where Speed comes before the specials.
        hPower.PassData = GetSplitData(txtHP.Text & "," & txtAttack.Text & "," & txtDefense.Text & "," & txtSpecialA.Text & "," & txtSpecialD.Text & "," & txtSpeed.Text)
        mainForm.NewForm(hPower)
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Clears the level, IV, EV and total boxes. Each cleared box fires its TextChanged
        ' handler, which can turn Calculate back on. lvStats and the Hidden Power button are left
        ' as they are.
        For i As Integer = 0 To Me.Controls.Count - 1
            ' The two search boxes are kept so the list selections stay.
            If TypeOf Me.Controls(i) Is TextBox And Me.Controls(i).Name <> "txtChooseName" And Me.Controls(i).Name <> "txtPersonality" Then
                Me.Controls(i).Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps the level between 1 and 100. For example, 150 becomes 100 and "0" becomes "1". Setting
    ''' the text fires this handler again, but the new value is already in range, so nothing more
    ''' changes.
    ''' </summary>
    Private Sub txtLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel.TextChanged
        If txtLevel.Text <> "" Then
            If txtLevel.Text > 100 Then
                txtLevel.Text = 100
            ElseIf txtLevel.Text = "0" Then
                txtLevel.Text = "1"
            End If
        End If
    End Sub
End Class
