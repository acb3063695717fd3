Imports System.Reflection

''' <summary>Search > Moves, HMs/TMs, All Info; Calculate > Damage; Quiz > Take It!, Scores.</summary>
Public Class MovesDamageSearchQuizTests

    ''' <summary>
    ''' Returns every subitem text of row i with the item text itself at index 0, since the first
    ''' subitem of a ListViewItem is its own text.
    ''' </summary>
    Private Function Cells(lv As ListView, i As Integer) As String()
        Return lv.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    ''' <summary>
    ''' Returns the first-column text of each row in display order, which the filter and sort checks
    ''' compare against.
    ''' </summary>
    Private Function Names(lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub SearchMovesShowsEveryMoveAndItsData()
        UI.Run(Sub()
            ' UI.OpenMenu opens the window through the given menu item, as the user would.
            Dim f = UI.OpenMenu(Of Moves)(mainForm.miMoves)
            ' The list holds 354 moves in the same order as the rows of tblMoves, checked one by
            ' one.
            Assert.Equal(354, f.lstMoves.Items.Count)
            For i As Integer = 0 To f.lstMoves.Items.Count - 1
                Assert.Equal(tblMoves.Rows(i)("Move"), f.lstMoves.Items(i))
            Next
            ' Setting txtMove's text alone fills lvBasicData and the description boxes, with no
            ' button; the next name replaces the row instead of adding a second one.
            f.txtMove.Text = "Fissure"
            Assert.Equal({"Fissure", "Ground", "0", "30", "5", "Tough", "1", "2"}, Cells(f.lvBasicData, 0))
            Assert.Contains("one hit", f.txtDesc.Text)
            f.txtMove.Text = "Thunderbolt"
            Assert.Equal(1, f.lvBasicData.Items.Count)
            Assert.Equal({"Thunderbolt", "Electric", "95", "100", "15", "Cool", "0", "4"}, Cells(f.lvBasicData, 0))
            Assert.Equal("A 4-heart appeal.", f.txtContestDesc.Text)
            f.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub SearchMachinesShowsEachTMAndHMWithItsMoveAndLocation()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of HMTM)(mainForm.miHMTM)
            ' 58 machine entries; selecting each one must show the move and location stored for
            ' its number.
            Assert.Equal(58, f.lstMoves.Items.Count)
            f.txtMove.Text = "TM 26"
            Assert.Equal("Seafloor Cavern", f.txtLocation.Text)
            Assert.Equal({"Earthquake", "Ground", "100", "100", "10", "Tough", "3", "1"}, Cells(f.lvBasicData, 0))
            For i As Integer = 0 To f.lstMoves.Items.Count - 1
                f.lstMoves.SelectedIndex = i
                Dim item As String = f.lstMoves.Items(i)
                Dim table = If(item.StartsWith("TM"), tblTMs, tblHMs)
                ' Substring(3) drops the "TM " or "HM " prefix and CInt turns the rest into the
                ' number compared with the No column of the chosen table.
                Dim r = table.Select("No = '" & CInt(item.Substring(3)) & "'")(0)
                Assert.Equal(r("Move"), f.lvBasicData.Items(0).Text)
                Assert.Equal(r("Location"), f.txtLocation.Text)
            Next
            f.Close()
        End Sub)
    End Sub

    ' Types the names as the user does; both at level 50.
    Private Sub Pick(f As Damage, attacker As String, move As String, defender As String)
        ' The names are typed, so the form's text-change handling refills cboMove for this
        ' attacker; the move is set afterwards, and the assertion stops early if it is not in that
        ' list.
        f.txtChooseName.Text = attacker
        f.txtChooseOpp.Text = defender
        f.cboMove.SelectedItem = move
        Assert.Equal(move, f.cboMove.SelectedItem)
        f.txtLevel.Text = "50"
        f.txtLevel2.Text = "50"
    End Sub

    ' Opponent HP, min and max damage.
    Private Function Calc(f As Damage) As Integer()
        ' lvCalc is cleared first so row 0 comes from this click; Skip(1) drops the first column,
        ' leaving opponent HP, minimum and maximum.
        f.lvCalc.Items.Clear()
        f.cmdCalculate.PerformClick()
        Return Cells(f.lvCalc, 0).Skip(1).Select(Function(s) CInt(s)).ToArray()
    End Function

    Private Function MaxOf(f As Damage, attacker As String, move As String, defender As String) As Integer
        Pick(f, attacker, move, defender)
        ' Index 2 of the Calc result is the maximum damage.
        Return Calc(f)(2)
    End Function

    <Fact>
    Public Sub CalculateDamageGivesOpponentHPAndDamageRange()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of Damage)(mainForm.miDamage)
            ' Pikachu (Sp A 77) Thunderbolt on Gyarados (Sp D 120, HP 170), both level 50:
            ' (22*77*95/120/50 + 2) * 1.5 STAB * 4 = 172.9; low roll * 217/255 = 147.2.
            Pick(f, "Pikachu", "Thunderbolt", "Gyarados")
            ' The move's power appears in txtAP once the move is chosen.
            Assert.Equal("95", f.txtAP.Text)
            ' The traced 172.9 shows as 173 and 147.2 as 147, so both ends are rounded to the
            ' nearest whole number.
            Assert.Equal({170, 147, 173}, Calc(f))
            f.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub DamageMovesComeFromTheAttackersLearnsetWithPowerOnly()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of Damage)(mainForm.miDamage)
            f.txtChooseName.Text = "Bulbasaur"
            ' The items are read right after the name is set, so cboMove is rebuilt at once by the
            ' name change.
            Dim moves = f.cboMove.Items.Cast(Of String).ToList()
            ' Level-up, machine, egg and tutor moves; status moves (AP "-") are left out.
            Assert.Contains("Tackle", moves)
            Assert.Contains("Hidden Power", moves)
            Assert.Contains("Petal Dance", moves)
            Assert.Contains("Double-Edge", moves)
            Assert.DoesNotContain("Growl", moves)
            ' cbBelly follows the attacker: off for the first one typed, on for the second.
            Assert.False(f.cbBelly.Enabled)
            f.txtChooseName.Text = "Snorlax"
            Assert.True(f.cbBelly.Enabled)
            ' A creature without Belly Drum clears the box as well as locking it.
            f.cbBelly.Checked = True
            f.txtChooseName.Text = "Bulbasaur"
            Assert.False(f.cbBelly.Checked Or f.cbBelly.Enabled)
            f.txtChooseName.Text = "Snorlax"
            ' Changing the attacker rebuilds the move list rather than adding to it, so a move
            ' only the previous attacker had is gone.
            Assert.DoesNotContain("Petal Dance", f.cboMove.Items.Cast(Of String))
            f.cboMove.SelectedItem = "Hidden Power"
            ' Hidden Power needs a type, so choosing it enables cboHP.
            Assert.True(f.cboHP.Enabled)
            f.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub DamageFollowsTypeEffectivenessAndSTAB()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of Damage)(mainForm.miDamage)
            ' Lv 50 Machamp (Att 165) Cross Chop on Snorlax (Def 85, HP 235):
            ' (22*165*100/85/50 + 2) * 1.5 * 2 = 262.2.
            Pick(f, "Machamp", "Cross Chop", "Snorlax")
            ' The minimum follows as 262.2 * 217 / 255 = 223.1, shown as 223.
            Assert.Equal({235, 223, 262}, Calc(f))
            ' No effect: Fighting on Ghost.
            Assert.Equal(0, MaxOf(f, "Machamp", "Cross Chop", "Gengar"))
            ' Not very effective: Charizard (Sp A 141) Flamethrower on Psyduck (Sp D 70):
            ' (22*141*95/70/50 + 2) * 1.5 * 0.5 = 64.7.
            Assert.Equal(65, MaxOf(f, "Charizard", "Flamethrower", "Psyduck"))
            ' STAB comes from the Hidden Power type chosen: Fire for Charizard, Psychic not.
            Pick(f, "Charizard", "Hidden Power", "Pikachu")
            f.cboHP.SelectedItem = "Fire"
            ' 112 against 74 is close to the 1.5 STAB factor, so the bonus follows the Hidden
            ' Power type chosen in cboHP.
            Assert.Equal(112, Calc(f)(2))
            f.cboHP.SelectedItem = "Psychic"
            Assert.Equal(74, Calc(f)(2))
            f.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub DamageAbilitiesLevitateThickFatSoundproofDampAndOthers()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of Damage)(mainForm.miDamage)
            ' The same move does 500 to one defender and 0 to one with Levitate.
            Assert.Equal(500, MaxOf(f, "Groudon", "Earthquake", "Pikachu"))
            Assert.Equal(0, MaxOf(f, "Groudon", "Earthquake", "Gengar"))
            ' Thick Fat halves Fire: (22*141*95/130/50 + 2) * 1.5 * 0.5 = 35.5.
            Assert.Equal(36, MaxOf(f, "Charizard", "Flamethrower", "Snorlax"))
            ' A sound move does 148 to one defender and 0 to one with Soundproof.
            Assert.Equal(148, MaxOf(f, "Exploud", "Hyper Voice", "Pikachu"))
            Assert.Equal(0, MaxOf(f, "Exploud", "Hyper Voice", "Mr. Mime"))

            ' Damp: Explosion is refused whichever is chosen first.
            Pick(f, "Geodude", "Explosion", "Pikachu")
            ' With a defender that lacks Damp, Explosion is calculated normally.
            Assert.Equal(488, Calc(f)(2))
            ' Changing to a Damp defender after the move is chosen shows the message and clears
            ' the move to index -1; choosing Selfdestruct with the Damp defender already set shows
            ' it too, with a lower-case 'damp', and Calculate then reports missing information.
            Dim texts = UI.Answer(Sub() f.txtChooseOpp.Text = "Golduck")
            Assert.Equal({"Opponent's ability is Damp, so you cannot use this move!"}, texts)
            Assert.Equal(-1, f.cboMove.SelectedIndex)
            texts = UI.Answer(Sub() f.cboMove.SelectedItem = "Selfdestruct")
            Assert.Equal({"Opponent's ability is damp, so you cannot use this move!"}, texts)
            Assert.Equal({"You have not filled out all required information!"}, UI.Answer(AddressOf f.cmdCalculate.PerformClick))

            ' Ability Active: Blaze on Fire moves; the defender's Marvel Scale raises Defense.
            Assert.Equal(150, MaxOf(f, "Charizard", "Flamethrower", "Pikachu"))
            ' Ticking cbAbility raises the plain 150 by about 1.5 to 226.
            Assert.Equal(226, WithBox(f, f.cbAbility))
            Dim plain = MaxOf(f, "Machamp", "Cross Chop", "Milotic")
            ' Only the direction is checked here: the defender's ability lowers the damage below
            ' the plain value.
            Assert.True(WithBox(f, f.cbAbilityOpp) < plain)
            ' Shell Armor blocks critical hits; Water Veil blocks burns.
            f.cbCritical.Checked = True
            f.txtChooseOpp.Text = "Kingler"
            Assert.False(f.cbCritical.Checked Or f.cbCritical.Enabled)
            f.txtChooseName.Text = "Seaking"
            Assert.False(f.cbBurned.Enabled)
            f.Close()
        End Sub)
    End Sub

    ''' <summary>
    ''' Runs the change, reads the maximum, then runs the undo, so every With helper leaves the form
    ''' as it found it; assigning to the function name keeps the result while the undo runs.
    ''' </summary>
    Private Function Apply(f As Damage, change As Action, undo As Action) As Integer
        change()
        Apply = Calc(f)(2)
        undo()
    End Function

    Private Function WithBox(f As Damage, box As CheckBox) As Integer
        Return Apply(f, Sub() box.Checked = True, Sub() box.Checked = False)
    End Function

    Private Function WithCondition(f As Damage, condition As String) As Integer
        ' The condition is found by its text; a text not in the list gives -1, and SetItemChecked
        ' then throws.
        Dim i As Integer = f.lstStatusOpp.Items.IndexOf(condition)
        Return Apply(f, Sub() f.lstStatusOpp.SetItemChecked(i, True), Sub() f.lstStatusOpp.SetItemChecked(i, False))
    End Function

    Private Function WithItem(f As Damage, cbo As ComboBox, item As String) As Integer
        ' The current selection is kept so the undo puts it back.
        Dim old = cbo.SelectedItem
        Return Apply(f, Sub() cbo.SelectedItem = item, Sub() cbo.SelectedItem = old)
    End Function

    Private Function WithWeather(f As Damage, rb As RadioButton, attacker As String, move As String) As Integer
        Pick(f, attacker, move, "Pikachu")
        ' The undo always returns to rbNone, the baseline every weather case is measured from.
        Return Apply(f, Sub() rb.Checked = True, Sub() f.rbNone.Checked = True)
    End Function

    <Fact>
    Public Sub DamageWeatherCriticalHitStagesAndConditionBoxes()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of Damage)(mainForm.miDamage)
            ' Fire 150 (1.5x in sun, 0.5x in rain), Water 124 the other way; Solarbeam halved in rain.
            Assert.Equal(150, WithWeather(f, f.rbNone, "Charizard", "Flamethrower"))
            Assert.Equal(226, WithWeather(f, f.rbSunny, "Charizard", "Flamethrower"))
            Assert.Equal(75, WithWeather(f, f.rbRain, "Charizard", "Flamethrower"))
            Assert.Equal(185, WithWeather(f, f.rbRain, "Blastoise", "Surf"))
            Assert.Equal(62, WithWeather(f, f.rbSunny, "Blastoise", "Surf"))
            Assert.Equal(177, WithWeather(f, f.rbNone, "Venusaur", "Solarbeam"))
            Assert.Equal(89, WithWeather(f, f.rbRain, "Venusaur", "Solarbeam"))

            ' Snorlax (Att 143) Body Slam on Pikachu (Def 50): (22*143*85/50/50 + 2) * 1.5 = 163.4.
            Pick(f, "Snorlax", "Body Slam", "Pikachu")
            ' Critical gives 163.4 * 2 = 326.8, so 327; Belly Drum quadruples Attack but not the
            ' +2: (22*572*85/50/50 + 2) * 1.5 = 644.7, so 645; Attack +2 gives (213.9 + 2) * 1.5 =
            ' 323.9, so 324; Attack -1 uses 2/3 of 143: (71.3 + 2) * 1.5 = 110; Defense +2 gives
            ' (53.5 + 2) * 1.5 = 83; 10% power gives (117.7 + 2) * 1.5 = 179.5, so 180.
            Assert.Equal(163, Calc(f)(2))
            Assert.Equal(327, WithBox(f, f.cbCritical))
            Assert.Equal(82, WithBox(f, f.cbBurned))
            Assert.Equal(645, WithBox(f, f.cbBelly))
            Assert.Equal(82, WithCondition(f, "Reflect"))
            Assert.Equal(163, WithCondition(f, "Light Screen"))
            Assert.Equal(0, WithCondition(f, "Digging"))
            Assert.Equal(0, WithCondition(f, "Flying"))
            Assert.Equal(324, WithItem(f, f.cboAttack, "2"))
            Assert.Equal(110, WithItem(f, f.cboAttack, "-1"))
            Assert.Equal(83, WithItem(f, f.cboDefense, "2"))
            Assert.Equal(245, WithItem(f, f.cboHold, "Choice Band"))
            Assert.Equal(180, WithItem(f, f.cboHold, "10% AP Increase"))
            ' A critical hit ignores the defender's raised and the attacker's lowered stages.
            f.cboDefense.SelectedItem = "2"
            f.cboAttack.SelectedItem = "-1"
            ' With Defense +2 and Attack -1 set, a critical hit still gives 327, the same as with
            ' neutral stages.
            Assert.Equal(327, WithBox(f, f.cbCritical))
            f.cboDefense.SelectedItem = "0"
            f.cboAttack.SelectedItem = "0"

            ' Special moves: Light Screen and Mud Sport halve Thunderbolt (173), Reflect does not.
            Pick(f, "Pikachu", "Thunderbolt", "Gyarados")
            ' Halving 172.9 gives 86.45, shown as 86; Reflect leaves this special move at 173.
            Assert.Equal(86, WithCondition(f, "Light Screen"))
            Assert.Equal(86, WithCondition(f, "Mud Sport"))
            Assert.Equal(173, WithCondition(f, "Reflect"))
            Pick(f, "Blastoise", "Surf", "Pikachu")
            ' Surf's plain 124 is halved to 62 with this condition.
            Assert.Equal(62, WithCondition(f, "Water Sport"))

            ' Double power: Earthquake on a digging foe, Gust on a flying one, Pursuit on one
            ' switching out, Stomp on a minimized one.
            For Each c In {({"Groudon", "Earthquake", "Digging"}), ({"Pidgeot", "Gust", "Flying"}),
                           ({"Tauros", "Pursuit", "Switching Out"}), ({"Rhyhorn", "Stomp", "Minimized"})}
                Dim normal = MaxOf(f, c(0), c(1), "Pikachu")
                ' The range allows one point either way for rounding of the doubled value.
                Assert.InRange(WithCondition(f, c(2)), 2 * normal - 1, 2 * normal + 1)
            Next
            f.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub DamageRefusesIVsOver31AndEVsOver255()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of Damage)(mainForm.miDamage)
            Pick(f, "Pikachu", "Thunderbolt", "Gyarados")
            ' A value over the limit shows one message and disables Calculate until a valid value
            ' is typed; IVs and EVs are checked separately.
            Assert.Equal({"IV cannot be greater than 31!"}, UI.Answer(Sub() f.txtDefense.Text = "32"))
            Assert.False(f.cmdCalculate.Enabled)
            f.txtDefense.Text = "31"
            Assert.True(f.cmdCalculate.Enabled)
            Assert.Equal({"No more than 255 EVs can be assigned to each stat!"}, UI.Answer(Sub() f.txtEVHP.Text = "256"))
            Assert.False(f.cmdCalculate.Enabled)
            f.txtEVHP.Text = "255"
            Assert.True(f.cmdCalculate.Enabled)
            ' An empty IV box counts as 0 while EVs are typed.
            f.txtAttack.Text = ""
            f.txtEVAtt.Text = "4"
            Assert.True(f.cmdCalculate.Enabled)
            f.txtAttack.Text = "31"
            ' Gyarados HP with 255 EVs: (95*2 + 31 + 63) * 50/100 + 50 + 10 = 202.
            Assert.Equal(202, Calc(f)(0))
            ' Clearing the level does not leave it empty: the box resets to "1".
            f.txtLevel.Text = ""
            Assert.Equal("1", f.txtLevel.Text)
            f.Close()
        End Sub)
    End Sub

    ''' <summary>
    ''' Besides refreshing, checks that lblCount reports the number of rows actually listed.
    ''' </summary>
    Private Sub Refresh(f As AllInfo)
        f.cmdRefresh.PerformClick()
        Assert.Equal(f.lvInfo.Items.Count & " Rows Selected", f.lblCount.Text)
    End Sub

    Private Sub SortBy(f As AllInfo, column As Integer)
        ' OnColumnClick is protected, so reflection raises ColumnClick as a header click would.
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lvInfo, {New ColumnClickEventArgs(column)})
    End Sub

    <Fact>
    Public Sub SearchAllInfoFiltersSortsAndOpensPlan()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of AllInfo)(mainForm.miAllInfo)
            Assert.Equal(386, f.lvInfo.Items.Count)
            Assert.Equal("386 Rows Selected", f.lblCount.Text)
            f.cboType1.SelectedItem = "Fire"
            f.cboType2.SelectedItem = "Flying"
            Refresh(f)
            Assert.Equal({"Charizard", "Ho-Oh", "Moltres"}, Names(f.lvInfo))
            ' The first click on column 7 gives an order unlike the name order, and a second click
            ' on it reverses that order.
            SortBy(f, 7)
            Assert.Equal({"Ho-Oh", "Moltres", "Charizard"}, Names(f.lvInfo))
            SortBy(f, 7)
            Assert.Equal({"Charizard", "Moltres", "Ho-Oh"}, Names(f.lvInfo))
            f.lvInfo.Items(1).Selected = True
            Assert.True(f.cmdPlan.Enabled)
            ' Plan opens as a child of mainForm with the selected row's name chosen; Single also
            ' proves only one Plan window is open.
            f.cmdPlan.PerformClick()
            Dim plan = mainForm.MdiChildren.OfType(Of Plan)().Single()
            Assert.Equal("Moltres", plan.lstPokemon.SelectedItem)
            plan.Close()
            ' Sorting a filter that matches nothing leaves the list empty.
            f.cboType2.SelectedItem = "Ice"
            Refresh(f)
            ' Sorting an empty list shows no message and leaves it empty.
            Assert.Empty(UI.Answer(Sub() SortBy(f, 7)))
            Assert.Equal(0, f.lvInfo.Items.Count)
            f.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub AllInfoFiltersByNameBreedingExperienceAbilityStatsAndStrength()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of AllInfo)(mainForm.miAllInfo)
            ' Each cmdSelect adds the typed name, and the rows come back in the order the names
            ' were selected.
            f.txtChooseName.Text = "Raichu" : f.cmdSelect.PerformClick()
            f.txtChooseName.Text = "Pikachu" : f.cmdSelect.PerformClick()
            Refresh(f)
            Assert.Equal({"Raichu", "Pikachu"}, Names(f.lvInfo))
            ' Deselecting clears the name filter so it does not narrow the filters that follow.
            f.cmdDeselectAll.PerformClick()

            f.cboBreedA.SelectedItem = "Dragon" : f.cboBreedB.SelectedItem = "Water 1"
            Refresh(f)
            Assert.Equal({"Dragonair", "Dragonite", "Dratini", "Feebas", "Horsea", "Kingdra", "Milotic", "Seadra"}, Names(f.lvInfo))
            ' Index 0 is the no-filter entry, so each combo is reset before the next filter is
            ' tried.
            f.cboBreedA.SelectedIndex = 0 : f.cboBreedB.SelectedIndex = 0
            f.cboExp.SelectedItem = "1,640,000"
            Refresh(f)
            Assert.Equal(12, f.lvInfo.Items.Count)
            f.cboExp.SelectedIndex = 0
            f.cboAbility.SelectedItem = "Thick Fat"
            Refresh(f)
            Assert.Equal(14, f.lvInfo.Items.Count)
            f.cboAbility.SelectedIndex = 0
            f.txtHP.Text = "150"
            Refresh(f)
            Assert.Equal({"Blissey", "Chansey", "Slaking", "Snorlax", "Wailord", "Wobbuffet"}, Names(f.lvInfo))
            f.txtHP.Text = ""

            ' Strength/weakness: Ground cannot touch Flying types and Levitate; 4x on Steel/Rock.
            f.lstStrong.SetItemChecked(f.lstStrong.Items.IndexOf("Ground"), True)
            f.rbfrimm.Checked = True
            Refresh(f)
            Assert.Equal(68, f.lvInfo.Items.Count)
            Assert.Contains("Gengar", Names(f.lvInfo))
            ' rbfr4weak with rbto4weak narrows the same check to rows where Ground does four times
            ' damage.
            f.rbfr4weak.Checked = True : f.rbto4weak.Checked = True
            Refresh(f)
            Assert.Equal({"Aggron", "Aron", "Lairon", "Magcargo", "Magnemite", "Magneton"}, Names(f.lvInfo))
            ' Thick Fat counts: Marill (Water) resists Fire 4x+.
            f.Button1.PerformClick()
            f.lstStrong.SetItemChecked(f.lstStrong.Items.IndexOf("Fire"), True)
            f.rbfr4str.Checked = True : f.rbto4str.Checked = True
            Refresh(f)
            Assert.Contains("Marill", Names(f.lvInfo))
            Assert.DoesNotContain("Dewgong", Names(f.lvInfo))
            f.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub AllInfoMoveFiltersAndTutorBoxes()
        UI.Run(Sub()
            Dim f = UI.OpenMenu(Of AllInfo)(mainForm.miAllInfo)
            f.txtMove.Text = "Softboiled" : f.cmdSelect2.PerformClick()
            Refresh(f)
            Assert.Equal({"Blissey", "Chansey"}, Names(f.lvInfo))
            ' Ticking cbFRLG disables cbMoveOnly and adds tutor learners, taking the two rows to
            ' eight.
            f.cbFRLG.Checked = True
            Assert.False(f.cbMoveOnly.Enabled)
            Refresh(f)
            Assert.Equal(8, f.lvInfo.Items.Count)
            Assert.Contains("Clefairy", Names(f.lvInfo))
            f.cbFRLG.Checked = False
            f.cmdDeselectAll2.PerformClick()

            ' Thunderpunch is an Emerald tutor move only: Gengar learns it no other way.
            f.txtMove.Text = "Thunderpunch" : f.cmdSelect2.PerformClick()
            f.cbFRLG.Checked = True
            Refresh(f)
            Assert.DoesNotContain("Gengar", Names(f.lvInfo))
            f.cbFRLG.Checked = False : f.cbEmerald.Checked = True
            Refresh(f)
            Assert.Contains("Gengar", Names(f.lvInfo))
            f.cbEmerald.Checked = False
            f.cmdDeselectAll2.PerformClick()

            ' Only Learned Moves: above level 1, or from level 1 with Auto/Evolution.
            f.txtMove.Text = "Vine Whip" : f.cmdSelect2.PerformClick()
            f.cbMoveOnly.Checked = True
            ' The boxes lock each other out: cbMoveOnly disables both tutor boxes.
            Assert.False(f.cbFRLG.Enabled Or f.cbEmerald.Enabled)
            Refresh(f)
            Assert.Equal({"Bulbasaur", "Ivysaur", "Tangela"}, Names(f.lvInfo))
            f.cbAuto.Checked = True
            Refresh(f)
            Assert.Equal({"Bellsprout", "Bulbasaur", "Ivysaur", "Tangela", "Venusaur", "Victreebel", "Weepinbell"}, Names(f.lvInfo))
            ' Every selected move must be known: Vine Whip and Razor Leaf (egg move too).
            f.cbMoveOnly.Checked = False
            Assert.False(f.cbAuto.Checked)
            f.txtMove.Text = "Razor Leaf" : f.cmdSelect2.PerformClick()
            Refresh(f)
            Assert.Equal({"Bellsprout", "Bulbasaur", "Chikorita", "Ivysaur", "Venusaur", "Victreebel", "Weepinbell"}, Names(f.lvInfo))
            f.Close()
        End Sub)
    End Sub

    ' Answers each question as reply(q) says: "right", "wrong" or "time"; returns the messages.
    Private Function TakeQuiz(f As TakeIt, name As String, reply As Func(Of Integer, String)) As List(Of String)
        ' Collects the messages from Begin and from each answer; each question must be the only
        ' Question control at the time, and the timer is stopped so only the test drives its
        ' ticks.
        Dim texts As New List(Of String)
        f.txtName.Text = name
        texts.AddRange(UI.Answer(AddressOf f.cmdBegin.PerformClick))
        ' OnTick is protected, so reflection raises Tick as the running timer would; ten calls run
        ' a question's time out.
        Dim onTick = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        For q As Integer = 1 To 10
            Dim question = f.Controls.OfType(Of Question)().Single()
            Assert.Equal(question.Height, question.GetHeight)
            Dim choices = question.Controls.OfType(Of RadioButton)().ToList()
            Assert.Equal(5, choices.Count)
            Assert.StartsWith(q & ". ", question.Controls.OfType(Of Label)().First().Text)
            ' Exactly one of the five choices equals GetAnswer, so "right" and "wrong" can each
            ' pick a choice by comparing with it.
            Assert.Single(choices, Function(c) c.Text = question.GetAnswer())
            f.theTimer.Stop()
            Select Case reply(q)
                Case "time"
                    texts.AddRange(UI.Answer(Sub()
                                                 For t As Integer = 1 To 10
                                                     onTick.Invoke(f.theTimer, {EventArgs.Empty})
                                                 Next
                                             End Sub))
                Case "right"
                    choices.First(Function(c) c.Text = question.GetAnswer()).Checked = True
                    texts.AddRange(UI.Answer(AddressOf f.cmdSubmit.PerformClick))
                Case Else
                    choices.First(Function(c) c.Text <> question.GetAnswer()).Checked = True
                    texts.AddRange(UI.Answer(AddressOf f.cmdSubmit.PerformClick))
            End Select
        Next
        Return texts
    End Function

    ' Removes the test's score rows and the stored name again.
    Private Sub ForgetQuiz(name As String)
        ' SetPath is switched before each call because the delete and update act on the current
        ' path, and LoadTable reloads the in-memory table so later checks see the change; the name
        ' goes straight into the WHERE text.
        AccessDatabase.SetPath = AccessDatabase.thePath3
        AccessDatabase.DeleteData("Quiz", "Where [Name] = '" & name & "'")
        LoadTable(tblQuiz, AccessDatabase.thePath3, "Quiz", "Name,Score,Quiz", "")
        AccessDatabase.SetPath = AccessDatabase.thePath4
        ' The row with Index 4 holds the stored quiz name, the same row read as tblMisc.Rows(4).
        AccessDatabase.UpdateData("Misc", New ArrayList From {"[Value]"}, New ArrayList From {"''"}, "Where [Index] = 4")
        LoadTable(tblMisc, AccessDatabase.thePath4, "Misc", "Index,Value", "")
    End Sub

    <Fact>
    Public Sub TakeTheQuizStoresNameAndScore()
        UI.Run(Sub()
            Try
                Dim f = UI.OpenMenu(Of TakeIt)(mainForm.miTakeIt)
                ' Right, wrong, timed out in turn: questions 1, 4, 7 and 10 are right.
                Dim texts = TakeQuiz(f, "Quiz Taker", Function(q) {"right", "wrong", "time"}((q - 1) Mod 3))
                Assert.Equal("Quiz Taker", tblMisc.Rows(4)("Value"))
                Assert.Equal(4, texts.Where(Function(t) t.EndsWith(" is the correct answer!")).Count())
                Assert.Equal(3, texts.Where(Function(t) t.StartsWith("Sorry, the correct answer is ")).Count())
                Assert.Equal(3, texts.Where(Function(t) t = "Sorry, you ran out of time!").Count())
                Assert.Equal("Your final score is 40.  You got 4/10 correct.", texts.Last())
                Dim row = tblQuiz.Select("Name = 'Quiz Taker'").Single()
                ' The Quiz column counts quizzes taken under this name.
                Assert.Equal({"40", "1"}, {CStr(row("Score")), CStr(row("Quiz"))})
                Assert.False(f.cmdSubmit.Enabled)
                ' Finishing the quiz turns the menus back on.
                Assert.True(mainForm.miSearch.Enabled And mainForm.miCalculate.Enabled)
                f.Close()
                ' The stored name is offered next time.
                f = UI.OpenMenu(Of TakeIt)(mainForm.miTakeIt)
                Assert.Equal("Quiz Taker", f.txtName.Text)
                f.Close()
            Finally
                ForgetQuiz("Quiz Taker")
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub QuizAsksForANameAndAnAnswerAndClosingMidQuizFreesTheMenus()
        UI.Run(Sub()
            Try
                Dim f = UI.OpenMenu(Of TakeIt)(mainForm.miTakeIt)
                Assert.Equal({"Please enter a name!"}, UI.Answer(AddressOf f.cmdBegin.PerformClick))
                f.txtName.Text = "Mid Quiz"
                f.cmdBegin.PerformClick()
                f.theTimer.Stop()
                ' Starting a quiz turns these menus off; closing the window mid quiz turns them on
                ' again and stores no score.
                Assert.False(mainForm.miSearch.Enabled Or mainForm.miPokemon.Enabled Or mainForm.miCalculate.Enabled Or mainForm.miOther.Enabled)
                Assert.Equal({"Please select an answer!"}, UI.Answer(AddressOf f.cmdSubmit.PerformClick))
                Dim onTick = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
                ' One tick lowers the shown time to 9.
                onTick.Invoke(f.theTimer, {EventArgs.Empty})
                Assert.Equal("9", f.lblTime.Text)
                f.Close()
                Assert.True(mainForm.miSearch.Enabled And mainForm.miPokemon.Enabled And mainForm.miCalculate.Enabled And mainForm.miOther.Enabled)
                Assert.Empty(tblQuiz.Select("Name = 'Mid Quiz'"))
            Finally
                ForgetQuiz("Mid Quiz")
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub ScoresShowTotalsQuizzesAndPercentAcrossQuizzes()
        UI.Run(Sub()
            Try
                Dim f = UI.OpenMenu(Of TakeIt)(mainForm.miTakeIt)
                ' Seven right and then three right give 70 + 30 = 100 over two quizzes, so one row
                ' with Quiz 2 and 50.0% of the 200 possible.
                TakeQuiz(f, "O'Score", Function(q) If(q <= 7, "right", "wrong"))
                f.Close()
                f = UI.OpenMenu(Of TakeIt)(mainForm.miTakeIt)
                TakeQuiz(f, "O'Score", Function(q) If(q <= 3, "right", "time"))
                f.Close()
                ' A second quiz under the same name adds to the stored row: 100 of 200.
                Dim s = UI.OpenMenu(Of Scores)(mainForm.miScores)
                Dim item = s.lvScores.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "O'Score")
                Assert.Equal({"O'Score", "100", "2", "50.0%"}, Cells(s.lvScores, item.Index))
                s.Close()
            Finally
                ' The apostrophe is doubled here because ForgetQuiz puts the name straight into
                ' the SQL text.
                ForgetQuiz("O''Score")
            End Try
        End Sub)
    End Sub
End Class

