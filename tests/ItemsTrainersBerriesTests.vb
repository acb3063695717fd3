''' <summary>
''' Tests of the Items, Trainers and Berries windows, each run inside UI.Run: a window is opened
''' from its main-menu item (then read back as mainForm.CurrentTopForm) or with UI.Open, its
''' controls are set as a user would set them, and the shown text is checked. The berry tests share
''' the MyBerries table: every call to InsertData, DeleteData, SelectData or UpdateData is preceded
''' by SetPath = thePath5. Each berry test deletes its routes in a Finally block, so a failed run
''' leaves no plantings behind. Plant relies on UI.WithModal handing each modal form to a callback
''' while cmdAdd's click is still running.
''' </summary>
Public Class ItemsTrainersBerriesTests

#Region "Items"
    <Fact>
    Public Sub ItemsShowsTheChosenItemsDescriptionAndLocations()
        UI.Run(Sub()
                   ' The cast on the next line fails if the menu item leaves any other form on
                   ' top.
                   mainForm.miItems.PerformClick()
                   Dim items = CType(mainForm.CurrentTopForm, Items)
                   ' A partial name is enough: typing "Everst" selects "Everstone" in the list.
                   items.txtItem.Text = "Everst"
                   Assert.Equal("Everstone", items.lstItems.SelectedItem)
                   Assert.Equal("Held: the holder does not evolve.", items.txtDesc.Text)
                   Assert.Equal("Held by wild Geodude, Graveler", items.txtRS.Text)
                   Assert.Equal("Oak's aide, Route 10", items.txtFL.Text)
                   ' Selecting in the list, not only typing, refreshes all three text boxes.
                   items.lstItems.SelectedItem = "Leftovers"
                   Assert.Equal("Held: restores a little HP each turn.", items.txtDesc.Text)
                   Assert.Equal("Battle Tower prize", items.txtRS.Text)
                   ' An item with no FR/LG location shows an empty box.
                   Assert.Equal("", items.txtFL.Text)
                   items.Close()
               End Sub)
    End Sub

    ''' <summary>The list position is the row number, so each sorted position must show its own row.</summary>
    <Fact>
    Public Sub EveryItemInTheSortedListShowsItsOwnRow()
        UI.Run(Sub()
                   Dim items = UI.Open(Of Items)()
                   ' The list holds as many entries as tblItems has rows, so no row is dropped or
                   ' shown twice.
                   Assert.Equal(tblItems.Rows.Count, items.lstItems.Items.Count)
                   For i As Integer = 0 To items.lstItems.Items.Count - 1
                       items.lstItems.SelectedIndex = i
                       ' Single quotes in the name are doubled so DataTable.Select can parse the
                       ' filter for names containing an apostrophe; the first matching row is
                       ' used.
                       Dim row = tblItems.Select("Item = '" & CStr(items.lstItems.Items(i)).Replace("'", "''") & "'")(0)
                       ' The three fields are joined with "|" and compared at once, so a failure
                       ' shows which part of the row differs.
                       Assert.Equal(row("Description") & "|" & row("RSLoc") & "|" & row("FLLoc"),
                                    items.txtDesc.Text & "|" & items.txtRS.Text & "|" & items.txtFL.Text)
                   Next
                   items.Close()
               End Sub)
    End Sub
#End Region

