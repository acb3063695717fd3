''' <summary>
''' Computes the minimum and maximum damage that a chosen attacker's move deals to a chosen
''' opponent, plus the opponent's total hit points, and shows them as one row in lvCalc.
''' cmdCalculate_Click validates the inputs with CheckValid and then asks each Get* function for one
''' factor. Each of those functions reads the current form controls and the shared tables
''' tblPokemon, tblMoves and tblPokeMoves, and most of them call GetMoveType, so a move must be
''' selected before any of them run. Between calculations the selection handlers keep the form
''' consistent: picking the attacker rebuilds the move list, picking a move fills in its attack
''' power, and abilities on either side disable checkboxes or clear a forbidden move. The
''' TextChanged handlers enforce the 31 and 255 limits on the numeric boxes by enabling or disabling
''' cmdCalculate.
''' </summary>
Public Class Damage

    Private Sub Damage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set up form
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()

        'Initial load of data
        LoadListData(lstPokemon, tblPokemon, "Pokemon")
        LoadListData(lstOpponent, tblPokemon, "Pokemon")
        ' The first column, titled "|", gets width 0, so only the three result columns are
        ' visible.
        SetupListView(lvCalc, "|,Opponent HP,Min Damage,Max Damage", "0,100,100,100")
        SetupColumnAlign()

        'Set defaults
        cboHold.SelectedIndex = 0 'Other
        cboAttack.SelectedIndex = 6 'Neutral (0)
        cboDefense.SelectedIndex = 6 'Neutral (0)
    End Sub

    Private Sub SetupColumnAlign()
        'Aligns all of the columns for the ListView
        Dim i As Integer

        ' Every column is right-aligned, including the zero-width first one, so the numeric
        ' results line up.
        For i = 0 To lvCalc.Columns.Count - 1
            lvCalc.Columns(i).TextAlign = HorizontalAlignment.Right
        Next
    End Sub

    ' Type Find Codes ( Type Find takes the current text string and finds the closest match )
    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub txtChooseOpp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseOpp.TextChanged
        TypeFind(lstOpponent, txtChooseOpp.Text)
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        ' Nothing is computed unless CheckValid passes, because CInt and the late-bound text
        ' arithmetic below would throw on empty boxes.
        If CheckValid() Then
            Dim maxDamage As Integer
            Dim AttNum As Double
            Dim DefNum As Double
            Dim Att As Integer
            Dim Def As Integer
            Dim Ability As Double
            Dim Critical As Integer
            Dim dgItem As Double
            Dim dgEFF As Double
            Dim minDamage As Integer
            Dim AP As Integer
            Dim STAB As Double
            Dim Fly As Integer
            Dim PursuitAttack As Integer
            Dim Burn As Double
            Dim Light As Double
            Dim Reflect As Double
            Dim Mud As Double
            Dim Water As Double
            Dim Weather As Double
            Dim Dig As Integer
            Dim Minimize As Integer
            Dim SelfDestructExplosion As Integer
            Dim HPtotal As Integer

            ' Only one result row is shown at a time, so earlier results are discarded first.
            lvCalc.Items.Clear()
            ' dgLevel is the attacker's level from txtLevel; txtLevel2 holds the opponent's level
            ' and is used only for its defense and HP stats.
            Dim dgLevel As Integer = CInt(txtLevel.Text)


            ' Each Get* call below returns one factor read from the current controls. Integer
            ' factors such as Critical, Dig and Fly are 0, 1 or 2, and a 0 from Dig, Fly or
            ' Ability makes both damage figures 0.
            Att = GetAtt()
            AttNum = GetAttNum()
            DefNum = GetDefNum()
            AP = CInt(txtAP.Text)
            Def = GetDef()
            STAB = GetSTAB()
            dgEFF = GetEFF()
            dgItem = GetItem()
            Weather = GetWeather()
            PursuitAttack = GetPursuit()
            Dig = GetDig()
            Fly = GetFly()
            Critical = GetCritical()
            Ability = GetAbility()
            Minimize = GetMinimize()
            Burn = GetBurn()
            Light = GetLight()
            Reflect = GetReflect()
            Mud = GetMud()
            Water = GetWater()
            ' The two statements below share one formula. The base term
            ' (2*level/5+2)*attack*AP/defense/50 is computed in floating point, capped at 997,
            ' raised by 2 and then multiplied by every factor. The only difference is the factor
            ' 0.8509803921568627 for the minimum against 1 for the maximum. Example: level 50, Att
            ' 100, Def 100, AP 80, neutral stages, STAB 1.5 and all other factors 1 give
            ' 22*100*80/100/50 = 35.2, plus 2 is 37.2, times 1.5 is 55.8. So maxDamage is 56 and
            ' minDamage is CInt(47.48) = 47.
            SelfDestructExplosion = GetSelfDestructExplosion()

            'Min Damage
            minDamage = CInt((Math.Min((2 * dgLevel / 5 + 2) * (Att * AttNum) * AP / (Def * DefNum) / 50, 997) + 2) * STAB * dgEFF * 0.8509803921568627 * dgItem * Weather * PursuitAttack * Dig * Fly * Minimize * Critical * Ability * Burn * Light * Reflect * Mud * Water * SelfDestructExplosion)

            'Max Damage
            maxDamage = CInt((Math.Min((2 * dgLevel / 5 + 2) * (Att * AttNum) * AP / (Def * DefNum) / 50, 997) + 2) * STAB * dgEFF * 1 * dgItem * Weather * PursuitAttack * Dig * Fly * Minimize * Critical * Ability * Burn * Light * Reflect * Mud * Water * SelfDestructExplosion)

            'Opponent Hit Points
            HPtotal = Math.Floor((tblPokemon.Rows(lstOpponent.SelectedIndex)("HP") * 2 + txtHP.Text + Math.Floor(GetEVValue(txtEVHP.Text) / 4)) * txtLevel2.Text / 100) + 10 + txtLevel2.Text

            ' HPtotal above is floor((baseHP*2 + IV + floor(EV/4)) * level/100) + 10 + level, with
            ' the text boxes converted by late binding. For base 80, IV 31 and 252 EVs at level 50
            ' that is floor(254*50/100) + 60 = 187. The values go into a one-row DataTable so that
            ' LoadListViewData can display them.
            Dim tbl As New DataTable()
            Dim tblRow As DataRow

            tbl.Columns.Add("Opponent HP")
            tbl.Columns.Add("Min Damage")
            tbl.Columns.Add("Max Damage")


            'Add a row to the table and place in the values
            tblRow = tbl.NewRow
            tblRow(0) = HPtotal
            tblRow(1) = minDamage
            tblRow(2) = maxDamage

            tbl.Rows.Add(tblRow) 'Add the new row to the table

            ' The column list has four entries to match the four ListView columns, repeating
            ' Opponent HP for the hidden first one.
            LoadListViewData(lvCalc, tbl, "Opponent HP,Opponent HP,Min Damage,Max Damage", 0, 0)

        Else
            ' lvCalc is not cleared on this path, so the previous result stays visible.
            MsgBox("You have not filled out all required information!", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' The integer returned here multiplies the whole damage product after the +2 and the 997 cap;
    ''' it does not change Def itself.
    ''' </summary>
    Private Function GetSelfDestructExplosion() As Integer
        If cboMove.SelectedItem = "Selfdestruct" Or cboMove.SelectedItem = "Explosion" Then 'Selfdestruct and explosion cut defense in half
            Return 2
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' The test uses the effective type, so a Hidden Power set to Water in cboHP is halved too.
    ''' </summary>
    Private Function GetWater() As Double
        If GetMoveType() = "Water" AndAlso lstStatusOpp.CheckedItems.Contains("Water Sport") Then 'Water sport halves attack
            Return 0.5
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Like GetWater, this depends on the type from GetMoveType and on a checked entry in the
    ''' opponent's status list.
    ''' </summary>
    Private Function GetMud() As Double
        If GetMoveType() = "Electric" AndAlso lstStatusOpp.CheckedItems.Contains("Mud Sport") Then 'Mud sport halves attack
            Return 0.5
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' isPhysical decides physical versus special from the move's type alone. GetLight uses the
    ''' opposite test, so at most one of the two screens ever applies to a move.
    ''' </summary>
    Private Function GetReflect() As Double
        If isPhysical(GetMoveType()) AndAlso lstStatusOpp.CheckedItems.Contains("Reflect") Then 'Reflect halves physical damage
            Return 0.5
        Else
            Return 1
        End If
    End Function

    Private Function GetLight() As Double
        If Not isPhysical(GetMoveType()) AndAlso lstStatusOpp.CheckedItems.Contains("Light Screen") Then 'Light Screen halves special damage
            Return 0.5
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Halves only physical damage while cbBurned is checked; the box is locked for some attackers
    ''' in lstPokemon_SelectedIndexChanged.
    ''' </summary>
    Private Function GetBurn() As Double
        Dim returnValue As Double = 1

        If cbBurned.Checked AndAlso isPhysical(GetMoveType()) Then
            returnValue = 0.5
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' The ElseIf chain stops at the first missing group, and a single failure is enough to return
    ''' False. The EV boxes and cboHP are not required.
    ''' </summary>
    Private Function CheckValid() As Boolean
        Dim temp As Boolean = True

        If txtLevel.Text = "" Or txtLevel2.Text = "" Then
            temp = False 'Must enter in a level

        ElseIf txtAttack.Text = "" Or txtSpecialA.Text = "" Then
            temp = False 'Must enter in attack stats

        ElseIf txtDefense.Text = "" Or txtSpecialD.Text = "" Or txtHP.Text = "" Then
            temp = False 'Must enter in defense stats

        ElseIf lstPokemon.SelectedIndex = -1 Or lstOpponent.SelectedIndex = -1 Then
            temp = False 'Must select both pokemon

        ElseIf cboMove.SelectedIndex = -1 Or txtAP.Text = "" Then
            temp = False 'Must select move and provide attack power

        End If
        Return temp
    End Function

    ''' <summary>
    ''' Splits the Ability column of row i on "/" and needs an exact, case-sensitive match with one
    ''' part. The list index i is used directly as a row index, so each list and tblPokemon must
    ''' keep the same order.
    ''' </summary>
    Private Function CheckAbility(ByVal ability As String, ByVal i As Integer) As Boolean
        Dim arrAbility() As String = CStr(tblPokemon.Rows(i)("Ability")).Split("/"c)
        Dim k As Integer

        For k = 0 To arrAbility.Length - 1
            If arrAbility(k) = ability Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Looks the selected move up in tblMoves by name and returns its Type column; for Hidden
    ''' Power, the type chosen in cboHP replaces it. Most factor functions call this, so it runs
    ''' many times per calculation.
    ''' </summary>
    Private Function GetMoveType() As String
        Dim temp As String = CStr(tblMoves.Rows(GetRow(tblMoves, "Move", CStr(cboMove.SelectedItem)))("Type"))
        If cboMove.SelectedItem = "Hidden Power" Then
            temp = CStr(cboHP.SelectedItem)
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Of the first six abilities, only the first one found in the ElseIf order is tested, and only
    ''' when cbAbility is checked. Hustle then sets 1.5 regardless of cbAbility. Soundproof on the
    ''' opponent runs last, so its 0 wins over any boost.
    ''' </summary>
    Private Function GetAbility() As Double
        Dim moveType As String
        Dim multiplier As Double = 1 'Ability multiplier for damage

        moveType = GetMoveType()

        If cbAbility.Checked Then
            If CheckAbility("Blaze", lstPokemon.SelectedIndex) Then
                If moveType = "Fire" Then
                    multiplier = 1.5 'Blaze multiplies fire damage by 50% at 1/3 HP
                End If
            ElseIf CheckAbility("Guts", lstPokemon.SelectedIndex) Then
                If isPhysical(moveType) Then
                    multiplier = 1.5 'Guts 1.5x damage with physical moves only
                End If
            ElseIf CheckAbility("Minus", lstPokemon.SelectedIndex) Then
                If Not isPhysical(moveType) Then
                    multiplier = 1.5 'Minus 1.5x damage with special moves
                End If
            ElseIf CheckAbility("Plus", lstPokemon.SelectedIndex) Then
                If Not isPhysical(moveType) Then
                    multiplier = 1.5 'Plus 1.5x damage with special moves
                End If
            ElseIf CheckAbility("Swarm", lstPokemon.SelectedIndex) Then
                If moveType = "Bug" Then
                    multiplier = 1.5 'Swarm multiplies bug damage by 50% at 1/3 HP
                End If
            ElseIf CheckAbility("Torrent", lstPokemon.SelectedIndex) Then
                If moveType = "Water" Then
                    multiplier = 1.5 'Torrent multiplies water damage by 50% at 1/3 HP
                End If
            End If
        End If

        'Hustle always applies
        If CheckAbility("Hustle", lstPokemon.SelectedIndex) Then
            multiplier = 1.5
        End If

        'Soundproof blocks sound-based moves
        If CheckAbility("Soundproof", lstOpponent.SelectedIndex) AndAlso SoundMove() Then
            multiplier = 0
        End If

        Return multiplier

    End Function

    ''' <summary>
    ''' Only these three exact move names count as sound-based for Soundproof.
    ''' </summary>
    Private Function SoundMove() As Boolean
        Dim temp As String = CStr(cboMove.SelectedItem)
        If temp = "Snore" Or temp = "Hyper Voice" Or temp = "Uproar" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A critical hit doubles the whole product, and while cbCritical is checked GetAttNum and
    ''' GetDefNum also drop unfavourable stages.
    ''' </summary>
    Private Function GetCritical() As Integer
        If cbCritical.Checked Then
            Return 2
        Else
            Return 1
        End If
    End Function

    Private Function GetMinimize() As Integer
        ' Returns 2 only for Stomp against an opponent marked Minimized.
        If lstStatusOpp.CheckedItems.Contains("Minimized") AndAlso cboMove.SelectedItem = "Stomp" Then
            Return 2
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' While the opponent is marked Flying, Gust and Twister deal double damage and Sky Attack and
    ''' Thunder deal normal damage. Every other move returns 0, which makes both damage figures 0.
    ''' </summary>
    Private Function GetFly() As Integer
        Dim temp As Integer = 1
        If lstStatusOpp.CheckedItems.Contains("Flying") Then
            If cboMove.SelectedItem = "Gust" Then
                temp = 2
            ElseIf cboMove.SelectedItem = "Twister" Then
                temp = 2
            ElseIf cboMove.SelectedItem = "Sky Attack" Then
                temp = 1
            ElseIf cboMove.SelectedItem = "Thunder" Then
                temp = 1
            Else
                temp = 0
            End If
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Same pattern for Digging: Earthquake and Magnitude deal double, Fissure is unchanged, and
    ''' any other move returns 0.
    ''' </summary>
    Private Function GetDig() As Integer
        Dim temp As Integer = 1
        If lstStatusOpp.CheckedItems.Contains("Digging") Then
            If cboMove.SelectedItem = "Earthquake" Then
                temp = 2
            ElseIf cboMove.SelectedItem = "Magnitude" Then
                temp = 2
            ElseIf cboMove.SelectedItem = "Fissure" Then
                temp = 1
            Else
                temp = 0
            End If
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Doubles Pursuit only when the opponent is marked Switching Out.
    ''' </summary>
    Private Function GetPursuit() As Integer
        If cboMove.SelectedItem = "Pursuit" AndAlso lstStatusOpp.CheckedItems.Contains("Switching Out") Then
            Return 2
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Fire and Water are tested on the effective move type, and the Solarbeam name check is
    ''' reached only when the type is neither. With no weather button checked, every move keeps a
    ''' factor of 1.
    ''' </summary>
    Private Function GetWeather() As Double
        Dim temp As Double = 1
        Dim moveType As String

        moveType = GetMoveType()
        If moveType = "Fire" Then
            If rbSunny.Checked Then
                temp = 1.5
            ElseIf rbRain.Checked Then
                temp = 0.5
            End If
        ElseIf moveType = "Water" Then
            If rbSunny.Checked Then
                temp = 0.5
            ElseIf rbRain.Checked Then
                temp = 1.5
            End If
        ElseIf cboMove.SelectedItem = "Solarbeam" Then
            If rbRain.Checked Then
                temp = 0.5
            End If
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Only these two hold items change the final product; the items that double a stat are applied
    ''' to Att in GetAtt. Any other choice, such as the default at index 0, keeps 1.
    ''' </summary>
    Private Function GetItem() As Double
        Dim temp As Double = 1
        Select Case cboHold.SelectedItem
            Case "10% AP Increase"
                temp = 1.1
            Case "Choice Band"
                temp = 1.5
        End Select

        Return temp
    End Function

    ''' <summary>
    ''' The selected stage item is compared as a number. Stage +n gives (n+2)/2 and stage -n gives
    ''' 2/(n+2), so +2 yields 2 and -2 yields 0.5. On a critical hit the result is capped at 1, so
    ''' raised defense is ignored while lowered defense still counts.
    ''' </summary>
    Private Function GetDefNum() As Double
        Dim temp As Double

        If cboDefense.SelectedItem > 0 Then
            temp = (cboDefense.SelectedItem + 2) / 2 'Raises defense by 50% per stage
        ElseIf cboDefense.SelectedItem = 0 Then
            temp = 1 'Nuetral (0)
        Else
            temp = 2 / (((-1) * cboDefense.SelectedItem) + 2) 'Lowers defense per stage
        End If

        If cbCritical.Checked = True Then
            temp = Math.Min(1, temp)
        End If

        Return temp
    End Function

    ''' <summary>
    ''' Uses the same stage formula as GetDefNum. A checked cbBelly overrides any stage with 4, the
    ''' +6 value (6+2)/2. On a critical hit Math.Max keeps only raised stages, so -2 becomes 1 while
    ''' +2 stays 2.
    ''' </summary>
    Private Function GetAttNum() As Double
        Dim temp As Double

        If cboAttack.SelectedItem > 0 Then
            temp = (cboAttack.SelectedItem + 2) / 2 'Raises attack by 50% per stage
        ElseIf cboAttack.SelectedItem = 0 Then
            temp = 1 'Neutral (0)
        Else
            temp = 2 / (((-1) * cboAttack.SelectedItem) + 2) 'Lowers attack per stage
        End If

        If cbBelly.Checked = True Then
            temp = 4 'Belly Drum raises attack to +6
        End If

        If cbCritical.Checked = True Then
            temp = Math.Max(1, temp)
        End If

        Return temp
    End Function

    ''' <summary>
    ''' Fills EffList through SetStrWeak for each opponent type and SetAbility for its abilities,
    ''' then reads the entry for the move type as a power of 2. A type missing from the list gives
    ''' Nothing, which CDbl turns into 0 for a multiplier of 1. An entry of 1 gives 2 and -1 gives
    ''' 0.5.
    ''' </summary>
    Private Function GetEFF() As Double
        Dim EffList As Collections.SortedList = New Collections.SortedList
        Dim type1, type2, moveType As String


        type1 = CStr(tblPokemon.Rows(lstOpponent.SelectedIndex)("Type1"))
        type2 = CStr(tblPokemon.Rows(lstOpponent.SelectedIndex)("Type2"))

        moveType = GetMoveType() 'Get the move type

        ' A Forecast opponent takes a single type from the checked weather button instead of its
        ' table types, and Normal when none of those is checked.
        If CheckAbility("Forecast", lstOpponent.SelectedIndex) Then
            type2 = "" ' No type 2 for forecast Pokemon
            If rbSunny.Checked Then
                type1 = "Fire"
            ElseIf rbRain.Checked Then
                type1 = "Water"
            ElseIf rbHail.Checked Then
                type1 = "Ice"
            Else
                type1 = "Normal"
            End If
        End If

        SetStrWeak(type1, EffList) 'Set up type 1
        SetStrWeak(type2, EffList) 'Set up type 2
        SetAbility(lstOpponent.SelectedIndex, EffList) ' Set up ablities

        Return Math.Pow(2, CDbl(EffList(moveType))) ' Multiply it out
    End Function

    ''' <summary>
    ''' Returns 1.5 when either of the attacker's table types equals the effective move type, so
    ''' retyping Hidden Power in cboHP can add or remove the bonus.
    ''' </summary>
    Private Function GetSTAB() As Double
        Dim type1, type2, moveType As String

        'Get Pokemon type
        type1 = CStr(tblPokemon.Rows(lstPokemon.SelectedIndex)("Type1"))
        type2 = CStr(tblPokemon.Rows(lstPokemon.SelectedIndex)("Type2"))

        'Get the move type
        moveType = GetMoveType()

        If (type1 = moveType) Or (type2 = moveType) Then 'If STAB, return 1.5 (+50%)
            Return 1.5
        Else 'If not, return 1
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Chooses Def or Sp D by whether the move is physical. The opponent's stat is
    ''' floor((floor((base*2 + IV + floor(EV/4)) * level/100) + 5) * nature), using txtLevel2, the
    ''' rbPosO/rbNeutralO buttons, and 0.9 otherwise. Example: base 100, IV 31, 252 EVs, level 50,
    ''' nature 1.1: 200+31+63 = 294, 294*50/100 = 147, plus 5 is 152, and times 1.1 floors to 167.
    ''' </summary>
    Private Function GetDef() As Integer
        Dim Def, EVDef As Integer
        Dim DefMod As Double

        If isPhysical(GetMoveType()) Then 'Defense
            'Checks the defender's personality
            EVDef = GetEVValue(txtEVDef.Text) 'Get any ev's assigned
            If rbPosO.Checked Then
                DefMod = 1.1
            ElseIf rbNeutralO.Checked = True Then
                DefMod = 1
            Else
                DefMod = 0.9
            End If


            'Actual formula, with mod to muliply by personality, and floor is used to truncate
            Def = CInt(Math.Floor(CDbl((Math.Floor((tblPokemon.Rows(lstOpponent.SelectedIndex)("Def") * 2 + txtDefense.Text + Math.Floor(EVDef / 4)) * txtLevel2.Text / 100) + 5) * DefMod)))
            ' Marvel Scale applies only in the physical branch and only when cbAbilityOpp is
            ' checked; CInt rounds the 1.5 product to the nearest integer.
            If cbAbilityOpp.Checked Then
                If CheckAbility("Marvel Scale", lstOpponent.SelectedIndex) Then
                    Def = CInt(Def * 1.5) 'Marvel Scale increases defense by 50% while under status penalty
                End If
            End If

        Else 'Same formula as defense, but using special defense instead
            EVDef = GetEVValue(txtEVSpD.Text)
            If rbPosO.Checked Then
                DefMod = 1.1
            ElseIf rbNeutralO.Checked = True Then
                DefMod = 1
            Else
                DefMod = 0.9
            End If

            Def = CInt(Math.Floor(CDbl((Math.Floor((tblPokemon.Rows(lstOpponent.SelectedIndex)("Sp D") * 2 + txtSpecialD.Text + Math.Floor(EVDef / 4)) * txtLevel2.Text / 100) + 5) * DefMod)))
        End If

        Return Def
    End Function

    ''' <summary>
    ''' Mirrors GetDef for the attacker, using txtLevel and rbPos/rbNeutral, Att for physical moves
    ''' and Sp A for special ones. Doublings from abilities and items are applied to the finished
    ''' stat. Huge Power and Pure Power sit in one If/ElseIf, so at most one of them applies.
    ''' </summary>
    Private Function GetAtt() As Integer
        Dim Att, EVAtt As Integer
        Dim AttMod As Double
        Dim MoveT As String

        MoveT = GetMoveType()
        If isPhysical(GetMoveType()) Then 'Attack
            'Checks the user's personality
            EVAtt = GetEVValue(txtEVAtt.Text)
            If rbPos.Checked Then
                AttMod = 1.1
            ElseIf rbNeutral.Checked = True Then
                AttMod = 1
            Else
                AttMod = 0.9
            End If

            'Actual formula, with mod to muliply by personality, and floor is used to truncate
            Att = CInt(Math.Floor(CDbl((Math.Floor((tblPokemon.Rows(lstPokemon.SelectedIndex)("Att") * 2 + txtAttack.Text + Math.Floor(EVAtt / 4)) * txtLevel.Text / 100) + 5) * AttMod)))
            'Check ability (Huge Power)
            If CheckAbility("Huge Power", lstPokemon.SelectedIndex) Then
                If isPhysical(MoveT) Then
                    Att = CInt(Att * 2.0)
                End If
                'Check ability (Pure Power)
            ElseIf CheckAbility("Pure Power", lstPokemon.SelectedIndex) Then
                If isPhysical(MoveT) Then
                    Att = CInt(Att * 2.0)
                End If
            End If
            'Check hold item (THICK CLUB)
            Select Case cboHold.SelectedItem
                Case "Thick Club"
                    ' Thick Club doubles attack only when the selected list text is one of the two
                    ' named entries.
                    If (lstPokemon.SelectedItem = "Marowak" Or lstPokemon.SelectedItem = "Cubone") AndAlso isPhysical(GetMoveType()) Then
                        Att = CInt(Att * 2.0)
                    End If
            End Select
        Else
            'Same formula as attack, but with special attack instead
            EVAtt = GetEVValue(txtEVSpA.Text)
            If rbPos.Checked Then
                AttMod = 1.1
            ElseIf rbNeutral.Checked = True Then
                AttMod = 1
            Else
                AttMod = 0.9
            End If

            Att = CInt(Math.Floor(CDbl((Math.Floor((tblPokemon.Rows(lstPokemon.SelectedIndex)("Sp A") * 2 + txtSpecialA.Text + Math.Floor(EVAtt / 4)) * txtLevel.Text / 100) + 5) * AttMod)))

            'Check hold item (LIGHTBALL)
            Select Case cboHold.SelectedItem
                Case "Light Ball"
                    ' Light Ball doubles special attack only for the named entry; Soul Dew
                    ' multiplies it by 1.5 for its two named entries.
                    If lstPokemon.SelectedItem = "Pikachu" Then
                        If Not isPhysical(GetMoveType()) Then
                            Att = CInt(Att * 2.0)
                        End If
                    End If
                Case "Soul Dew"
                    If (lstPokemon.SelectedItem = "Latias" Or lstPokemon.SelectedItem = "Latios") AndAlso Not isPhysical(GetMoveType()) Then
                        Att = CInt(Att * 1.5)
                    End If
            End Select
        End If
        Return Att
    End Function

    ''' <summary>
    ''' Runs whenever the opponent changes. Shell Armor or Battle Armor unchecks and disables
    ''' cbCritical, so GetCritical returns 1; any other opponent re-enables the box but leaves it
    ''' unchecked.
    ''' </summary>
    Private Sub lstOpponent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOpponent.SelectedIndexChanged
        If lstOpponent.SelectedIndex >= 0 Then

            'If opponent has these abilities, it cannot take critical hits
            If CheckAbility("Shell Armor", lstOpponent.SelectedIndex) OrElse CheckAbility("Battle Armor", lstOpponent.SelectedIndex) Then
                cbCritical.Checked = False
                cbCritical.Enabled = False
            Else
                cbCritical.Enabled = True
            End If


            'Cannot explode
            If cboMove.SelectedIndex >= 0 Then
                If CheckAbility("Damp", lstOpponent.SelectedIndex) Then
                    Select Case CStr(cboMove.SelectedItem)
                        Case "Explosion", "Selfdestruct"
                            MsgBox("Opponent's ability is Damp, so you cannot use this move!", MsgBoxStyle.Information)
                            cboMove.SelectedIndex = -1
                    End Select
                End If
            End If
        End If
    End Sub

    Private Sub cboMove_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMove.SelectedIndexChanged
        'Make sure a move is selected
        If cboMove.SelectedIndex >= 0 Then

            'Cannot explode
            If lstOpponent.SelectedIndex >= 0 Then
                If CheckAbility("Damp", lstOpponent.SelectedIndex) Then
                    Select Case CStr(cboMove.SelectedItem)
                        Case "Explosion", "Selfdestruct"
                            MsgBox("Opponent's ability is damp, so you cannot use this move!", MsgBoxStyle.Information)
                            cboMove.SelectedIndex = -1
                    End Select
                End If
            End If

            'Get the attack power of any selected move
            If cboMove.SelectedIndex <> -1 Then
                ' The Damp block above may have just cleared the selection, hence the second test.
                ' txtAP receives the move's AP column as text and can still be edited before
                ' calculating.
                txtAP.Text = CStr(tblMoves.Rows(GetRow(tblMoves, "Move", CStr(cboMove.SelectedItem)))("AP"))
                'Allow hidden power type to be changed
                If cboMove.SelectedItem = "Hidden Power" Then
                    ' Hidden Power starts on the first cboHP entry each time it is picked, and
                    ' GetMoveType then reads that entry as the move's type.
                    cboHP.Enabled = True
                    cboHP.SelectedIndex = 0
                Else
                    cboHP.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds cboMove from the rows of tblPokeMoves between GetStartSearch and GetEndSearch for
    ''' the selected attacker. Duplicates are skipped, and so are moves whose AP text in tblMoves
    ''' starts with "-". cbBelly is reset and becomes available only if Belly Drum appears in that
    ''' range.
    ''' </summary>
    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        ' Gets the movelist, resets the belly in case status changes
        If lstPokemon.SelectedIndex >= 0 Then
            cboMove.Items.Clear()
            cboMove.Enabled = True

            Dim startSearch As Integer = GetStartSearch(GetPokemonNo(CStr(lstPokemon.SelectedItem))) ' Gets when the pokemon data first appears in the move lists
            Dim i As Integer
            Dim endSearch As Integer = GetEndSearch(startSearch, GetPokemonNo(CStr(lstPokemon.SelectedItem))) 'Gets when the pokemon data last appears in the move lists

            cbBelly.Checked = False
            cbBelly.Enabled = False
            For i = startSearch To endSearch
                If tblPokeMoves.Rows(i)("Move") = "Belly Drum" Then
                    cbBelly.Enabled = True
                End If
                If cboMove.Items.Contains(tblPokeMoves.Rows(i)("Move")) = False Then
                    If Not tblMoves.Rows(GetRow(tblMoves, "Move", CStr(tblPokeMoves.Rows(i)("Move"))))("AP").StartsWith("-") Then
                        cboMove.Items.Add(tblPokeMoves.Rows(i)("Move"))
                    End If
                End If
            Next

            ' Water Veil clears and locks cbBurned, so GetBurn never halves this attacker's
            ' damage.
            If CheckAbility("Water Veil", lstPokemon.SelectedIndex) Then
                cbBurned.Checked = False
                cbBurned.Enabled = False
            Else
                cbBurned.Enabled = True
            End If
        Else
            ' With no attacker selected, no move can be chosen, so CheckValid will fail.
            cboMove.Enabled = False
            cboMove.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' CheckNumeric receives the key event for every stat, IV and level box.
    ''' </summary>
    Private Sub txtAttack_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAttack.KeyPress, txtSpecialA.KeyPress, txtDefense.KeyPress, txtSpecialD.KeyPress, txtHP.KeyPress, txtLevel.KeyPress, txtLevel2.KeyPress
        'Verify that user entered a number and not a character
        CheckNumeric(e)
    End Sub

    ''' <summary>
    ''' The EV boxes share the same key check; their 255 limit is enforced in txtEVHP_TextChanged.
    ''' </summary>
    Private Sub txtEVAtt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEVHP.KeyPress, txtEVAtt.KeyPress, txtEVDef.KeyPress, txtEVSpA.KeyPress, txtEVSpD.KeyPress
        'Verify that user entered a number and not a character
        CheckNumeric(e)
    End Sub

    ''' <summary>
    ''' Handles all five IV boxes, not only txtHP. Any value over 31 disables cmdCalculate;
    ''' otherwise the button is re-enabled only when both lists and a move are selected.
    ''' </summary>
    Private Sub txtHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHP.TextChanged, txtAttack.TextChanged, txtDefense.TextChanged, txtSpecialA.TextChanged, txtSpecialD.TextChanged
        'Verify that values are not over 31

        If (GetEVValue(txtHP.Text) > 31 Or GetEVValue(txtAttack.Text) > 31 Or GetEVValue(txtDefense.Text) > 31 Or GetEVValue(txtSpecialA.Text) > 31 Or GetEVValue(txtSpecialD.Text) > 31) Then
            MsgBox("IV cannot be greater than 31!", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical)
            cmdCalculate.Enabled = False
        ElseIf lstPokemon.SelectedIndex >= 0 And lstOpponent.SelectedIndex >= 0 And cboMove.SelectedIndex >= 0 Then
            cmdCalculate.Enabled = True
        End If
    End Sub

    Private Sub txtLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel.TextChanged
        ' An empty or "0" level becomes "1". The assignment raises this handler again, which then
        ' finds "1" and stops, so CInt(txtLevel.Text) in cmdCalculate_Click never sees an empty
        ' box.
        If txtLevel.Text = "" Or txtLevel.Text = "0" Then
            txtLevel.Text = "1"
        End If
    End Sub

    Private Sub txtLevel2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel2.TextChanged
        ' The same guard for the opponent's level, which GetDef and the HP total use.
        If txtLevel2.Text = "" Or txtLevel2.Text = "0" Then
            txtLevel2.Text = "1"
        End If
    End Sub

    Private Sub txtEVHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEVHP.TextChanged, txtEVAtt.TextChanged, txtEVDef.TextChanged, txtEVSpA.TextChanged, txtEVSpD.TextChanged
        Dim i As Integer

        ' cmdCalculate is re-enabled first when the selections exist and all five IVs are within
        ' 31. The scan below runs afterwards, so an EV over 255 disables it again.
        If lstPokemon.SelectedIndex >= 0 AndAlso lstOpponent.SelectedIndex >= 0 AndAlso cboMove.SelectedIndex >= 0 Then
            If GetEVValue(txtAttack.Text) <= 31 And GetEVValue(txtSpecialA.Text) <= 31 And GetEVValue(txtHP.Text) <= 31 And GetEVValue(txtDefense.Text) <= 31 And GetEVValue(txtSpecialD.Text) <= 31 Then
                cmdCalculate.Enabled = True
            End If
        End If

        ' Only direct children of the form are scanned. Every box whose name starts with txtEV,
        ' except txtEVTotal, is checked, and each box over 255 shows its own message.
        For i = 0 To Controls.Count - 1
            If Controls(i).Name.StartsWith("txtEV") And Controls(i).Name <> "txtEVTotal" Then
                If Controls(i).Text <> "" AndAlso CDbl(Controls(i).Text) > 255 Then
                    MsgBox("No more than 255 EVs can be assigned to each stat!", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical)
                    cmdCalculate.Enabled = False
                End If
            End If
        Next
    End Sub
End Class
