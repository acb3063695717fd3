''' <summary>
''' Shows the effort value yields of a chosen Pokemon and lists places to train each stat. On load
''' it runs the color and ID helpers, builds a seven-column listview and fills lstPokemon from
''' tblPokemon. Typing in the name box passes the text to TypeFind along with the list. Picking a
''' Pokemon builds a one-row table from tblPokemonEV, matched on the "No" column, and shows it in
''' the listview; it also enables cmdFind, which opens a location form for that list position. The
''' six stat buttons each replace txtBest with a fixed guide text.
''' </summary>
Public Class PokemonEV

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The listview is set up before LoadListData and SetupColumnAlign run. The first width in the
    ''' width list (75) goes to the name column, and the six 39-wide columns hold the stats.
    ''' </summary>
    Private Sub PokemonEV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()

        '//Setup listview
        SetupListView(lvStats, "Pokemon,HP,Att,Def,Sp A,Sp D,Spd", "75,39,39,39,39,39,39")

        '//find pokemon
        LoadListData(lstPokemon, tblPokemon, "Pokemon")

        '//setup column align
        SetupColumnAlign()

    End Sub

    ''' <summary>
    ''' This must run after SetupListView has created the columns. Columns(1) to Columns(6) would
    ''' fail on a listview that had fewer than seven columns.
    ''' </summary>
    Private Sub SetupColumnAlign()
        Dim i As Integer
        ' Only the six stat columns are right-aligned, so the numbers line up. Column 0, the name,
        ' keeps its default alignment.
        For i = 1 To 6
            lvStats.Columns(i).TextAlign = HorizontalAlignment.Right
        Next
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        'finds specific pokemon
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        'checks if items is selected, if so enable stuff
        If (lstPokemon.SelectedIndex >= 0) Then
            cmdFind.Enabled = True

            Dim evTable As System.Data.DataTable
            ' The old row is cleared first, so the listview only ever shows the Pokemon selected
            ' now.
            lvStats.Items.Clear()

            evTable = GetData()

            '//loads data
            LoadListViewData(lvStats, evTable, "Pokemon,HP,Att,Def,Sp A,Sp D,Spd", 0, 0)
        Else
            ' With the button disabled while nothing is selected, cmdFind_Click can only be
            ' reached from the UI with a valid index.
            cmdFind.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns a one-row table that holds the selected name and its six EV yields. It assumes an
    ''' item is selected, since SelectedIndex is used directly as a row index into tblPokemon.
    ''' </summary>
    Private Function GetData() As System.Data.DataTable
        Dim table As New System.Data.DataTable
        Dim row As System.Data.DataRow
        Dim index As Integer

        table.Columns.Add("Pokemon")

        table.Columns.Add("HP")
        table.Columns.Add("Att")
        table.Columns.Add("Def")
        ' Spd is added fifth here, before Sp A and Sp D, although the listview header lists it
        ' last. The row indices below follow this Add order.
        table.Columns.Add("Spd")
        table.Columns.Add("Sp A")
        table.Columns.Add("Sp D")

        ' NewRow gives a detached row with this table's seven columns. It only becomes part of the
        ' table when table.Rows.Add runs at the end.
        row = table.NewRow

        '//auto add selected item to listview
        row(0) = lstPokemon.SelectedItem

        '//get row number
        index = GetRow(tblPokemonEV, "No", CStr(tblPokemon.Rows(lstPokemon.SelectedIndex).Item("No")))

        ' index is the tblPokemonEV row whose No equals the No of the tblPokemon row at the
        ' selected list position. For example, selecting the fifth list item reads tblPokemon row
        ' 4, takes its No, and finds that No in tblPokemonEV. This only works if the list order
        ' matches tblPokemon's row order.
        row(1) = tblPokemonEV.Rows(index).Item("HP")
        row(2) = tblPokemonEV.Rows(index).Item("Att")
        row(3) = tblPokemonEV.Rows(index).Item("Def")
        ' row(4) is the Spd column because of the Add order above, not the listview order.
        row(4) = tblPokemonEV.Rows(index).Item("Spd")
        row(5) = tblPokemonEV.Rows(index).Item("Sp A")
        row(6) = tblPokemonEV.Rows(index).Item("Sp D")

        'add to table
        table.Rows.Add(row)

        Return table

    End Function

    ''' <summary>
    ''' Each stat button overwrites txtBest rather than appending to it. The text lists wild
    ''' encounter spots first, then a blank line, then Vs Seeker rematches with the total EVs gained
    ''' per battle.
    ''' </summary>
    Private Sub cmdHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHP.Click
        txtBest.Text = "- (R/S) Rusturf Tunnel - Whismur (1 HP)" + vbCrLf + _
        "- (R/S) Petalburg City, Surfing - Marill (2 HP)" + vbCrLf + _
         "- (FR/LG) Island 3, Patch of grass after the cave at the beginning - Dunsparce (1 HP)" + vbCrLf + _
         "- (LG) Viridian City, Surfing - Slowpoke (1 HP)" + vbCrLf + _
         vbCrLf + _
         "- (FR/LG) Vs Seeker:" + vbCrLf + _
         " - Route 8 - Lass Julia - L22 Clefairy (x2) - 4 EVs" + vbCrLf + _
         " - Route 8 - Twins Eli and Anne - L28 Clefairy and L28 Jigglypuff - 4 EVs" + vbCrLf + _
         " - Route 8 - Lass Paige - L23 NidoranF, L23Nidorina - 3 EVs"

    End Sub

    ''' <summary>
    ''' Same layout as the HP guide, here for Attack.
    ''' </summary>
    Private Sub cmdAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAtt.Click
        txtBest.Text = "- (S) Mt Pyre, Bottom Floor - Shuppets (1 Att)" + vbCrLf + _
         "- (R/S) Route 112 - Machop (1 Att) - But it's not as common Numel (1 Sp Att )" + vbCrLf + _
         "- (R/S) Route 111 - Trapinch (1 Att) - But there are many other Pokemon there" + vbCrLf + _
         "- (FR/LG) Mt. Moon - Paras (1 Att)" + vbCrLf + _
         vbCrLf + _
         "- (FR/LG) Vs Seeker:" + vbCrLf + _
         " - Cycling Road (left path) - Cue Ball Jamal - L26 Mankey (x2), L26 Machamp, L26 Machop - 6 EVs" + vbCrLf + _
         " - Route 15 - Bird Keeper Chester - L48 Dodrio (x3) - 6 EVs" + vbCrLf + _
         " - Route 21 - Fisherman Ronald - L28 Seaking (x3), L28 Goldeen - 7 EVs" + vbCrLf + _
         " - Kindle Road - Fisherman Tommy - L33 Goldeen (x2), L35 Seaking (x3) - 8 EVs" + vbCrLf + _
         " - Sevault Canyon - PKMN Ranger Nicolas - L55 Victreebel (x2) - 6 EVs"

    End Sub

    ''' <summary>
    ''' Same layout, for Defense.
    ''' </summary>
    Private Sub cmdDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDef.Click
        txtBest.Text = "- (R) Mt Pyre, Bottom Floor - Duskulls (1 Def)" + vbCrLf + _
         "- (R/S) Route 124, Underwater - Clamperl (1 Def) - But Chinchou (1 HP) and Relicanth (1 HP/1 Def) are also there" + vbCrLf + _
         "- (FR/LG) Pallet Town, Surf south around fence to grass - Tangela (1 Def)" + vbCrLf + _
         vbCrLf + _
         "- (FR/LG) Vs Seeker:" + vbCrLf + _
         " - Cycling Road (beginning) - Biker Ruben - L48 Weezing (x3) - 6 EVs" + vbCrLf + _
         " - Cycling Road (end) - Biker William - L25 Koffing (x3), L25 Weezing (x2) - 7 EVs" + vbCrLf + _
         " - Water Path - Ruin Maniac Stanly - L48 Graveler (x2), L48 Onix - 5 EVs"

    End Sub

    ''' <summary>
    ''' Same layout, for Speed. This is the longest list of Vs Seeker trainers.
    ''' </summary>
    Private Sub cmdSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeed.Click
        txtBest.Text = "- (R/S) Route 118, Grass - Electrike (1 Speed), Linoone (2 Speed), Manectric (2 Speed), Wingull (1 Speed) and Zigzagoon (1 Speed) - But Kecleon (Sp.Def. 1) is also here, but it's rare" + vbCrLf + _
         "- (FR/LG) North of Pallet Town - Pidgy (1 Speed) and Pidgetto (2 Speed)" + vbCrLf + _
         "- (FR/LG) Many Caves - Zubat (1 Speed)" + vbCrLf + _
         vbCrLf + _
         "- (FR/LG) Vs Seeker:" + vbCrLf + _
         " - Route 6 - Picnicker Isabelle - L47 Pidgeotto (x2), L50 Pidgeot - 7 EVs" + vbCrLf + _
         " - Route 13 - Picnicker Susie - L52 Pidgeot, L52 Raichu, L52 Persian (x2), L52 Raticate - 12 EVs" + vbCrLf + _
         " - Route 13 - Bird Keeper Robert - L47 Pidgeot (x2), L47 Fearow (x2) - 10 EVs" + vbCrLf + _
         " - Route 13 - Bird Keeper Perry - L25 Spearow (x3), L25 Pidgey (x2) - 5 EVs" + vbCrLf + _
         " - Route 15 (upper level) - Picnicker Becky - L54 Raichu (x2) - 6 EVs" + vbCrLf + _
         " - Route 18 - Bird Keeper Jacob - L47 Fearow (x4) - 8 EVs" + vbCrLf + _
         " - Route 20 (Cinnabar side) - L30 Fearow (x2), L30 Pidgeotto - 6 EVs" + vbCrLf + _
         " - Bond Bridge - Tuber Amira - L47 Poliwhirl (x3) - 6 EVs"

    End Sub

    ''' <summary>
    ''' Same layout, for Special Attack.
    ''' </summary>
    Private Sub cmdSpA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpA.Click
        txtBest.Text = "- (R/S) Route 112 - Numel (1 Sp Att) - But Machop (1 Att) is also there, but it's not as common" + vbCrLf + _
         "- (R/S) Route 113 - Spinda (1 Sp Att) - But you will occasionally meet Sandshew and Skarmory" + vbCrLf + _
         "- (FR/LG) Island 1, Cave Floor 2 - Slugma (1 Sp Att)" + vbCrLf + _
         "- (FR/LG) Pokemon Tower in Lavander - Gastly (1 Sp Att) and Haunter (2 Sp Att) - But run from rare Cubone" + vbCrLf + _
         vbCrLf + _
         "- (FR/LG) Vs Seeker:" + vbCrLf + _
         " - Route 11 - Engineer Bernie - L28 Magneton (x3) - 6 EVs" + vbCrLf + _
         " - Route 15 - Picnicker Kindra - L28 Gloom, L28 Oddish (x2) - 4 EVs" + vbCrLf + _
         " - Kindle Road - Swimmer(F) Abigail - L35 Psyduck (x2), L35 Golduck - 4 EVs" + vbCrLf + _
         " - Resort Gorgeous - Lady Gillian - L47 Mareep, L48 Mareep, L49 Flaaffy - 4 EVs" + vbCrLf + _
         " - Sevault Canyon - PKMN Ranger Madeline - L55 Vileplume (x2) - 6 EVs"

    End Sub

    ''' <summary>
    ''' Same layout, for Special Defense. It has only two wild spots and two trainers.
    ''' </summary>
    Private Sub cmdSpD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpD.Click
        txtBest.Text = "- (R/S) Abandoned Ship, Surf in the pool on the left side of Floor 1 - Tentacool (1 Sp Def) and Tentacruel (2 Sp Def)" + vbCrLf + _
         "- (FR/LG) Most Oceans - Tentacool (1 Sp Def) and Tentacruel (2 Sp Def)" + vbCrLf + _
         vbCrLf + _
         "- (FR/LG) Vs Seeker:" + vbCrLf + _
         " - Kindle Road (Treasure Beach) - Swimmer(F) Amara - L36 Seel (x2), L36 Dewgong - 4 EVs" + vbCrLf + _
         " - Sevault Canyon - Aroma Lady Miah - L50 Bellossom (x2) - 6 EVs"
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Dim locateForm As New PokemonLocations
        ' This passes the list position, not the value in the No column. The location form gets
        ' the same index that GetData uses to read tblPokemon.
        locateForm.SetPokemonNo = lstPokemon.SelectedIndex
        ' The new form is handed to mainForm.NewForm instead of being shown here.
        mainForm.NewForm(locateForm)
    End Sub
End Class
