''' <summary>
''' A form that works out which individual values, from 0 to 31, fit each of six stats, given a
''' chosen species, a chosen trait, a level, the observed stats and the assigned EVs. Loading fills
''' two list views and two lists from tblPokemon and tblPersonality, and a selection in both lists
''' enables Calculate. Calculate reads the EVs into the ev fields. It inverts the stat formulas for
''' each lower bound and searches down from 31 for each upper bound. GetVal then adds the valid
''' stats into minTotal, maxTotal and count for the average. Only when all six stats are valid can
''' Hidden Power pass the lower bounds on to another form.
''' </summary>
Public Class IV
    Inherits Pokemon2._0.BaseForm
    ''' <summary>
    ''' Running sums for the average. They are reset at the start of each calculation and increased
    ''' only by GetVal for valid stats, so count reaches 6 only when every stat is valid.
    ''' </summary>
    Dim minTotal As Integer = 0
    Dim maxTotal As Integer = 0
    Dim count As Integer = 0
    ''' <summary>
    ''' Per-stat bounds and EVs. The min values outlive the calculation because cmdHiddenPower_Click
    ''' reads them later.
    ''' </summary>
    Dim minHP, maxHP, minAtt, maxAtt, minDef, maxDef, minSpeed, maxSpeed, minSpA, maxSpA, minSpD, maxSpD, evhp, evatt, evdef, evspeed, evspa, evspd As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub IV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()

        ' The first column is a zero-width placeholder headed "|". The column lists passed to
        ' LoadListViewData start with an extra "HP" to fill it.
        SetupListView(Me.lvStats, "|,Hit Points,Attack,Defense,Special Att,Special Def,Speed,Total", "0,71,71,71,71,71,71,74")
        SetupListView(Me.lvIV, "|,Hit Points,Attack,Defense,Special Att,Special Def,Speed,Avg", "0,71,71,71,71,71,71,74")
        LoadListData(Me.lstPokemon, tblPokemon, "Pokemon")
        LoadListData(Me.lstPersonality, tblPersonality, "Trait")
        SetupColumnAlign()
    End Sub

    Private Sub SetupColumnAlign()
        ' Starts at 1 to skip the hidden first column. Both views have eight columns, so the same
        ' index works for lvIV.
        For i As Integer = 1 To lvStats.Columns.Count - 1
            lvStats.Columns(i).TextAlign = HorizontalAlignment.Right
            lvIV.Columns(i).TextAlign = HorizontalAlignment.Center
        Next
    End Sub

    Private Sub txtLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLevel.KeyPress
        CheckNumeric(e)
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        cmdHiddenPower.Enabled = False
        If txtLevel.Text = "" Then
            MsgBox("Please enter a level!", MsgBoxStyle.Critical)
            txtLevel.Focus()
        ElseIf txtHP.Text = "" Or txtAttack.Text = "" Or txtDefense.Text = "" Or txtSpeed.Text = "" Or txtSpecialA.Text = "" Or txtSpecialD.Text = "" Then
            MsgBox("Please provide all stats!", MsgBoxStyle.Critical)
        ElseIf txtHP.Text = "0" Or txtAttack.Text = "0" Or txtDefense.Text = "0" Or txtSpeed.Text = "0" Or txtSpecialA.Text = "0" Or txtSpecialD.Text = "0" Then
            MsgBox("No stats can be 0!", MsgBoxStyle.Critical)
        Else
            ' GetVal adds to these fields, so without this reset a second calculation would
            ' average in the first one's values.
            minTotal = 0
            maxTotal = 0
            count = 0

            ' Fills the six ev fields ByRef. The formulas below read them.
            SetEVs(evhp, evatt, evdef, evspeed, evspa, evspd)

            ' Inverts the HP formula stat = floor((2*base + IV + floor(EV/4)) * level/100) + level
            ' + 10 to get the lowest IV, rounding up and stopping at 0. Example: level 50, base
            ' 45, HP 120, no EVs gives (120-50-10)*100/50 - 90 = 30.
            minHP = Math.Max(0, Math.Ceiling((CDbl(txtHP.Text) - CDbl(txtLevel.Text) - 10) * 100 / CDbl(txtLevel.Text)) - ((2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item("HP"))) - Math.Floor(evhp / 4))
            ' Divides the shown stat by the trait multiplier, rounds up, removes the +5, then
            ' undoes the level scaling. Example: level 50, base 100, Attack 126, multiplier 1.1,
            ' no EVs gives ceiling(126/1.1) = 115, (115-5)*100/50 = 220, and 220-200 = 20.
            ' Negative results are clamped to 0, and results above 31 are reported by GetVal.
            minAtt = Math.Max(0, Math.Ceiling((Math.Ceiling(CDbl(txtAttack.Text / tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Att"))) - 5) * 100 / CDbl(txtLevel.Text)) - (2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Att")) - Math.Floor(evatt / 4))
            minDef = Math.Max(0, Math.Ceiling((Math.Ceiling(CDbl(txtDefense.Text / tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Def"))) - 5) * 100 / CDbl(txtLevel.Text)) - (2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Def")) - Math.Floor(evdef / 4))
            minSpeed = Math.Max(0, Math.Ceiling((Math.Ceiling(CDbl(txtSpeed.Text / tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Spd"))) - 5) * 100 / CDbl(txtLevel.Text)) - (2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Spd")) - Math.Floor(evspeed / 4))
            minSpA = Math.Max(0, Math.Ceiling((Math.Ceiling(CDbl(txtSpecialA.Text / tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Sp A"))) - 5) * 100 / CDbl(txtLevel.Text)) - (2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Sp A")) - Math.Floor(evspa / 4))
            minSpD = Math.Max(0, Math.Ceiling((Math.Ceiling(CDbl(txtSpecialD.Text / tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Sp D"))) - 5) * 100 / CDbl(txtLevel.Text)) - (2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Sp D")) - Math.Floor(evspd / 4))

            ' Upper bounds come from a forward search rather than inversion. A result of -1 means
            ' no IV reproduces the stat exactly.
            maxHP = GetMaxHP("HP", txtHP.Text, evhp)
            maxAtt = GetMaxIV("Att", txtAttack.Text, evatt, tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Att"))
            maxDef = GetMaxIV("Def", txtDefense.Text, evdef, tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Def"))
            maxSpeed = GetMaxIV("Spd", txtSpeed.Text, evspeed, tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Spd"))
            maxSpA = GetMaxIV("Sp A", txtSpecialA.Text, evspa, tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Sp A"))
            maxSpD = GetMaxIV("Sp D", txtSpecialD.Text, evspd, tblPersonality.Rows(lstPersonality.SelectedIndex).Item("Sp D"))

            lvIV.Items.Clear()

            Dim tblIV As New DataTable

            tblIV.Columns.Add("HP")
            tblIV.Columns.Add("Att")
            tblIV.Columns.Add("Def")
            tblIV.Columns.Add("Spd")
            tblIV.Columns.Add("Sp A")
            tblIV.Columns.Add("Sp D")
            tblIV.Columns.Add("Avg")

            Dim newRow As DataRow = tblIV.NewRow
            With newRow
                .Item("HP") = GetVal(minHP, maxHP)
                .Item("Att") = GetVal(minAtt, maxAtt)
                .Item("Def") = GetVal(minDef, maxDef)
                .Item("Spd") = GetVal(minSpeed, maxSpeed)
                .Item("Sp A") = GetVal(minSpA, maxSpA)
                .Item("Sp D") = GetVal(minSpD, maxSpD)

                ' At level 100 only the lower bounds are averaged and shown; at other levels both
                ' ends of the range are.
                If CDbl(txtLevel.Text) = 100 Then
                    .Item("Avg") = Format(minTotal / count, "#0.0")
                Else
                    .Item("Avg") = Format(minTotal / count, "#0.0") & " ~ " & Format(maxTotal / count, "#0.0")
                End If

                ' If every stat was invalid, count is 0 and 0/0 gives NaN, whose formatted text
                ' this check catches by its leading "Na".
                If .Item("Avg").StartsWith("Na") Then
                    .Item("Avg") = "Invalid"
                End If

                ' Hidden Power needs all six lower bounds, so it is enabled only when every stat
                ' passed GetVal.
                If count = 6 Then
                    cmdHiddenPower.Enabled = True
                End If

                tblIV.Rows.Add(newRow)
            End With

            ' Rows 0 to 0 load the single result row.
            LoadListViewData(lvIV, tblIV, "HP,HP,Att,Def,Sp A,Sp D,Spd,Avg", 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Returns "Invalid" when even IV 31 is too low for the stat (min above 31) or when no IV
    ''' matched exactly (max of -1). Only stats that pass this check add to the totals and count.
    ''' </summary>
    Private Function GetVal(ByVal min As Integer, ByVal max As Integer) As String
        If min > 31 Or max = -1 Then
            Return "Invalid"
        End If

        minTotal = minTotal + min
        maxTotal = maxTotal + max
        count = count + 1

        If CDbl(txtLevel.Text) = 100 Then
            Return min
        Else
            Return min & " ~ " & max
        End If
    End Function

    Private Sub SetEVs(ByRef hp As Integer, ByRef att As Integer, ByRef def As Integer, ByRef speed As Integer, ByRef spa As Integer, ByRef spd As Integer)
        hp = GetEVValue(txtEVHP.Text)
        att = GetEVValue(txtEVAtt.Text)
        def = GetEVValue(txtEVDef.Text)
        speed = GetEVValue(txtEVSpeed.Text)
        spa = GetEVValue(txtEVSpA.Text)
        spd = GetEVValue(txtEVSpD.Text)
    End Sub

    Private Function GetMaxHP(ByVal col As String, ByRef text As String, ByVal ev As Integer) As Integer
        ' Tries IVs from 31 down, so the first match is the largest. Example: level 50, base 45,
        ' no EVs, HP 120: at 31, (90+31)*50/100 = 60.5, plus 10 and 50 gives 120.5, which floors
        ' to 120 and matches. The range is then 30 ~ 31.
        For i As Integer = 31 To 0 Step -1
            If CInt(Math.Floor(CDbl(((((2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item(col)) + i + Math.Floor(ev / 4)) * txtLevel.Text / 100) + 10) + txtLevel.Text))) = CDbl(text) Then
                Return i
            End If
        Next
        Return -1
    End Function

    Private Function GetMaxIV(ByVal col As String, ByRef text As String, ByVal ev As Integer, ByVal per As String) As Integer
        ' Unlike HP, the level-scaled part is floored before adding 5. The sum is then multiplied
        ' by the trait multiplier and floored again, mirroring the two roundings in the other
        ' stats' formula.
        For i As Integer = 31 To 0 Step -1
            If CInt(Math.Floor(CDbl((Math.Floor(((2 * tblPokemon.Rows(lstPokemon.SelectedIndex).Item(col)) + i + Math.Floor(ev / 4)) * txtLevel.Text / 100) + 5) * per))) = CDbl(text) Then
                Return i
            End If
        Next
        Return -1
    End Function

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        Verify()
    End Sub

    Private Sub lstPersonality_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPersonality.SelectedIndexChanged
        Verify()
    End Sub

    ''' <summary>
    ''' Shows the selected species' base stats in lvStats and allows Calculate only when both a
    ''' species and a trait are chosen.
    ''' </summary>
    Private Sub Verify()
        lvStats.Items.Clear()
        If lstPokemon.SelectedIndex >= 0 And lstPersonality.SelectedIndex >= 0 Then
            LoadListViewData(lvStats, tblPokemon, "HP,HP,Att,Def,Sp A,Sp D,Spd,Total", lstPokemon.SelectedIndex, lstPokemon.SelectedIndex)
            cmdCalculate.Enabled = True
        Else
            cmdCalculate.Enabled = False
            cmdHiddenPower.Enabled = False
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Only walks the form's direct child controls. It clears the level, stats, EVs and EV
        ' total, but leaves the two search boxes so the list filters stay.
        For i As Integer = 0 To Me.Controls.Count - 1
            If TypeOf Me.Controls(i) Is TextBox And Me.Controls(i).Name <> "txtChooseName" And Me.Controls(i).Name <> "txtPersonality" Then
                Me.Controls(i).Text = ""
            End If
        Next
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub txtPersonality_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPersonality.TextChanged
        TypeFind(lstPersonality, txtPersonality.Text)
    End Sub

    Private Sub txtAttack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHP.KeyPress, txtAttack.KeyPress, txtDefense.KeyPress, txtSpeed.KeyPress, txtSpecialA.KeyPress, txtSpecialD.KeyPress

        CheckNumeric(e)
    End Sub

    Private Sub txtEVAtt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEVHP.KeyPress, txtEVAtt.KeyPress, txtEVDef.KeyPress, txtEVSpeed.KeyPress, txtEVSpA.KeyPress, txtEVSpD.KeyPress
        CheckNumeric(e)
    End Sub

    Private Sub txtHP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttack.TextChanged, txtDefense.TextChanged, txtSpeed.TextChanged, txtSpecialA.TextChanged, txtSpecialD.TextChanged, txtHP.TextChanged
        Dim totalev As Integer = GetEVValue(txtHP.Text) + GetEVValue(txtAttack.Text) + GetEVValue(txtDefense.Text) + GetEVValue(txtSpeed.Text) + GetEVValue(txtSpecialA.Text) + GetEVValue(txtSpecialD.Text)
    End Sub

    Private Sub txtEVHP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEVHP.TextChanged, txtEVAtt.TextChanged, txtEVDef.TextChanged, txtEVSpeed.TextChanged, txtEVSpA.TextChanged, txtEVSpD.TextChanged
        ' Re-enables Calculate on each EV edit. The cap checks below must run after this line so
        ' they can disable it again.
        If lstPokemon.SelectedIndex >= 0 And lstPersonality.SelectedIndex >= 0 Then cmdCalculate.Enabled = True

        Dim totalev As Integer = GetEVValue(txtEVHP.Text) + GetEVValue(txtEVAtt.Text) + GetEVValue(txtEVDef.Text) + GetEVValue(txtEVSpeed.Text) + GetEVValue(txtEVSpA.Text) + GetEVValue(txtEVSpD.Text)
        ' The 510 cap applies to the sum of all six EV boxes, with empty boxes counted through
        ' GetEVValue.
        If totalev > 510 Then
            MsgBox("Total EV points cannot exceed 510!", MsgBoxStyle.Critical)
            cmdCalculate.Enabled = False
        End If

        ' Checks each EV box against the 255 per-stat cap, skipping the total box, which shares
        ' the "txtEV" prefix. Since this runs on every text change, the message can appear again
        ' for later edits while a box stays above 255.
        For i As Integer = 0 To Me.Controls.Count - 1
            If Me.Controls(i).Name.StartsWith("txtEV") And Me.Controls(i).Name <> "txtEVTotal" Then
                If Me.Controls(i).Text <> "" Then
                    If CDbl(Me.Controls(i).Text) > 255 Then
                        MsgBox("No more than 255 EVs can be assigned to each stat!", MsgBoxStyle.Critical)
                        cmdCalculate.Enabled = False
                    End If
                End If
            End If
        Next

        txtEVTotal.Text = totalev
    End Sub

    Private Sub cmdHiddenPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHiddenPower.Click
        Dim newHiddenPower As New HiddenPower
        ' Passes the lower bounds only, in HP, Att, Def, SpA, SpD, Speed order, which differs from
        ' the column order of the result table.
        newHiddenPower.PassData = GetSplitData(minHP & "," & minAtt & "," & minDef & "," & minSpA & "," & minSpD & "," & minSpeed)
        mainForm.NewForm(newHiddenPower)
    End Sub

    Private Sub txtLevel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel.TextChanged
        ' Keeps the level between 1 and 100. Setting Text here raises this handler again, which
        ' then finds the value in range and stops.
        If txtLevel.Text <> "" Then
            If CDbl(txtLevel.Text) > 100 Then
                txtLevel.Text = 100
            ElseIf txtLevel.Text = "0" Then
                txtLevel.Text = "1"
            End If
        End If
    End Sub

End Class