#Region "Trainers"
    ''' <summary>
    ''' Entries are joined with ";" rather than the "," used by the calculator tests.
    ''' </summary>
    Private Function Names(ByVal list As ListBox) As String
        Return String.Join(";", list.Items.Cast(Of Object))
    End Function

    <Fact>
    Public Sub TrainersByLocationAndByNameInBothGames()
        UI.Run(Sub()
                   mainForm.miTrainer.PerformClick()
                   Dim t = CType(mainForm.CurrentTopForm, Trainers)
                   Assert.Contains("Ever Grande City", t.lstLoc.Items.Cast(Of String))
                   t.lstLoc.SelectedItem = "Ever Grande City"
                   ' Include #s is on when the window opens, so R/S names carry their "#010 - "
                   ' style prefix and are listed in number order.
                   Assert.Equal("#010 - Sidney;#011 - Phoebe;#012 - Glacia;#013 - Drake;#014 - Steven", Names(t.lstName))
                   t.lstName.SelectedItem = "#012 - Glacia"
                   ' txtPoke has three lines joined by vbCrLf: trainer class and name, location,
                   ' then the team with levels.
                   Assert.Equal("Trainer: Elite Four #012 - Glacia" & vbCrLf & "Location: Ever Grande City" & vbCrLf &
                                "Pokemon: Sealeo L50, Glalie L50, Sealeo L52, Glalie L52, Walrein L53", t.txtPoke.Text)

                   t.rbFRLG.Checked = True
                   t.rbName.Checked = True
                   ' In FR/LG name mode the location list is disabled and the name list holds 17
                   ' entries.
                   Assert.False(t.lstLoc.Enabled)
                   Assert.Equal(17, t.lstName.Items.Count)
                   t.lstName.SelectedItem = "Giovanni"
                   Assert.Equal("Trainer: Gym Leader Giovanni" & vbCrLf & "Location: Viridian City" & vbCrLf &
                                "Pokemon: Rhyhorn L45, Dugtrio L42, Nidoqueen L44, Nidoking L45, Rhyhorn L50", t.txtPoke.Text)
                   t.Close()
               End Sub)
    End Sub

    ''' <summary>Include #s drops the 7-character prefix of R/S names; rows are then found by suffix.</summary>
    <Fact>
    Public Sub IncludeNumbersOnlyForRSAndNamesWithoutThemFindTheirTrainer()
        UI.Run(Sub()
                   Dim t = UI.Open(Of Trainers)()
                   Assert.True(t.cbInclude.Visible)
                   ' Unchecking before a location is chosen gives bare names, sorted
                   ' alphabetically rather than by number.
                   t.cbInclude.Checked = False
                   t.lstLoc.SelectedItem = "Ever Grande City"
                   Assert.Equal("Drake;Glacia;Phoebe;Sidney;Steven", Names(t.lstName))
                   t.lstName.SelectedItem = "Steven"
                   ' The shown trainer keeps its "#014 - " prefix, which proves the row was found
                   ' from the bare name by its suffix.
                   Assert.StartsWith("Trainer: Champion #014 - Steven" & vbCrLf, t.txtPoke.Text)

                   t.rbName.Checked = True
                   ' R/S name mode lists 14 names, among them paired entries such as "Tate &
                   ' Liza".
                   Assert.Equal(14, t.lstName.Items.Count)
                   Assert.Contains("Tate & Liza", t.lstName.Items.Cast(Of String))
                   t.lstName.SelectedItem = "Wally"
                   Assert.Equal("Trainer: Pokemon Trainer #009 - Wally" & vbCrLf & "Location: Victory Road" & vbCrLf &
                                "Pokemon: Altaria L44, Delcatty L43, Roselia L44, Magneton L41, Gardevoir L45", t.txtPoke.Text)
                   t.cbInclude.Checked = True
                   ' Checking the box again restores the prefixes at once; the first entry becomes
                   ' "#001 - Roxanne".
                   Assert.Equal("#001 - Roxanne", t.lstName.Items(0))

                   t.rbFRLG.Checked = True
                   ' In FR/LG the checkbox is hidden and the R/S-only location disappears from the
                   ' list.
                   Assert.False(t.cbInclude.Visible)
                   Assert.DoesNotContain("Ever Grande City", t.lstLoc.Items.Cast(Of String))
                   t.rbLoc.Checked = True
                   t.lstLoc.SelectedItem = "Celadon City"
                   ' A trainer met in two places stays a separate entry, told apart by the place
                   ' in parentheses.
                   Assert.Equal("Erika;Giovanni (Rocket Hideout)", Names(t.lstName))
                   t.lstName.SelectedItem = "Giovanni (Rocket Hideout)"
                   Assert.Equal("Trainer: Team Rocket Boss Giovanni (Rocket Hideout)" & vbCrLf & "Location: Celadon City" & vbCrLf &
                                "Pokemon: Onix L25, Rhyhorn L24, Kangaskhan L29", t.txtPoke.Text)
                   t.Close()
               End Sub)
    End Sub
