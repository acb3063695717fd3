''' <summary>
''' The calculators (Stats, IVs, Hidden Power, Catch Rate, Experience, Secret Base/Union Room
''' Avatar), the charts (Str/Weak, Graphical Str/Weak, Experience Chart) and the searches
''' (Abilities, Pokemon EVs, Pokemon Locations), each opened from its menu. The expected figures
''' are worked out by hand from the Generation 3 formulas.
''' </summary>
Public Class CalculatorChartTests

    ''' <summary>The shown columns of each row (the hidden first column left out), rows split by /.</summary>
    Private Function Shown(ByVal lv As ListView, Optional ByVal first As Integer = 1) As String
        Return String.Join("/", lv.Items.Cast(Of ListViewItem).Select(Function(it) String.Join(",", it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(first).Select(Function(s) s.Text))))
    End Function

    Private Function Names(ByVal list As ListBox) As String
        Return String.Join(",", list.Items.Cast(Of Object))
    End Function

    ''' <summary>Types the comma-separated values into the boxes, in order.</summary>
    Private Sub SetAll(ByVal boxes As TextBox(), ByVal values As String)
        Dim v() As String = values.Split(","c)
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = v(i)
        Next
    End Sub

    ' Order of the boxes: HP, Attack, Defense, Sp. Att, Sp. Def, Speed (as the list views show).
    Private Function IVBoxes(ByVal f As Stats) As TextBox()
        Return {f.txtHP, f.txtAttack, f.txtDefense, f.txtSpecialA, f.txtSpecialD, f.txtSpeed}
    End Function
    Private Function IVBoxes(ByVal f As IV) As TextBox()
        Return {f.txtHP, f.txtAttack, f.txtDefense, f.txtSpecialA, f.txtSpecialD, f.txtSpeed}
    End Function
    Private Function IVBoxes(ByVal f As HiddenPower) As TextBox()
        Return {f.txtHP, f.txtAttack, f.txtDefense, f.txtSpecialA, f.txtSpecialD, f.txtSpeed}
    End Function
    Private Function EVBoxes(ByVal f As Stats) As TextBox()
        Return {f.txtEVHP, f.txtEVAtt, f.txtEVDef, f.txtEVSpA, f.txtEVSpD, f.txtEVSpeed}
    End Function

    <Fact>
    Public Sub StatsFromBaseStatsAndTheirHiddenPower()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of Stats)(mainForm.miStats)
                   ' Bulbasaur 45/49/49/65/65/45, L50, IVs 31, no EVs, Adamant (Att x1.1, SpA x0.9):
                   ' HP 121*50/100=60 +60 = 120; Att (64+5)*1.1 = 75.9 -> 75; SpA (80+5)*0.9 -> 76.
                   SetAll({f.txtChooseName, f.txtPersonality, f.txtLevel}, "Bulbasaur,Adamant,50")
                   SetAll(IVBoxes(f), "31,31,31,31,31,31")
                   f.cmdCalculate.PerformClick()
                   Assert.Equal("45,49,49,65,65,45,318", Shown(f.lvBaseStats))
                   Assert.Equal("120,75,69,76,85,65,490", Shown(f.lvStats))
                   ' All IVs odd with the second bit set: Dark, 70.
                   f.cmdHiddenPower.PerformClick()
                   Dim hp = CType(mainForm.CurrentTopForm, HiddenPower)
                   Assert.Equal("Dark,70", Shown(hp.lvHP, 0))
                   hp.Close()

                   ' Gengar 60/65/60/130/75/110, L50, IVs 31, 252 SpA and Speed EVs, Timid (Spd x1.1,
                   ' Att x0.9): HP 151*50/100=75 +60 = 135; SpA 354/2+5 = 182; Spd 162*1.1 -> 178.
                   SetAll({f.txtChooseName, f.txtPersonality, f.txtLevel}, "Gengar,Timid,50")
                   SetAll(EVBoxes(f), "0,0,0,252,0,252")
                   Assert.Equal("504", f.txtEVTotal.Text)
                   f.cmdCalculate.PerformClick()
                   Assert.Equal("135,76,80,182,95,178,746", Shown(f.lvStats))
                   ' Clear empties the level, IV and EV boxes and keeps the two search boxes.
                   f.cmdClear.PerformClick()
                   Assert.All(IVBoxes(f).Concat(EVBoxes(f)).Concat({f.txtLevel}), Sub(b) Assert.Equal("", b.Text))
                   Assert.Equal({"Gengar", "Timid"}, {f.txtChooseName.Text, f.txtPersonality.Text})
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StatsRefusesBadIVsEVsAndAMissingLevel()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of Stats)(mainForm.miStats)
                   SetAll({f.txtChooseName, f.txtPersonality, f.txtLevel}, "Bulbasaur,Hardy,")
                   SetAll(IVBoxes(f), "31,31,31,31,31,31")
                   Assert.Equal({"Please enter a level!"}, UI.Answer(AddressOf f.cmdCalculate.PerformClick))
                   Assert.Equal(0, f.lvStats.Items.Count)
                   f.txtLevel.Text = "150"
                   Assert.Equal("100", f.txtLevel.Text)

                   Assert.Equal({"IV cannot be greater than 31!"}, UI.Answer(Sub() f.txtSpeed.Text = "32"))
                   Assert.False(f.cmdCalculate.Enabled)
                   f.txtSpeed.Text = ""
                   Assert.True(f.cmdCalculate.Enabled)
                   Assert.Equal({"Please provide all IVs!"}, UI.Answer(AddressOf f.cmdCalculate.PerformClick))
                   f.txtSpeed.Text = "31"

                   Assert.Equal({"No more than 255 EVs can be assigned to each stat!"}, UI.Answer(Sub() f.txtEVHP.Text = "256"))
                   Assert.False(f.cmdCalculate.Enabled)
                   f.txtEVHP.Text = "255"
                   f.txtEVAtt.Text = "255"
                   Assert.Equal({"Total EV points cannot exceed 510!"}, UI.Answer(Sub() f.txtEVDef.Text = "1"))
                   Assert.False(f.cmdCalculate.Enabled)
                   Assert.Equal("511", f.txtEVTotal.Text)
                   f.txtEVDef.Text = ""
                   Assert.True(f.cmdCalculate.Enabled)
                   ' L100, HP EV 255 counts 63: 90+31+63 +110 = 294.
                   f.cmdCalculate.PerformClick()
                   Assert.StartsWith("294,", Shown(f.lvStats))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub IVRangesFromStatsAndTheirHiddenPower()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of IV)(mainForm.miIV)
                   ' The Bulbasaur of the Stats test: each stat comes from IV 30 or 31.
                   SetAll({f.txtChooseName, f.txtPersonality, f.txtLevel}, "Bulbasaur,Adamant,50")
                   SetAll(IVBoxes(f), "120,75,69,76,85,65")
                   f.cmdCalculate.PerformClick()
                   Assert.Equal("30 ~ 31,30 ~ 31,30 ~ 31,30 ~ 31,30 ~ 31,30 ~ 31,30.0 ~ 31.0", Shown(f.lvIV))
                   ' Gengar L37 Modest with IVs 20/9/14/25/3/17 has 98/50/54/121/61/92. HP: IV 18
                   ' gives 138*37/100 = 51 +47 = 98, IV 17 gives 50; Speed: IV 16 gives 236*37/100 = 87
                   ' +5 = 92, IV 15 gives 86 and IV 18 gives 88.
                   SetAll({f.txtChooseName, f.txtPersonality, f.txtLevel}, "Gengar,Modest,37")
                   SetAll(IVBoxes(f), "98,50,54,121,61,92")
                   f.cmdCalculate.PerformClick()
                   Assert.Equal("18 ~ 20,8 ~ 10,13 ~ 15,24 ~ 26,2 ~ 4,16 ~ 17,13.5 ~ 15.3", Shown(f.lvIV))
                   Assert.Equal("60,65,60,130,75,110,500", Shown(f.lvStats))
                   ' Hidden Power of the lowest IVs 18/8/13/24/2/16: only Defense is odd -> 4*15/63 = 0,
                   ' Fighting; second bits of HP and Sp. Def -> 33*40/63 + 30 = 50.
                   f.cmdHiddenPower.PerformClick()
                   Dim hp = CType(mainForm.CurrentTopForm, HiddenPower)
                   Assert.Equal("Fighting,50", Shown(hp.lvHP, 0))
                   hp.Close()
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub IVsStopAtZeroAndRejectStatsNoIVGives()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of IV)(mainForm.miIV)
                   SetAll({f.txtChooseName, f.txtPersonality, f.txtLevel}, "Gengar,Hardy,")
                   SetAll(IVBoxes(f), "22,9,11,20,12,16")
                   Assert.Equal({"Please enter a level!"}, UI.Answer(AddressOf f.cmdCalculate.PerformClick))
                   f.txtLevel.Text = "5"
                   f.txtAttack.Text = "0"
                   Assert.Equal({"No stats can be 0!"}, UI.Answer(AddressOf f.cmdCalculate.PerformClick))
                   ' Gengar L5, HP 99 Att 12 Def 11 SpA 19 SpD 12 Spd 5. SpD: (150 + IV)*5/100 = 7
                   ' for IV 0 to 9, so 0 ~ 9, not below 0; SpA 19 needs 280 -> 20 ~ 31. HP 99 is out
                   ' of reach and Speed 5 below (220*5/100 + 5 = 16): both Invalid, left out of Avg.
                   SetAll(IVBoxes(f), "99,12,11,19,12,5")
                   f.cmdCalculate.PerformClick()
                   Assert.Equal("Invalid,10 ~ 29,0 ~ 19,20 ~ 31,0 ~ 9,Invalid,7.5 ~ 22.0", Shown(f.lvIV))
                   Assert.False(f.cmdHiddenPower.Enabled)
                   f.txtEVHP.Text = "255"
                   f.txtEVSpA.Text = "255"
                   Assert.Equal({"Total EV points cannot exceed 510!"}, UI.Answer(Sub() f.txtEVSpeed.Text = "1"))
                   Assert.False(f.cmdCalculate.Enabled)
                   f.cmdClear.PerformClick()
                   Assert.Equal("0", f.txtEVTotal.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub HiddenPowerTypeAndPowerFromSixIVs()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of HiddenPower)(mainForm.miHiddenPower)
                   ' All odd but Sp. Att: 1+2+4+8(Spd)+32 = 47, 47*15/63 = 11 Electric; all second bits: 70.
                   SetAll(IVBoxes(f), "31,31,31,30,31,31")
                   f.cmdCalculate.PerformClick()
                   Assert.Equal("Electric,70", Shown(f.lvHP, 0))
                   ' 3/6/9/12/15/18: odd HP, Def, SpD -> 37*15/63 = 8 Fire; second bits of HP, Att,
                   ' Spd, SpD -> 1+2+8+32 = 43, 43*40/63 + 30 = 57.
                   SetAll(IVBoxes(f), "3,6,9,12,15,18")
                   f.cmdCalculate.PerformClick()
                   Assert.Equal("Fire,57", Shown(f.lvHP, 0))
                   Assert.Equal({"IV cannot be greater than 31!"}, UI.Answer(Sub() f.txtHP.Text = "32"))
                   Assert.False(f.cmdCalculate.Enabled)
                   f.txtHP.Text = ""
                   Assert.Equal({"Please provide all IVs!"}, UI.Answer(AddressOf f.cmdCalculate.PerformClick))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Moves the level slider as the user drags it.</summary>
    Private Sub Slide(ByVal f As CatchRate, ByVal level As Integer)
        f.tbLevel.Value = level
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.tbLevel, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CatchRateByBallStatusAndHP()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of CatchRate)(mainForm.miCatchRate)
                   f.txtChooseName.Text = "Bulbasaur"
                   Slide(f, 50)
                   ' Max HP with IV 15: 105*50/100 = 52 +60 = 112. Full HP, Poke Ball, rate 45:
                   ' a = (336-224)*45/336 = 15, about 15/255 = 6%.
                   Assert.Equal("112", f.txtMax.Text)
                   Assert.Equal({"Please specify the current HP!"}, UI.Answer(AddressOf f.cmdCalc.PerformClick))
                   f.txtCurrent.Text = "112"
                   f.cmdCalc.PerformClick()
                   Assert.Equal("~6% Chance of Catching", f.Label2.Text)
                   ' 1 HP, Ultra Ball, asleep (x2): a = 334*90/336*2 = 179, about 70%.
                   f.txtCurrent.Text = "1"
                   f.cboBall.SelectedItem = "Ultra Ball"
                   f.cbostatus.SelectedItem = "Asleep"
                   f.cmdCalc.PerformClick()
                   Assert.Equal("~70% Chance of Catching", f.Label2.Text)

                   ' Magikarp (rate 255) L20: max HP 55*20/100 = 11 +30 = 41. Full HP, Great Ball,
                   ' paralysed: a = 85*1.5*1.5 = 191, about 75%; Ultra Ball and asleep pass 255.
                   f.txtChooseName.Text = "Magikarp"
                   Slide(f, 20)
                   Assert.Equal("41", f.txtMax.Text)
                   f.txtCurrent.Text = "41"
                   f.cboBall.SelectedItem = "Great Ball"
                   f.cbostatus.SelectedItem = "Paralyzed"
                   f.cmdCalc.PerformClick()
                   Assert.Equal("~75% Chance of Catching", f.Label2.Text)
                   f.cboBall.SelectedItem = "Ultra Ball"
                   f.cbostatus.SelectedItem = "Asleep"
                   f.cmdCalc.PerformClick()
                   Assert.Equal("~100% Chance of Catching", f.Label2.Text)
                   f.cboBall.SelectedItem = "Timer Ball"
                   Assert.Equal({"Please specify the Turn #!"}, UI.Answer(AddressOf f.cmdCalc.PerformClick))
                   ' More than the max HP is refused.
                   f.txtCurrent.Text = "42"
                   Assert.Equal({"The current HP cannot be more than the max HP!"}, UI.Answer(AddressOf f.cmdCalc.PerformClick))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExperienceForBeatingACreature()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of Experience)(mainForm.miExperience)
                   Assert.False(f.cmdCalc.Enabled)
                   ' Bulbasaur base 64 at L10: 640/7 = 91; from a trainer 91*1.5 = 136; with a
                   ' Lucky Egg too 136*1.5 = 204.
                   f.txtChooseName.Text = "Bulbasaur"
                   f.txtLevel.Text = "10"
                   f.cmdCalc.PerformClick()
                   Assert.Equal("You will get 91 experience points!", f.lblCalc.Text)
                   f.cbtrain.Checked = True
                   f.cmdCalc.PerformClick()
                   Assert.Equal("You will get 136 experience points!", f.lblCalc.Text)
                   f.cbegg.Checked = True
                   f.cmdCalc.PerformClick()
                   Assert.Equal("You will get 204 experience points!", f.lblCalc.Text)
                   ' Gengar base 225 at L40, trainer, traded: 9000/7 = 1285, 1927, 2890.
                   f.cbegg.Checked = False
                   f.cbpoke.Checked = True
                   f.txtChooseName.Text = "Gengar"
                   f.txtLevel.Text = "40"
                   f.cmdCalc.PerformClick()
                   Assert.Equal("You will get 2890 experience points!", f.lblCalc.Text)
                   f.txtLevel.Text = "0"
                   Assert.Equal("1", f.txtLevel.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SecretBaseAndUnionRoomAvatarsFromTrainerID()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of SecretBaseAvatar)(mainForm.miBaseAvatar)
                   Assert.False(f.cmdCompute.Enabled)
                   ' 12345: low byte 57, 57 Mod 5 = 2; 12345 Mod 8 = 1.
                   f.txtID.Text = "12345"
                   f.cmdCompute.PerformClick()
                   Assert.Equal("Rich Boy", f.txtSecretBase.Text)
                   Assert.Equal("Black Belt", f.txtUnionRoom.Text)
                   ' 54321: low byte 49, 49 Mod 5 = 4; 54321 Mod 8 = 1.
                   f.cboGender.SelectedIndex = 1
                   f.txtID.Text = "54321"
                   f.cmdCompute.PerformClick()
                   Assert.Equal("Cool Trainer", f.txtSecretBase.Text)
                   Assert.Equal("Channeler", f.txtUnionRoom.Text)
                   f.txtID.Text = "99999999999"
                   Assert.Equal({"Please enter a number!"}, UI.Answer(AddressOf f.cmdCompute.PerformClick))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StrWeakChartWithAbilitiesThatChangeWeaknesses()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of StrWeakChart)(mainForm.miStrWeak)
                   ' Shedinja, Bug/Ghost with Wonder Guard: only super-effective types hit it.
                   f.txtChooseName.Text = "Shedinja"
                   Assert.Equal("Dark,Fire,Flying,Ghost,Rock", Names(f.lst2xW))
                   Assert.Equal(12, f.lstImmune.Items.Count)
                   Assert.Equal(0, f.lstNormal.Items.Count)
                   ' Gengar, Ghost/Poison with Levitate: Ground (x2 from Poison) becomes immune.
                   f.txtChooseName.Text = "Gengar"
                   Assert.Equal("Dark,Ghost,Psychic", Names(f.lst2xW))
                   Assert.Equal("Grass", Names(f.lst2xS))
                   Assert.Equal("Bug,Poison", Names(f.lst4xS))
                   Assert.Equal("Fighting,Ground,Normal", Names(f.lstImmune))
                   ' Snorlax, Normal with Thick Fat: Fire and Ice resisted, Fighting x2.
                   f.txtChooseName.Text = "Snorlax"
                   Assert.Equal("Fighting", Names(f.lst2xW))
                   Assert.Equal("Fire,Ice", Names(f.lst2xS))
                   Assert.Equal("Ghost", Names(f.lstImmune))
                   ' Geodude, Rock/Ground: Water and Grass x4.
                   f.txtChooseName.Text = "Geodude"
                   Assert.Equal("Grass,Water", Names(f.lst4xW))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub GraphicalStrWeakChartShowsTheTypeChart()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of GraphStrWeakChart)(mainForm.miGraphStrWeak)
                   Assert.Equal(17, f.lstGraph.Items.Count)
                   ' Columns: Bug,Dark,Dragon,Electric,Fighting,Fire,Flying,Ghost,Grass,Ground,Ice,
                   ' Normal,Poison,Psychic,Rock,Steel,Water. O strong, X weak, # no effect, * physical.
                   Assert.Equal("*Normal,,,,,,,,#,,,,,,,X,X,", Shown(f.lstGraph, 0).Split("/"c)(0))
                   Assert.Equal("Water,,,X,,,O,,,X,O,,,,,O,,X", Shown(f.lstGraph, 0).Split("/"c)(2))
                   Assert.Equal("*Ghost,,X,,,,,,O,,,,#,,O,,X,", Shown(f.lstGraph, 0).Split("/"c)(13))
                   f.cbGrid.Checked = True
                   Assert.True(f.lstGraph.GridLines)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExperienceChartAndTimeEstimates()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of ExpChart)(mainForm.miExpChart)
                   ' Bulbasaur (medium slow): L5 = 6/5*125 - 15*25 + 500 - 140 = 135, L50 = 117360.
                   ' 117225 XP at 79/s = 1484 s (24 min), at 43/s = 2726 s (45 min).
                   f.txtChooseName.Text = "Bulbasaur"
                   f.cboLevel1.SelectedIndex = 4
                   f.cboLevel2.SelectedIndex = 49
                   Assert.Equal("1,059,860", f.txtLvl100.Text)
                   Assert.Equal({"135", "117360", "117225"}, {f.txtLevel1.Text, f.txtLevel2.Text, f.txtDifference.Text})
                   Assert.Equal("0 Hr(s) 24 Min(s)", f.txtelite4R.Text)
                   Assert.Equal("0 Hr(s) 45 Min(s)", f.txtvrr.Text)
                   ' Magikarp (slow): L5 = 5/4*125 = 156, L100 = 1250000; with a Lucky Egg and
                   ' traded, 79*2.25 = 177.75/s gives 7031 s (1 h 57 min); 1000/s gives 20 min.
                   f.txtChooseName.Text = "Magikarp"
                   f.cboLevel2.SelectedIndex = 99
                   f.cbLuckyEgg.Checked = True
                   f.cbTrade.Checked = True
                   f.txtCust.Text = "1000"
                   Assert.Equal("1249844", f.txtDifference.Text)
                   Assert.Equal("1 Hr(s) 57 Min(s)", f.txtelite4R.Text)
                   Assert.Equal("0 Hr(s) 20 Min(s)", f.txtcustr.Text)
                   ' A rate of 0, or one begun with 0, is not used.
                   f.txtCust.Text = "0"
                   Assert.Equal("0 Hr(s) 20 Min(s)", f.txtcustr.Text)
                   f.txtCust.Text = "1000"
                   Assert.False(f.cbExpEgg.Enabled)
                   f.cbLuckyEgg.Checked = False
                   f.cbTrade.Checked = False
                   Assert.Equal("79", f.txtElite4.Text)
                   f.cboLevel2.SelectedIndex = 4
                   Assert.Equal("N/A", f.txtelite4R.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AbilitiesShowTheirDescriptions()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of Ability)(mainForm.MenuItem1)
                   Assert.Equal(76, f.lstAbility.Items.Count)
                   For Each name As String In {"Levitate", "Wonder Guard", "Air Lock", "Thick Fat"}
                       f.txtMove.Text = name
                       Assert.Equal(name, f.lstAbility.SelectedItem)
                       Assert.Equal(tblAbilities.Select("Ability = '" & name & "'")(0)("Description"), f.txtDesc.Text)
                   Next
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PokemonEVsBestSpotsAndFindLocations()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of PokemonEV)(mainForm.miPokemonEV)
                   Assert.False(f.cmdFind.Enabled)
                   ' Columns HP, Att, Def, Sp A, Sp D, Spd: Gengar gives 3 Sp. Att, Zubat 1 Speed.
                   f.txtChooseName.Text = "Gengar"
                   Assert.Equal("Gengar,0,0,0,3,0,0", Shown(f.lvStats, 0))
                   f.txtChooseName.Text = "Zubat"
                   Assert.Equal("Zubat,0,0,0,0,0,1", Shown(f.lvStats, 0))
                   f.cmdSpeed.PerformClick()
                   Assert.Contains("Zubat (1 Speed)", f.txtBest.Text)
                   f.cmdFind.PerformClick()
                   Dim loc = CType(mainForm.CurrentTopForm, PokemonLocations)
                   Assert.Equal("Zubat", loc.lstPokemon.SelectedItem)
                   Assert.Contains("Granite Cave", loc.txtLocation.Text)
                   loc.Close()
                   f.txtChooseName.Text = "Raichu"
                   Assert.Equal("Raichu,0,0,0,0,0,3", Shown(f.lvStats, 0))
                   f.txtChooseName.Text = "Electrode"
                   Assert.Equal("Electrode,0,0,0,0,0,2", Shown(f.lvStats, 0))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PokemonLocationsAndTheirMaps()
        UI.Run(Sub()
                   Dim f = UI.OpenMenu(Of PokemonLocations)(mainForm.miPokemonLocations)
                   f.txtChooseName.Text = "Magikarp"
                   Assert.StartsWith("R/S/E: Route 102", f.txtLocation.Text)
                   f.txtChooseName.Text = "Gengar"
                   Assert.Equal("Evolve Haunter", f.txtLocation.Text)
                   f.cmdRS.PerformClick()
                   Dim rs = mainForm.CurrentTopForm
                   Assert.IsType(Of RSMap)(rs)
                   Assert.True(rs.Visible)
                   f.cmdFRLG.PerformClick()
                   Dim fr = mainForm.CurrentTopForm
                   Assert.IsType(Of FRLGMap)(fr)
                   Assert.True(fr.Visible)
                   rs.Close()
                   fr.Close()
                   f.Close()
               End Sub)
    End Sub
End Class
