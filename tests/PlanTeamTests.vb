''' <summary>Pokemon > Plan, Your Pokemon and Analyzer, with the dialogs they open.</summary>
Public Class PlanTeamTests

    ''' <summary>
    ''' Runs the action; Select Moves gets the handler (or the moves picked under All, then OK), the
    ''' Save dialog gets type, name and comments (Nothing leaves a field), message boxes get reply.
    ''' </summary>
    Private Function Drive(ByVal action As Action, Optional ByVal moves() As String = Nothing, Optional ByVal save() As String = Nothing,
                           Optional ByVal reply As DialogResult = DialogResult.OK, Optional ByVal choose As Action(Of SelectMoves) = Nothing) As List(Of String)
        ' Collects the text of every message box that appears while the action runs, in the order
        ' they appear. The test asserts on this list.
        Dim texts As New List(Of String)
        ' Shared across every call of the handler below. In the choose branch it limits choose to
        ' the first Select Moves seen. In the Save branch it tells the first visit, which fills
        ' and saves, from a later one, which cancels.
        Dim clicked As Boolean = False
        ' The handler is offered each modal form as it opens. True means the form was dealt with;
        ' False leaves it alone.
        UI.WithModal(Function(f)
                         ' MessageText gives Nothing for forms that are not message boxes. So this
                         ' check comes first, and a message box raised from inside Select Moves or
                         ' Save is answered here.
                         Dim text As String = UI.MessageText(f)
                         If text IsNot Nothing Then
                             ' Setting DialogResult closes the box with the given reply. For
                             ' example, Yes answers the delete confirmation, and the default OK
                             ' dismisses plain notices.
                             texts.Add(text) : f.DialogResult = reply : Return True
                         End If
                         If TypeOf f Is SelectMoves Then
                             Dim s = DirectCast(f, SelectMoves)
                             ' With a choose handler, the test drives the dialog itself and is
                             ' responsible for closing it.
                             If choose IsNot Nothing Then
                                 ' A second Select Moves after the first is not handled, so choose
                                 ' never runs twice in one Drive.
                                 If clicked Then Return False
                                 clicked = True
                                 choose(s)
                                 Return True
                             Else
                                 ' Moves must not be Nothing when choose is absent, or the loop
                                 ' throws. Each name must match a list entry exactly, including
                                 ' its *, ***, # or ** mark.
                                 For Each m In moves
                                     s.lstMoves.SelectedItem = m
                                     s.cmdSelect.PerformClick()
                                 Next
                                 ' OK hands the picked moves back to Plan.
                                 s.cmdOK.PerformClick()
                             End If
                             ' If the dialog is still open after OK, Cancel closes it so the modal
                             ' call can return. This branch is reached only without choose.
                             If Not s.IsDisposed Then s.cmdCancel.PerformClick()
                             Return True
                         End If
                         If TypeOf f Is Save Then
                             Dim s = DirectCast(f, Save)
                             ' After Save was pressed, the dialog can come back while its message
                             ' box is still up. Returning False leaves it until the message has
                             ' been answered.
                             If clicked AndAlso Application.OpenForms.Cast(Of Form).Any(Function(o) UI.MessageText(o) IsNot Nothing) Then Return False
                             ' A later visit, with no message open, means Save refused to close.
                             ' An example is the missing Type or Name. Cancel ends the dialog, so
                             ' Plan receives nothing.
                             If clicked Then s.cmdCancel.PerformClick() : Return True
                             ' Nothing keeps the value the dialog opened with. That is how an edit
                             ' changes only the comments.
                             If save(0) IsNot Nothing Then s.cboType.SelectedItem = save(0)
                             If save(1) IsNot Nothing Then s.txtNamed.Text = save(1)
                             ' Comments are always written, so save must hold three entries.
                             s.txtComments.Text = save(2)
                             clicked = True
                             ' The click is posted rather than made here, so it runs after this
                             ' handler returns, from the dialog's own message loop. Any message
                             ' box it opens then reaches this handler as a new modal form.
                             s.BeginInvoke(New Action(AddressOf s.cmdSave.PerformClick))
                             Return True
                         End If
                         ' Forms of any other kind are not handled here.
                         Return False
                     End Function, action)
        Return texts
    End Function

    ''' <summary>
    ''' Joins all cells of one row with "|". For example, a stats row becomes
    ''' "35|35|55|30|50|40|90|300".
    ''' </summary>
    Private Function Row(ByVal list As ListView, ByVal i As Integer) As String
        Return String.Join("|", list.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
    End Function

    ''' <summary>Opens Plan from the menu with the creature chosen and the four moves picked.</summary>
    Private Function PlanWith(ByVal pokemon As String, ByVal ParamArray moves() As String) As Plan
        ' Opens Plan through its main-menu item and returns the form that item shows.
        Dim plan = UI.OpenMenu(Of Plan)(mainForm.miPlan)
        plan.lstPokemon.SelectedItem = pokemon
        ' With no moves given, Select Moves is never opened, so the caller can drive it some other
        ' way.
        If moves.Length > 0 Then Drive(AddressOf plan.cmdChoose.PerformClick, moves)
        Return plan
    End Function

    ''' <summary>Selects the saved creature by its name in Your Pokemon.</summary>
    Private Function SelectNamed(ByVal list As ListView, ByVal named As String) As ListViewItem
        ' The third column holds the saved name. First throws when no row has that name, which
        ' fails the test.
        Dim item = list.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = named)
        item.Selected = True
        Return item
    End Function

    ''' <summary>Stores a plan row as Plan's Save does (test set-up for the Analyzer team).</summary>
    Private Sub Store(ByVal pokemon As String, ByVal named As String, ByVal moves As String)
        Dim data As New ArrayList
        ' Each text value is wrapped in single quotes for the insert. The order is creature, the
        ' fixed type "Tank", the name, the four comma-separated moves, then "", "Guts", "Hardy"
        ' and "None".
        For Each v In {pokemon, "Tank", named}.Concat(moves.Split(","c)).Concat({"", "Guts", "Hardy", "None"})
            data.Add("'" & v & "'")
        Next
        ' Thirteen numbers follow: 50 first, then twelve zeros, and one quoted empty value closes
        ' the row.
        For i = 1 To 13 : data.Add(If(i = 1, 50, 0)) : Next
        data.Add("''")
        ' The path is pointed at thePath2 before every insert or delete here, so these rows go to
        ' the same database.
        AccessDatabase.SetPath = AccessDatabase.thePath2
        AccessDatabase.InsertData("MyPokemon", data)
    End Sub

    Private Sub Forget(ByVal named As String)
        AccessDatabase.SetPath = AccessDatabase.thePath2
        ' Like with a trailing % removes every row whose name starts with the prefix. The tests
        ' name all their rows with "T6", so one call clears them all.
        AccessDatabase.DeleteData("MyPokemon", "Where Named Like '" & named & "%'")
    End Sub

    <Fact>
    Public Sub PlanShowsTheCreatureAndSavesItsPlanForYourPokemonAndAnalyzer()
        UI.Run(Sub()
                   ' The moves are picked in this order, but the assertions below expect them
                   ' sorted by name.
                   Dim plan = PlanWith("Pikachu", "Thunder", "Thunderbolt*", "Hidden Power*", "Counter***")
                   Try
                       Assert.Equal("Pikachu|25|Electric||1,000,000|0.4 m|6.0 kg|2560", Row(plan.lvBasicData, 0))
                       Assert.Equal("35|35|55|30|50|40|90|300", Row(plan.lvStats, 0))
                       Assert.Equal("Static", plan.cboAbility.Text)
                       Assert.Equal(25, plan.cboPersonality.Items.Count)
                       Assert.Equal("None", plan.cboHoldItem.Text)
                       Assert.NotNull(plan.PictureBox1.Image)
                       ' The four boxes hold the picked moves in alphabetical order, not in the
                       ' order they were picked.
                       Assert.Equal({"Counter***", "Hidden Power*", "Thunder", "Thunderbolt*"}, {plan.txtMove1.Text, plan.txtMove2.Text, plan.txtMove3.Text, plan.txtMove4.Text})
                       ' Include in Chain boxes appear for Hidden Power* and Thunderbolt*. They
                       ' stay hidden for Thunder and Counter***.
                       Assert.Equal({False, True, False, True}, {plan.cbMove1.Visible, plan.cbMove2.Visible, plan.cbMove3.Visible, plan.cbMove4.Visible})
                       ' The chosen type is saved with the plan and shows later as "Hidden Power*
                       ' (Ice)" in Your Pokemon.
                       plan.cboHiddenPower.SelectedItem = "Ice"
                       ' Drive returns exactly one message here, so the first save produces only
                       ' the success notice.
                       Assert.Equal({"Save successful!"}, Drive(AddressOf plan.cmdSave.PerformClick, save:={"Special Sweeper", "T6 Sparky", "fast"}))
                       Dim moves = {plan.txtMove1.Text, plan.txtMove2.Text, plan.txtMove3.Text, plan.txtMove4.Text}
                       ' Reopens Select Moves and cancels it, then checks that the four moves are
                       ' left as they were.
                       Dim cancelChoose = Sub()
                                              Drive(AddressOf plan.cmdChoose.PerformClick, choose:=Sub(s) s.cmdCancel.PerformClick())
                                              Assert.Equal(moves, {plan.txtMove1.Text, plan.txtMove2.Text, plan.txtMove3.Text, plan.txtMove4.Text})
                                          End Sub
                       cancelChoose()
                       ' Single checks that saving the same name again produces exactly one
                       ' message.
                       Assert.Contains("already in the database", Drive(AddressOf plan.cmdSave.PerformClick, save:={"Special Sweeper", "T6 Sparky", "again"}).Single())
                       ' An empty name gives this message and keeps the dialog open. Drive's
                       ' second visit then cancels it.
                       Assert.Equal({"Please provide both the Type and Name!"}, Drive(AddressOf plan.cmdSave.PerformClick, save:={"Tank", "", ""}))
                       ' Save was cancelled there, so it handed back no list at all.
                       cancelChoose()

                       ' Each button opens another form on top of Plan. The form is found, checked
                       ' to be a different one, and closed before the next button is tried.
                       For Each b In {plan.cmdBlueshirt, plan.cmdFind, plan.cmdViewStrWeak}
                           b.PerformClick()
                           Dim opened = mainForm.CurrentTopForm
                           Assert.NotSame(plan, opened)
                           opened.Close()
                       Next
                       plan.Close()

                       Dim yours = UI.OpenMenu(Of YourPokemon)(mainForm.miYourPokemon)
                       SelectNamed(yours.lvData, "T6 Sparky")
                       ' The Hidden Power type picked in Plan is shown in brackets after the move.
                       Assert.Equal("Counter***|Hidden Power* (Ice)|Thunder|Thunderbolt*", Row(yours.lvMoves, 0))
                       Assert.Equal("fast", yours.txtComments.Text)
                       yours.Close()
                       Dim analyzer = UI.OpenMenu(Of Analyzer)(mainForm.miAnalyzer)
                       ' The creature has to be moved into the selected list before Analyze has
                       ' anything to work on.
                       SelectNamed(analyzer.lvData, "T6 Sparky")
                       analyzer.cmdSelect.PerformClick()
                       analyzer.cmdAnalyze.PerformClick()
                       Assert.StartsWith("Pikachu (Special Sweeper) - ""T6 Sparky"" @ None", analyzer.txtAnalysis.Text)
                       ' Pikachu alone shows a single Electric weakness, Ground, counted once.
                       Assert.Equal({"Ground (1)"}, analyzer.lst2xW.Items.Cast(Of String))
                       analyzer.Close()
                   Finally
                       Forget("T6")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectMovesFiltersMarksAndTheFourMoveLimit()
        UI.Run(Sub()
                   ' No moves are given, so the Select Moves dialog is driven entirely by the
                   ' handler below.
                   Dim plan = PlanWith("Pikachu")
                   Dim lists As New Dictionary(Of String, String())
                   Dim levels As New List(Of String)
                   Dim texts = Drive(AddressOf plan.cmdChoose.PerformClick, choose:=Sub(s)
                       ' Each filter button is checked in turn, and the list it shows is stored
                       ' under the button's caption.
                       For Each rb In {s.rbLeraned, s.rbTMHM, s.rbEgg, s.rbRS, s.rbFRLG, s.rbEmerald, s.rbEvo, s.rbAll}
                           rb.Checked = True
                           lists(rb.Text) = s.lstMoves.Items.Cast(Of String).ToArray()
                       Next
                       For Each m In {"Thunder", "Thunderbolt*", "Counter***", "Thunder Wave#"}
                           s.lstMoves.SelectedItem = m
                           ' The two level boxes are read after selecting each move and before
                           ' adding it, so each entry shows where that move comes from.
                           levels.Add(s.txtLevel.Text & "/" & s.txtRGLevel.Text)
                           s.cmdSelect.PerformClick()
                           ' A snapshot taken right after Thunder is added, to see which entries
                           ' leave the list.
                           If m = "Thunder" Then lists("After") = s.lstMoves.Items.Cast(Of String).ToArray()
                       Next
                       s.lstMoves.SelectedItem = "Thundershock"
                       levels.Add(s.txtLevel.Text & "/" & s.txtRGLevel.Text)
                       ' A fifth pick shows a message box, so it runs outside this handler.
                       s.BeginInvoke(New Action(Sub()
                                                    s.cmdSelect.PerformClick()
                                                    s.cmdOK.PerformClick()
                                                End Sub))
                   End Sub)
                   ' Learned entries carry no mark.
                   Assert.Equal({"Agility", "Double Team", "Growl", "Light Screen", "Quick Attack", "Slam", "Tail Whip", "Thunder", "Thunder Wave", "Thunderbolt", "Thundershock"}, lists("Learned"))
                   Assert.Equal(22, lists("TMs/HMs").Length)
                   ' Each TM/HM entry ends in a single star.
                   Assert.All(lists("TMs/HMs"), Sub(m) Assert.Matches("^[^*]+\*$", m))
                   Assert.Empty(lists("Egg Moves"))
                   Assert.Empty(lists("R/S Tutor"))
                   Assert.Equal(9, lists("FR/LG Tutor").Length)
                   Assert.All(lists("FR/LG Tutor"), Sub(m) Assert.EndsWith("***", m))
                   Assert.Equal(19, lists("Emerald Tutor").Length)
                   Assert.All(lists("Emerald Tutor"), Sub(m) Assert.EndsWith("#", m))
                   Assert.Equal({"Growl", "Thundershock"}, lists("Evolution/Auto"))
                   ' 61 equals the Learned, TM/HM, FR/LG and Emerald counts added together (11 +
                   ' 22 + 9 + 19). Growl and Thundershock from Evolution/Auto are the same strings
                   ' as two Learned entries.
                   Assert.Equal(61, lists("All").Length)
                   ' Picking Thunder takes only Thunder's other entries; Thunderbolt stays on offer.
                   Assert.Equal({"41/41", "TM 24/TM 24", "FR/LG Move Tutor/FR/LG Move Tutor", "Emerald Move Tutor/Emerald Move Tutor", "1/1"}, levels)
                   ' Only the fifth pick raised a message. The first four were accepted without
                   ' one.
                   Assert.Equal({"You cannot have more than 4 moves!"}, texts)
                   Assert.Contains("Thunderbolt", lists("After"))
                   Assert.Contains("Thunder Wave***", lists("After"))
                   Assert.DoesNotContain("Thunder*", lists("After"))
                   ' 61 entries minus Thunder and Thunder* leaves 59. Names that only begin with
                   ' "Thunder" stay.
                   Assert.Equal(59, lists("After").Length)
                   ' The fifth move was refused, so the four accepted ones are shown sorted.
                   Assert.Equal({"Counter***", "Thunder", "Thunder Wave#", "Thunderbolt*"}, {plan.txtMove1.Text, plan.txtMove2.Text, plan.txtMove3.Text, plan.txtMove4.Text})
                   ' With no Hidden Power among the moves, its type picker stays disabled.
                   Assert.False(plan.cboHiddenPower.Enabled)
                   plan.Close()
               End Sub)
    End Sub

    ''' <summary>Checks the Include in Chain box of the move and returns Find Chain's text.</summary>
    Private Function Chain(ByVal plan As Plan, ByVal box As CheckBox, Optional ByVal smeargle As Boolean = False) As String
        ' Only the ticked move is searched for a chain.
        box.Checked = True
        plan.cmdFindChain.PerformClick()
        ' Child returns the Find Chain form that the button has just opened.
        Dim found = UI.Child(Of FindChain)()
        ' Ticking Smeargle does not refresh the result, so Find is pressed again.
        If smeargle Then found.cbSmeargle.Checked = True : found.cmdFind.PerformClick()
        Dim text As String = found.txtChain.Text
        found.Close()
        Return text
    End Function

    <Fact>
    Public Sub FindChainListsPartnersButNotTheCreaturesOwnFamilyOrSmeargle()
        UI.Run(Sub()
                   ' Monster partners learning Earthquake by level: Rhyhorn, Rhydon, Marshtomp,
                   ' Swampert; Pupitar and Tyranitar are Larvitar's own family.
                   Dim plan = PlanWith("Larvitar", "Earthquake*", "Bite", "Leer", "Crunch")
                   ' The chain text has one partner per line. Trimming and turning line breaks
                   ' into "|" lets the whole list be compared as one string.
                   Assert.Equal("Rhyhorn -> Larvitar|Rhydon -> Larvitar|Marshtomp -> Larvitar|Swampert -> Larvitar", Chain(plan, plan.cbMove3).Trim().Replace(vbCrLf, "|"))
                   plan.Close()
                   ' Water 2 partners learning Flail by level, Luvdisc (370) among them.
                   plan = PlanWith("Qwilfish", "Flail**", "Tackle", "Spikes", "Harden")
                   Dim expected = "Goldeen -> Qwilfish|Seaking -> Qwilfish|Magikarp -> Qwilfish|Chinchou -> Qwilfish|Lanturn -> Qwilfish|Luvdisc -> Qwilfish"
                   Assert.Equal(expected, Chain(plan, plan.cbMove1).Trim().Replace(vbCrLf, "|"))
                   ' The same list comes back with Smeargle ticked, so Smeargle adds no partner
                   ' for Flail.
                   Assert.Equal(expected, Chain(plan, plan.cbMove1, True).Trim().Replace(vbCrLf, "|"))
                   plan.Close()
                   ' Ivysaur sorts after Bulbasaur and is found by its "(from Bulbasaur)" ending.
                   plan = PlanWith("Bulbasaur", "Solarbeam*", "Tackle", "Growl", "Vine Whip")
                   Dim text = Chain(plan, plan.cbMove2)
                   ' Chikorita is found from outside the family, while neither of Bulbasaur's
                   ' evolutions appears.
                   Assert.Contains("Chikorita -> Bulbasaur", text)
                   Assert.DoesNotContain("Ivysaur", text)
                   Assert.DoesNotContain("Venusaur", text)
                   plan.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MoveSuggestionListsMovesForEachRole()
        UI.Run(Sub()
                   Dim plan = PlanWith("Vulpix")
                   plan.cmdMoveSuggest.PerformClick()
                   Dim ms = UI.Child(Of MoveSuggestion)()
                   ' Each role chosen rewrites the results box, so every assertion checks only the
                   ' latest role.
                   ms.cboSelect.SelectedItem = "Annoyer"
                   Assert.Contains("Imprison (Psychic)", ms.txtResults.Text)
                   Assert.Contains("Confuse Ray (Ghost)", ms.txtResults.Text)
                   ms.cboSelect.SelectedItem = "Physical Sweeper"
                   ' For a physical role, the text reports a base attack below 85 instead of
                   ' listing moves.
                   Assert.Contains("Vulpix's base attack is less than 85", ms.txtResults.Text)
                   ms.cboSelect.SelectedItem = "Special Sweeper"
                   ' Special Sweeper lists moves with their type and a figure given in AP.
                   Assert.Contains("Flamethrower (Fire)   95 AP", ms.txtResults.Text)
                   Assert.DoesNotContain("Quick Attack", ms.txtResults.Text)
                   ms.Close()
                   plan.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub YourPokemonSetsIVsTracksEVsEditsAndDeletes()
        UI.Run(Sub()
                   Try
                       Dim plan = PlanWith("Larvitar", "Earthquake*", "Bite", "Leer", "Crunch")
                       ' The nature is picked by its ending, because the entry's text before the
                       ' arrow is not fixed here.
                       plan.cboPersonality.SelectedItem = plan.cboPersonality.Items.Cast(Of String).First(Function(p) p.EndsWith("-> Adamant"))
                       Drive(AddressOf plan.cmdSave.PerformClick, save:={"Physical Sweeper", "T6 Rocky", "first"})
                       plan.Close()
                       Dim yours = UI.OpenMenu(Of YourPokemon)(mainForm.miYourPokemon)
                       SelectNamed(yours.lvData, "T6 Rocky")
                       yours.cmdSetIV.PerformClick()
                       Dim ivs = UI.Child(Of SetIVs)()
                       ivs.txtLevel.Text = "35" : ivs.txtHP.Text = "10" : ivs.txtAttack.Text = "20" : ivs.txtDefense.Text = "5"
                       ivs.txtSpeed.Text = "0" : ivs.txtSpecialA.Text = "15" : ivs.txtSpecialD.Text = "31"
                       ' The update message comes from the IV form's Save, not from Your Pokemon.
                       Assert.Equal({"Update successful!"}, Drive(AddressOf ivs.cmdSave.PerformClick))
                       ' Larvitar 50/64/50/45/50/41, level 35, Adamant: HP 110*35/100=38+45=83,
                       ' Att (51+5)*1.1=61, Def 36+5=41, SpA (36+5)*0.9=36, SpD 45+5=50, Spd 28+5=33.
                       yours = UI.Child(Of YourPokemon)()
                       ' The cells are HP, HP again, Attack, Defense, Special Attack, Special
                       ' Defense and Speed, then the total. The total counts HP once:
                       ' 83+61+41+36+50+33 = 304.
                       Assert.Equal("83|83|61|41|36|50|33|304", Row(yours.lvStats, 0))

                       yours.cmdTrack.PerformClick()
                       Dim evs = UI.Child(Of TrackEVs)()
                       ' A box over 255 is set back to 255, and the total follows it.
                       Assert.Equal({"No more than 255 EVs can be assigned to each stat!"}, Drive(Sub() evs.txtEVSpeed.Text = "300"))
                       Assert.Equal({"255", "255"}, {evs.txtEVSpeed.Text, evs.txtEVTotal.Text})
                       evs.txtEVSpeed.Text = "0"
                       evs.txtEVAtt.Text = "250" : evs.txtEVHP.Text = "200"
                       evs.lstPokemon.SelectedItem = "Machoke" : evs.cbBoth.Checked = True
                       ' Adding for Machoke with Both ticked is refused with the per-stat limit
                       ' message.
                       Assert.Equal({"No more than 255 EVs can be assigned to each stat!"}, Drive(AddressOf evs.cmdAdd.PerformClick))
                       evs.txtEVHP.Text = "255"
                       evs.lstPokemon.SelectedItem = "Pikachu"
                       ' With HP at 255 and Attack at 255 the total is 510, so adding for Pikachu
                       ' is refused.
                       Assert.Equal({"You can no longer get any EVs because you have reached the max of 510!"}, Drive(AddressOf evs.cmdAdd.PerformClick))
                       ' The refused add leaves every box unchanged.
                       Assert.Equal({"255", "255", "0"}, {evs.txtEVHP.Text, evs.txtEVAtt.Text, evs.txtEVSpeed.Text})
                       Assert.Equal("510", evs.txtEVTotal.Text)
                       evs.cmdDone.PerformClick()
                       ' 255 HP EVs add 63 * 35 / 100 = 22 (HP 105); 255 Att EVs add 22 (Att (73+5)*1.1=85).
                       yours = UI.Child(Of YourPokemon)()
                       ' 105+85+41+36+50+33 = 350, matching the total cell.
                       Assert.Equal("105|105|85|41|36|50|33|350", Row(yours.lvStats, 0))

                       yours.cmdEdit.PerformClick()
                       ' Edit opens Plan with the saved creature locked, so only its other fields
                       ' can change.
                       plan = UI.Child(Of Plan)()
                       Assert.False(plan.lstPokemon.Enabled)
                       ' Bite is first because the saved moves come back sorted.
                       Assert.Equal("Bite", plan.txtMove1.Text)
                       Assert.EndsWith("-> Adamant", plan.cboPersonality.Text)
                       ' Type and name are left as loaded, so only the comments change and the
                       ' save is reported as an update.
                       Assert.Equal({"Update successful!"}, Drive(AddressOf plan.cmdSave.PerformClick, save:={Nothing, Nothing, "second"}))
                       yours = UI.Child(Of YourPokemon)()
                       Assert.Equal("second", yours.txtComments.Text)
                       ' The stats from the IVs and EVs survive the edit unchanged.
                       Assert.Equal("105|105|85|41|36|50|33|350", Row(yours.lvStats, 0))

                       ' Yes answers the confirmation, so both the question and the result notice
                       ' are captured.
                       Dim asked = Drive(AddressOf yours.cmdDelete.PerformClick, reply:=DialogResult.Yes)
                       Assert.Equal({"Are you sure you want to delete " & vbCrLf & "Larvitar - Physical Sweeper - T6 Rocky?", "Delete successful!"}, asked)
                       Assert.DoesNotContain(yours.lvData.Items.Cast(Of ListViewItem), Function(i) i.SubItems(2).Text = "T6 Rocky")
                       yours.Close()
                   Finally
                       Forget("T6")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AnalyzerTakesSixAtMostAndHonoursDoNotInclude()
        UI.Run(Sub()
                   Try
                       ' Seven rows are written straight to the table, without using Plan. Five of
                       ' them share one moveset.
                       Store("Larvitar", "T6 A", "Earthquake*,Bite,Rock Slide,Leer")
                       Store("Pikachu", "T6 B", "Thunderbolt,Growl,Thunder Wave,Quick Attack")
                       For i = 3 To 7 : Store("Pikachu", "T6 X" & i, "Thunder,Growl,Slam,Agility") : Next
                       Dim an = UI.OpenMenu(Of Analyzer)(mainForm.miAnalyzer)
                       ' Analyzing with nothing selected gives a message instead of a result.
                       Assert.Equal({"You must select at least one Pokemon in order to analyze!"}, Drive(AddressOf an.cmdAnalyze.PerformClick))
                       For Each n In {"T6 A", "T6 B", "T6 X3", "T6 X4", "T6 X5", "T6 X6"}
                           SelectNamed(an.lvData, n) : an.cmdSelect.PerformClick()
                       Next
                       SelectNamed(an.lvData, "T6 X7")
                       ' The seventh selection is refused once six are chosen.
                       Assert.Equal({"You may only analyze up to 6 Pokemon total!"}, Drive(AddressOf an.cmdSelect.PerformClick))
                       ' Removing from the highest index down keeps the positions of the rows
                       ' still to be removed. Only T6 A and T6 B are left.
                       For i = 5 To 2 Step -1
                           an.lvSelected.Items(i).Selected = True : an.cmdDeselect.PerformClick()
                       Next
                       Assert.Equal(2, an.lvSelected.Items.Count)
                       an.cmdAnalyze.PerformClick()
                       ' Rock/Ground and Electric, by the type chart.
                       Dim boxes = Function(l As ListBox) String.Join(",", l.Items.Cast(Of String))
                       ' Water and Grass each hit Rock/Ground four times over, and only one of the
                       ' two has that typing.
                       Assert.Equal("Water (1),Grass (1)", boxes(an.lst4xW))
                       ' Ground counts 2 because it is super effective on both Rock/Ground and
                       ' Electric.
                       Assert.Equal("Ice (1),Fighting (1),Ground (2),Steel (1)", boxes(an.lst2xW))
                       Assert.Equal("Normal (1),Fire (1),Electric (1),Flying (2),Rock (1),Steel (1)", boxes(an.lst2xS))
                       Assert.Equal("Poison (1)", boxes(an.lst4xS))
                       ' Ground's Electric immunity makes Electric the one immune entry.
                       Assert.Equal("Electric (1)", boxes(an.lstImmune))
                       Assert.Contains("Effective vs. Bug, Electric, Fire, Flying, Ghost, Ice, Poison, Psychic, Rock, Steel", an.txtAnalysis.Text)
                       Assert.Contains("Effective vs. Flying, Water", an.txtAnalysis.Text)
                       Assert.Contains("(Tank) - ""T6 A""", an.txtAnalysis.Text)
                       ' These two boxes drop the effectiveness lines and the role in brackets
                       ' from the text.
                       an.cbEffect.Checked = True : an.cbTypeName.Checked = True
                       an.cmdAnalyze.PerformClick()
                       Assert.DoesNotContain("Effective vs.", an.txtAnalysis.Text)
                       Assert.DoesNotContain("(Tank)", an.txtAnalysis.Text)
                       ' The text starts with the None and Guts written by Store. The zero effort
                       ' values give "No EVs Assigned".
                       Assert.StartsWith("Larvitar @ None" & vbCrLf & "Guts" & vbCrLf & "No EVs Assigned", an.txtAnalysis.Text)
                       an.Close()
                   Finally
                       ' Runs even when an assertion fails, so later runs start without these
                       ' rows.
                       Forget("T6")
                   End Try
               End Sub)
    End Sub
End Class