#End Region

#Region "Berries"
    ''' <summary>The rows of the calendar as "Route|No|Berry|When To Water|Time Left|Pick".</summary>
    Private Function Row(ByVal b As Berries, ByVal route As String, ByVal no As String) As String()
        ' A row matches on route in the first column and plot number in the second; Nothing is
        ' returned when none does, which the tests use to check that a planting is gone.
        For Each it As ListViewItem In b.lvBerry.Items
            If it.Text = route And it.SubItems(1).Text = no Then Return it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
        Next
        Return Nothing
    End Function

    Private Sub SelectRow(ByVal b As Berries, ByVal route As String, ByVal no As String)
        For Each it As ListViewItem In b.lvBerry.Items
            ' Setting Selected is what the later checks of cmdWater, cmdPick and cmdRemove depend
            ' on.
            If it.Text = route And it.SubItems(1).Text = no Then it.Selected = True
        Next
    End Sub

    ''' <summary>Seconds of a countdown such as "01 HH 02 MM 05 SS".</summary>
    Private Function Secs(ByVal text As String) As Integer
        ' Expects six space-separated parts, each number followed by its unit; "01 HH 02 MM 05 SS"
        ' gives 3600 + 120 + 5 = 3725.
        Dim p = text.Split(" "c)
        Assert.Equal({"HH", "MM", "SS"}, {p(1), p(3), p(5)})
        Return CInt(p(0)) * 3600 + CInt(p(2)) * 60 + CInt(p(4))
    End Function

    ''' <summary>Asserts a countdown of about the given seconds (dates are stored to the second).</summary>
    Private Sub AssertAbout(ByVal seconds As Integer, ByVal text As String)
        Dim s As Integer = Secs(text)
        ' The 3-second margin covers dates stored to the second and the time between storing a row
        ' and reading it.
        Assert.True(Math.Abs(s - seconds) <= 3, text & " is not about " & seconds & " s")
    End Sub

    ''' <summary>Opens Plant Berries from the calendar and hands it to the action, then closes it.</summary>
    Private Sub Plant(ByVal b As Berries, ByVal action As Action(Of PlantBerries))
        ' Returns True only for the first PlantBerries form offered; any other form, and any
        ' PlantBerries offered after that, gets False.
        Dim busy As Boolean = False
        UI.WithModal(Function(f)
                         If busy OrElse Not TypeOf f Is PlantBerries Then Return False
                         busy = True
                         ' The action runs while the modal form is shown; closing it afterwards
                         ' lets cmdAdd's PerformClick return.
                         action(CType(f, PlantBerries))
                         f.Close()
                         Return True
                     End Function, AddressOf b.cmdAdd.PerformClick)
    End Sub

    ''' <summary>Stores a planting as PlantBerries does.</summary>
    Private Sub Store(ByVal route As String, ByVal no As String, ByVal berry As String, ByVal planted As Date, ByVal watered As Date)
        ' SetPath picks the database file for the next helper call, so it is set before each one.
        SetPath = thePath5
        ' Text values go in single quotes and dates in #...#, the Jet form that the OleDb
        ' replacement in stubs rewrites to quoted text.
        InsertData("MyBerries", New ArrayList From {"'" & route & "'", "'" & no & "'", "'" & berry & "'", "#" & CStr(planted) & "#", "#" & CStr(watered) & "#"})
    End Sub

    Private Sub DeleteRoute(ByVal route As String)
        SetPath = thePath5
        ' Deletes every planting on the route, whatever its plot number.
        DeleteData("MyBerries", "Where [Route] = '" & route & "'")
    End Sub

    Private Function Stored(ByVal route As String) As Integer
        SetPath = thePath5
        ' Only the No column is fetched; the number of rows is the number of plantings on the
        ' route.
        Return SelectData("MyBerries", New ArrayList From {"No"}, "Where [Route] = '" & route & "'").Rows.Count
    End Function

    <Fact>
    Public Sub PlantWaterAndPickABerry()
        UI.Run(Sub()
                   Try
                       mainForm.miBerries.PerformClick()
                       Dim b = CType(mainForm.CurrentTopForm, Berries)
                       Dim texts As List(Of String) = Nothing
                       ' The messages are caught inside the action because the PlantBerries form
                       ' is closed once it returns.
                       Plant(b, Sub(p)
                                    p.txtBerry.Text = "Razz"
                                    p.lstRoute.SelectedItem = "123"
                                    ' Route 123 offers 15 plots in cboLoc.
                                    Assert.Equal(15, p.cboLoc.Items.Count)
                                    texts = UI.Answer(AddressOf p.cmdPlant.PerformClick)
                                End Sub)
                       ' No plot was chosen, and the message names plot 1.
                       Assert.Equal({"Planted Razz Berry on Route 123 at location 1."}, texts)
                       ' Razz: sprout stage ends 2 hours after planting, not watered yet.
                       Dim r = Row(b, "123", "1")
                       ' Unwatered: When To Water shows "Now" and Time Left counts to the end of
                       ' the 2-hour sprout stage, 7200 s.
                       Assert.Equal({"123", "1", "Razz Berry", "Now"}, r.Take(4))
                       AssertAbout(7200, r(4))
                       Assert.Equal("No", r(5))

                       SelectRow(b, "123", "1")
                       Assert.True(b.cmdWater.Enabled)
                       ' A growing berry can be watered but not picked.
                       Assert.False(b.cmdPick.Enabled)
                       b.cmdWater.PerformClick()
                       r = Row(b, "123", "1")
                       AssertAbout(7200, r(3))
                       ' After watering, the stage countdown moves to When To Water and Time Left
                       ' shows "---".
                       Assert.Equal("---", r(4))

                       ' Eight hours on, the Razz Berry is ready.
                       SetPath = thePath5
                       ' Moving Planted back 9 hours puts the berry past its 8-hour finish; the
                       ' window is reopened so it reloads from the table.
                       UpdateData("MyBerries", New ArrayList From {"Planted"}, New ArrayList From {"#" & CStr(Now.AddHours(-9)) & "#"}, "Where [Route] = '123' and [No] = '1'")
                       b.Close()
                       mainForm.miBerries.PerformClick()
                       b = CType(mainForm.CurrentTopForm, Berries)
                       ' A finished berry has nothing left to water and can be picked.
                       Assert.Equal({"Finished", "---", "Yes"}, Row(b, "123", "1").Skip(3))
                       SelectRow(b, "123", "1")
                       Assert.False(b.cmdWater.Enabled)
                       b.cmdPick.PerformClick()
                       ' Picking removes the planting from both the list and the table.
                       Assert.Null(Row(b, "123", "1"))
                       Assert.Equal(0, Stored("123"))
                       b.Close()
                   Finally
                       ' Runs even when an assertion fails, so a rerun starts with route 123
                       ' empty.
                       DeleteRoute("123")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub PlantingNeedsABerryAndARouteWithAFreePlotAndRemoveAsksFirst()
        UI.Run(Sub()
                   Try
                       Dim b = UI.Open(Of Berries)()
                       Plant(b, Sub(p)
                                    ' The berry is checked before the route.
                                    Assert.Equal({"Please select a berry to plant!"}, UI.Answer(AddressOf p.cmdPlant.PerformClick))
                                    p.lstBerry.SelectedItem = "Oran Berry"
                                    Assert.Equal({"Please select a route to plant on!"}, UI.Answer(AddressOf p.cmdPlant.PerformClick))
                                    p.lstRoute.SelectedItem = "102"
                                    p.cboLoc.SelectedItem = 2
                                    p.cbWater.Checked = True
                                    Assert.Equal({"Planted Oran Berry on Route 102 at location 2."}, UI.Answer(AddressOf p.cmdPlant.PerformClick))
                                    ' A successful planting clears the berry selection and
                                    ' unchecks cbWater.
                                    Assert.Equal(-1, p.lstBerry.SelectedIndex)
                                    Assert.False(p.cbWater.Checked)
                                    p.lstBerry.SelectedItem = "Pecha Berry"
                                    p.lstRoute.SelectedItem = "102"
                                    ' With plot 2 taken, choosing route 102 again offers only plot
                                    ' 1.
                                    Assert.Equal({1}, p.cboLoc.Items.Cast(Of Integer))
                                    ' The message is only answered; the next steps need this
                                    ' second planting.
                                    UI.Answer(AddressOf p.cmdPlant.PerformClick)
                                    p.lstBerry.SelectedItem = "Pecha Berry"
                                    ' Route 102 takes two plantings: choosing it when it is full
                                    ' already refuses, empties cboLoc, and cmdPlant refuses again.
                                    Assert.Equal({"You have already planted the maximum allowed!"}, UI.Answer(Sub() p.lstRoute.SelectedItem = "102"))
                                    Assert.Equal(0, p.cboLoc.Items.Count)
                                    Assert.Equal({"You have already planted the maximum allowed!"}, UI.Answer(AddressOf p.cmdPlant.PerformClick))
                                End Sub)
                       Assert.Equal(2, Stored("102"))
                       ' Oran: sprout stage ends 4 hours after planting; watered when planted.
                       Dim r = Row(b, "102", "2")
                       Assert.Equal("Oran Berry", r(2))
                       ' Watered when planted, the Oran Berry's 4-hour sprout stage (14400 s)
                       ' counts down in When To Water.
                       AssertAbout(14400, r(3))
                       Assert.Equal("---", r(4))
                       Assert.Equal({"Pecha Berry", "Now"}, Row(b, "102", "1").Skip(2).Take(2))

                       SelectRow(b, "102", "2")
                       Assert.False(b.cmdWater.Enabled)
                       ' Remove asks first; answering No keeps both rows.
                       Assert.Equal({"Only use this if you made a mistake.  Are you sure?"}, UI.Answer(AddressOf b.cmdRemove.PerformClick, DialogResult.No))
                       Assert.Equal(2, b.lvBerry.Items.Count)
                       UI.Answer(AddressOf b.cmdRemove.PerformClick, DialogResult.Yes)
                       Assert.Null(Row(b, "102", "2"))
                       Assert.Equal(1, Stored("102"))
                       ' The reloaded list has no selection, so no button may act on a row.
                       Assert.False(b.cmdRemove.Enabled Or b.cmdPick.Enabled Or b.cmdWater.Enabled)
                       b.Close()
                   Finally
                       DeleteRoute("102")
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Cheri Berry stages end 3, 6, 9 and 12 hours after planting, Lum Berry 12, 24, 36, 48. A stage
    ''' counts as watered when the last watering falls inside it.
    ''' </summary>
    <Fact>
    Public Sub StageAndCountdownsFollowTheStoredDates()
        UI.Run(Sub()
                   Try
                       ' 1970 is earlier than every planting below, so no stage contains this
                       ' "watering".
                       Dim never As Date = #1/1/1970#
                       ' Planted 5 h ago sits in the 3-6 h stage: unwatered shows "Now" with 1 h
                       ' left; watered 4 h ago fell in the sprout stage, so it still shows "Now";
                       ' watered 30 min ago counts 1 h to the stage end in When To Water.
                       Store("110", "1", "Cheri Berry", Now.AddHours(-5), never)
                       Store("110", "2", "Cheri Berry", Now.AddHours(-5), Now.AddHours(-4))
                       Store("110", "3", "Cheri Berry", Now.AddHours(-5), Now.AddMinutes(-30))
                       ' Planted 10 h ago sits in the 9-12 h stage with 2 h left.
                       Store("110", "4", "Cheri Berry", Now.AddHours(-10), never)
                       Store("111", "1", "Cheri Berry", Now.AddHours(-10), Now.AddMinutes(-30))
                       ' Planted 13 h ago is past 12 h: finished and ready to pick.
                       Store("111", "2", "Cheri Berry", Now.AddHours(-13), never)
                       ' The sprout stage ends within 2 seconds, so the ticking below moves this
                       ' row into the grow stage.
                       Store("111", "3", "Cheri Berry", Now.AddHours(-3).AddSeconds(2), never)
                       ' Lum planted 1 h ago and watered 30 min ago has 11 h left in its 12-hour
                       ' first stage.
                       Store("111", "4", "Lum Berry", Now.AddHours(-1), Now.AddMinutes(-30))
                       Dim b = UI.Open(Of Berries)()
                       ' Grow stage (3-6 h): not watered, watered in the sprout stage only, watered in it.
                       Assert.Equal("Now", Row(b, "110", "1")(3))
                       AssertAbout(3600, Row(b, "110", "1")(4))
                       Assert.Equal("Now", Row(b, "110", "2")(3))
                       AssertAbout(3600, Row(b, "110", "2")(4))
                       AssertAbout(3600, Row(b, "110", "3")(3))
                       Assert.Equal("---", Row(b, "110", "3")(4))
                       ' Last stage (9-12 h): not watered, watered.
                       Assert.Equal("Now", Row(b, "110", "4")(3))
                       AssertAbout(7200, Row(b, "110", "4")(4))
                       Assert.Equal("Finished", Row(b, "111", "1")(3))
                       AssertAbout(7200, Row(b, "111", "1")(4))
                       Assert.Equal("No", Row(b, "111", "1")(5))
                       Assert.Equal({"Finished", "---", "Yes"}, Row(b, "111", "2").Skip(3))
                       Assert.Equal("Now", Row(b, "111", "3")(3))
                       Assert.True(Secs(Row(b, "111", "3")(4)) <= 2)
                       AssertAbout(11 * 3600, Row(b, "111", "4")(3))

                       ' The countdowns run every second; the one that runs out moves to the grow stage.
                       Dim before = {Secs(Row(b, "110", "1")(4)), Secs(Row(b, "110", "3")(3)), Secs(Row(b, "111", "1")(4))}
                       Dim start = Now
                       ' Runs the message loop for 4.5 s so the window's one-second timer can
                       ' tick; the short sleep keeps the loop from spinning.
                       Do While Now < start.AddSeconds(4.5)
                           Application.DoEvents()
                           Threading.Thread.Sleep(20)
                       Loop
                       Dim after = {Secs(Row(b, "110", "1")(4)), Secs(Row(b, "110", "3")(3)), Secs(Row(b, "111", "1")(4))}
                       For i As Integer = 0 To 2
                           ' 4.5 s of ticking, with display rounding to the second, takes 3 to 6 s
                           ' off each countdown.
                           Assert.InRange(before(i) - after(i), 3, 6)
                       Next
                       Assert.Equal("Now", Row(b, "111", "3")(3))
                       ' Planted 3 h minus 2 s ago, the row is now about 2.5 s into its grow
                       ' stage, so Time Left counts to the end of that stage, about 3 h minus 3 s.
                       AssertAbout(3 * 3600 - 3, Row(b, "111", "3")(4))
                       b.Close()
                   Finally
                       ' Both routes are cleared even when an assertion above fails.
                       DeleteRoute("110")
                       DeleteRoute("111")
                   End Try
               End Sub)
    End Sub
#End Region

End Class
