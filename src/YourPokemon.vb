' Lists the user's saved Pokémon from the MyPokemon table in three list views: a summary list, the
' selected entry's four moves, and its computed stats. On load the same table is read twice, into
' the shared tblMyPokemon and the private data copy. Both reads are ordered by Pokemon, Type,
' Named, so a row index found in data also addresses tblMyPokemon. Selecting one entry stores that
' index in currentSelected, fills the moves, comments and stats, and enables the action buttons.
' Edit, Set IV and Track then open another MDI child form with that index and close this one.
Option Explicit On 

Imports System
Imports System.Windows.Forms
Imports System.Math
Imports Pokemon2._0.Main

Partial Public Class YourPokemon

    Private data As DataTable
    ''' <summary>
    ''' -1 means no single entry is selected. Otherwise it is a row index that must be valid in both
    ''' data and tblMyPokemon.
    ''' </summary>
    Private currentSelected As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub YourPokemon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        ' The header and width lists are comma-separated and paired by position, so both lists
        ' must keep the same count.
        SetupListView(lvData, "Pokemon,Type,Named,Ability,Personality,Hold Item", "70,100,100,100,70,100")
        SetupListView(lvMoves, "Move1,Move2,Move3,Move4", "135,135,135,135")
        ' The "|" column has zero width and is filled with a duplicate HP value in LoadStats. It
        ' only takes the first-column slot.
        SetupListView(lvStats, "|,Hit Points,Attack,Defense,Special Att,Special Def,Speed,Total", "0,77,77,77,77,77,77,78")
        SetupColumnAlign()
        LoadTable(tblMyPokemon, thePath2, "MyPokemon", "Pokemon,Type,Named,Move1,Move2,Move3,Move4,Comments,Ability,Personality,HoldItem,Level,HP,Att,Def,Spd,Sp A,Sp D,EVHP,EVAtt,EVDef,EVSpd,EVSp A,EVSp D,HPType", "Order By Pokemon,Type,Named")
        ' LoadPokemon runs after tblMyPokemon is loaded so both tables hold the same rows in the
        ' same order.
        LoadPokemon()
        If num = -1 Then Exit Sub
        ' Selecting the item raises SelectedIndexChanged, which loads that entry's moves, comments
        ' and stats.
        lvData.Items.Item(num).Selected = True
        mainForm.miPokemon.Enabled = True

    End Sub

    Private Sub SetupColumnAlign()
        Dim i As Integer
        ' A WinForms ListView always keeps its first column left-aligned, so only the columns
        ' after the hidden "|" column visibly right-align.
        For i = 0 To lvStats.Columns.Count - 1
            lvStats.Columns(i).TextAlign = HorizontalAlignment.Right
        Next
    End Sub

    Private Sub LoadPokemon()
        lvData.Items.Clear()
        lvMoves.Items.Clear()
        lvStats.Items.Clear()
        txtComments.Text = ""
        LoadTable(data, thePath2, "MyPokemon", "Pokemon,Type,Named,Move1,Move2,Move3,Move4,Comments,Ability,Personality,HoldItem,Level,HP,Att,Def,Spd,Sp A,Sp D,EVHP,EVAtt,EVDef,EVSpd,EVSp A,EVSp D,HPType", "Order By Pokemon, Type, Named")
        Dim i As Integer
        For i = 0 To data.Rows.Count - 1
            ' Rows with an empty HPType keep their move names unchanged.
            If Not data.Rows(i)("HPType") = "" Then
                CheckMove(data, i, "Move1")
                CheckMove(data, i, "Move2")
                CheckMove(data, i, "Move3")
                CheckMove(data, i, "Move4")
            End If
        Next
        ' Only the summary columns are listed here. Moves and stats fill in after a selection.
        LoadListViewData(lvData, data, "Pokemon,Type,Named,Ability,Personality,HoldItem", 0, data.Rows.Count - 1)
    End Sub

    Private Sub CheckMove(ByRef data As DataTable, ByVal i As Integer, ByVal col As String)
        ' The suffix changes only the in-memory data copy, so "Hidden Power" with HPType "Fire"
        ' displays as "Hidden Power (Fire)" while tblMyPokemon keeps the bare name.
        If data.Rows(i)(col).StartsWith("Hidden Power") Then
            data.Rows(i)(col) = data.Rows(i)(col) & " (" & data.Rows(i)("HPType") & ")"
        End If
    End Sub

    Private Sub lvData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvData.SelectedIndexChanged
        Dim selected As New ListView.SelectedListViewItemCollection(lvData)
        ' Zero or several selected items clear currentSelected and disable every button that needs
        ' one entry.
        If selected.Count = 1 Then
            Dim row As Integer = GetTheRow(selected)
            lvMoves.Items.Clear()
            ' Moves come from data so the Hidden Power suffix shows. The comments below come from
            ' tblMyPokemon, relying on the shared row order.
            LoadListViewData(lvMoves, data, "Move1,Move2,Move3,Move4", row, row)
            currentSelected = row
            txtComments.Text = CStr(tblMyPokemon.Rows(row)("Comments"))
            cmdSetIV.Enabled = True
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
            cmdTrack.Enabled = True
            ' LoadStats reads currentSelected, so it must run after the assignment above.
            Call LoadStats()
        Else
            currentSelected = -1
            cmdSetIV.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
            cmdTrack.Enabled = False
        End If
    End Sub

    Private Sub LoadStats()
        Dim att As Integer
        Dim def As Integer
        Dim spaa As Integer
        Dim spad As Integer
        Dim spd As Integer
        Dim newhp As Integer
        Dim evhp As Integer
        Dim evatt As Integer
        Dim evdef As Integer
        Dim evspd As Integer
        Dim evspaa As Integer
        Dim evspad As Integer
        Dim pokemonRow As Integer
        Dim personalityRow As Integer
        Dim level As Integer
        Dim selected As New ListView.SelectedListViewItemCollection(lvData)

        ' Store EVs
        evhp = CInt(tblMyPokemon.Rows(currentSelected)("EVHP"))
        evatt = CInt(tblMyPokemon.Rows(currentSelected)("EVAtt"))
        evdef = CInt(tblMyPokemon.Rows(currentSelected)("EVDef"))
        evspd = CInt(tblMyPokemon.Rows(currentSelected)("EVSpd"))
        evspaa = CInt(tblMyPokemon.Rows(currentSelected)("EVSp A"))
        evspad = CInt(tblMyPokemon.Rows(currentSelected)("EVSp D"))

        ' SubItems(0) and SubItems(4) are the Pokemon and Personality columns of lvData.
        ' Reordering those columns breaks both lookups.
        pokemonRow = GetRow(tblPokemon, "Pokemon", selected(0).SubItems(0).Text)

        level = CInt(tblMyPokemon.Rows(currentSelected)("Level"))

        ' Get the row for the personality
        personalityRow = GetRow(tblPersonality, "Trait", selected(0).SubItems(4).Text)

        ' Each point of EV counts as floor(EV/4), so 252 adds 63. HP = (2*base + IV + EV/4) *
        ' level / 100 + 10 + level. Example: base 45, IV 31, EV 252, level 50 gives 184 * 50 / 100
        ' + 60 = 152. Each division is floored, as in the game.
        newhp = CInt(Floor((((((tblPokemon.Rows(pokemonRow)("HP") * 2) + tblMyPokemon.Rows(currentSelected)("HP")) _
                + (Floor(evhp / 4))) * level) / 100)) + 10 + level)
        ' Calculate Attack
        att = CInt(Floor(CDbl((Floor((((tblPokemon.Rows(pokemonRow)("Att") * 2) + tblMyPokemon.Rows(currentSelected)("Att")) _
                + (Floor(evatt / 4))) * level / 100) + 5) * _
        tblPersonality.Rows(personalityRow)("Att"))))

        ' Calculate Defense
        def = CInt(Floor(CDbl((Floor((((tblPokemon.Rows(pokemonRow)("Def") * 2) + tblMyPokemon.Rows(currentSelected)("Def")) _
                + (Floor(evdef / 4))) * level / 100) + 5) * _
        tblPersonality.Rows(personalityRow)("Def"))))

        ' Calculate Speed
        spd = CInt(Floor(CDbl((Floor((((tblPokemon.Rows(pokemonRow)("Spd") * 2) + tblMyPokemon.Rows(currentSelected)("Spd")) _
                + (Floor(evspd / 4))) * level / 100) + 5) * _
        tblPersonality.Rows(personalityRow)("Spd"))))

        ' Calculate Special Attack
        spaa = CInt(Floor(CDbl((Floor((((tblPokemon.Rows(pokemonRow)("Sp A") * 2) + tblMyPokemon.Rows(currentSelected)("Sp A")) _
                + (Floor(evspaa / 4))) * level / 100) + 5) * _
        tblPersonality.Rows(personalityRow)("Sp A"))))

        ' Calculate Special Defense
        spad = CInt(Floor(CDbl((Floor((((tblPokemon.Rows(pokemonRow)("Sp D") * 2) + tblMyPokemon.Rows(currentSelected)("Sp D")) _
                + (Floor(evspad / 4))) * level / 100) + 5) * _
        tblPersonality.Rows(personalityRow)("Sp D"))))

        'remove old values
        lvStats.Items.Clear()

        'clear datatable
        Dim data2 As New DataTable

        'add columns to data
        data2.Columns.Add("HP")
        data2.Columns.Add("Att")
        data2.Columns.Add("Def")
        data2.Columns.Add("Sp A")
        data2.Columns.Add("Sp D")
        data2.Columns.Add("Spd")
        data2.Columns.Add("Total")

        'add new rows into data
        Dim row1 As DataRow = data2.NewRow
        row1("HP") = newhp
        row1("Att") = att
        row1("Def") = def
        row1("Sp A") = spaa
        row1("Sp D") = spad
        row1("Spd") = spd
        ' Total is the plain sum of the six computed stats.
        row1("Total") = newhp + att + def + spaa + spad + spd
        data2.Rows.Add(row1)

        'load new data
        LoadListViewData(lvStats, data2, "HP,HP,Att,Def,Sp A,Sp D,Spd,Total", 0, 0)

    End Sub

    Private Function GetTheRow(ByVal selected As ListView.SelectedListViewItemCollection) As Integer
        Dim i As Integer
        ' A match needs Pokemon, Type and Named all equal to the selected item's first three
        ' columns. If nothing matches, no Return runs and the function yields Integer's default,
        ' 0.
        For i = 0 To data.Rows.Count - 1
            If data.Rows(i)("Pokemon") = selected.Item(0).SubItems(0).Text And _
                data.Rows(i)("Type") = selected.Item(0).SubItems(1).Text And _
                data.Rows(i)("Named") = selected.Item(0).SubItems(2).Text Then
                Return i
            End If
        Next
    End Function

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Dim frmPlan As New Plan
        ' The receiving form gets a row index into tblMyPokemon, not a key, so it depends on the
        ' table keeping its current order.
        frmPlan.SetPokemonNo = currentSelected
        frmPlan.SetMode = "Edit"
        mainForm.NewForm(frmPlan)
        frmPlan.MdiParent = mainForm
        frmPlan.Show()
        ' The menu item stays disabled while the child form is open. Only this form's Load enables
        ' it again.
        mainForm.miPokemon.Enabled = False
        Me.Close()
    End Sub

    Private Sub cmdSetIV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetIV.Click
        Dim frmSetIVs As New SetIVs
        frmSetIVs.SetPokemonNo = currentSelected
        mainForm.NewForm(frmSetIVs)
        frmSetIVs.MdiParent = mainForm
        frmSetIVs.Show()
        mainForm.miPokemon.Enabled = False
        Me.Close()
    End Sub

    Private Sub cmdTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrack.Click
        Dim frmTrackEVs As New TrackEVs
        frmTrackEVs.SetPokemonNo = currentSelected
        mainForm.NewForm(frmTrackEVs)
        frmTrackEVs.MdiParent = mainForm
        frmTrackEVs.Show()
        mainForm.miPokemon.Enabled = False
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim pokemon As String
        Dim type As String
        Dim named As String
        pokemon = CStr(tblMyPokemon.Rows(currentSelected)("Pokemon"))
        type = CStr(tblMyPokemon.Rows(currentSelected)("Type"))
        named = CStr(tblMyPokemon.Rows(currentSelected)("Named"))
        ' The three values read here also form the delete key, so the prompt names exactly the row
        ' that will be removed.
        Dim Result As MsgBoxResult = MsgBox("Are you sure you want to delete " & vbCrLf & pokemon & " - " & type & " - " & named & "?", MsgBoxStyle.YesNo)
        If Result = MsgBoxResult.Yes Then
            SetPath = thePath2
            ' Single quotes are doubled so names containing an apostrophe still form a valid SQL
            ' literal and match. SetPath is set first so the delete hits the same database file
            ' the loads read.
            DeleteData("MyPokemon", "Where Pokemon = '" & Replace(pokemon, "'", "''") & "' and Type = '" & Replace(type, "'", "''") & "' and Named = '" & Replace(named, "'", "''") & "'")
            MsgBox("Delete successful!", MsgBoxStyle.Information)
            ' Both tables are reloaded after the delete so their row indexes stay aligned for
            ' later selections.
            LoadTable(tblMyPokemon, thePath2, "MyPokemon", "Pokemon,Type,Named,Move1,Move2,Move3,Move4,Comments,Ability,Personality,HoldItem,Level,HP,Att,Def,Spd,Sp A,Sp D,EVHP,EVAtt,EVDef,EVSpd,EVSp A,EVSp D,HPType", "Order By Pokemon,Type,Named")
            LoadPokemon()
        End If
    End Sub

End Class
