Public Class Analyzer
    Inherits BaseForm
    ''' <summary>
    ''' Rows here come from the same query and ordering as tblMyPokemon, so one row index is used
    ''' for both tables. Changing either load's columns or Order By breaks the lookups that mix
    ''' them.
    ''' </summary>
    Dim data As DataTable 'Used to add up all the checked pokemon as well as display selected pokemon
    ''' <summary>
    ''' -1 means nothing is selected in either list.
    ''' </summary>
    Dim currentSelected As Integer = -1 'stores currently selected index (for reference)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'This sub gets called upon loading the form
    Private Sub Analyzer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        SetupListView(lvData, "Pokemon,Type,Named", "100,100,108")
        SetupListView(lvSelected, "Pokemon,Type,Named", "100,100,108")
        SetupListView(lvMoves, "Move1,Move2,Move3,Move4", "167,167,167,167")
        ' This must use the same ordering as the load in LoadPokemon so row indexes match.
        LoadTable(tblMyPokemon, thePath2, "MyPokemon", "Pokemon,Type,Named,Move1,Move2,Move3,Move4,Comments,Ability,Personality,HoldItem,Level,HP,Att,Def,Spd,Sp A,Sp D,EVHP,EVAtt,EVDef,EVSpd,EVSp A,EVSp D,HPType", "Order By Pokemon,Type,Named")
        LoadPokemon()
    End Sub

    'This loads the table of info into the listview as well as type changes in move1/2/3/4 (to display the hidden power type)
    Private Sub LoadPokemon()
        lvData.Items.Clear() : lvMoves.Items.Clear()
        LoadTable(data, thePath2, "MyPokemon", "Pokemon,Type,Named,Move1,Move2,Move3,Move4,Comments,Ability,Personality,HoldItem,Level,HP,Att,Def,Spd,Sp A,Sp D,EVHP,EVAtt,EVDef,EVSpd,EVSp A,EVSp D,HPType", "Order By Pokemon, Type, Named")
        For i = 0 To data.Rows.Count - 1
            ' Only rows with an HPType set get the suffix added to their moves.
            If Not data.Rows(i)("HPType") = "" Then
                CheckMove(data, i, "Move1")
                CheckMove(data, i, "Move2")
                CheckMove(data, i, "Move3")
                CheckMove(data, i, "Move4")
            End If
        Next i
        LoadListViewData(lvData, data, "Pokemon,Type,Named,Ability", 0, data.Rows.Count - 1)
    End Sub

    'This changes the type of move1/2/3/4 to include the hidden power type. (example: Hidden Power (Fire))
    Private Sub CheckMove(ByRef data As DataTable, ByVal i As Integer, ByVal col As String)
        ' Example: "Hidden Power" with HPType "Fire" becomes "Hidden Power (Fire)".
        If data.Rows(i)(col).StartsWith("Hidden Power") Then data.Rows(i)(col) = data.Rows(i)(col) & " (" & data.Rows(i)("HPType") & ")"
    End Sub

    'This handles displaying the selected pokemon's moves in lvMoves and setting selected pokemon in lvData
    Private Sub lvData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvData.SelectedIndexChanged
        Dim selected As New ListView.SelectedListViewItemCollection(lvData)
        ' A selection change with no item selected resets currentSelected to -1.
        If selected.Count = 1 Then 'If there is 1 pokemon selected (there could be 0 as the scrollbar moves changing selection)
            'This gets the current row being displayed then loads the selected pokemon's moves into the listview
            Dim i As Integer = GetTheRow(selected)
            lvMoves.Items.Clear() : LoadListViewData(lvMoves, data, "Move1,Move2,Move3,Move4", i, i)
            'This deselects the other listview's selected item (if it is indeed selected) to prevent being 2 selected at once
            Try
                ' SelectedItems(0) throws when the other list has nothing selected. The empty
                ' Catch covers that case.
                lvSelected.SelectedItems(0).Selected = False
            Catch ex As Exception
            End Try
            ' Set after the other list's handler has run for its deselection.
            currentSelected = i
        Else : currentSelected = -1
        End If
    End Sub

    'This tries to find the selected row by comparing a row to the our selected item
    Private Function GetTheRow(ByVal selected As ListView.SelectedListViewItemCollection) As Integer
        For i = 0 To data.Rows.Count - 1
            ' Rows are matched on the three visible columns, so duplicates resolve to the first
            ' match. If nothing matches, the function falls through without Return and gives 0,
            ' the first row.
            If data.Rows(i)("Pokemon") = selected(0).SubItems(0).Text And data.Rows(i)("Type") = selected(0).SubItems(1).Text And data.Rows(i)("Named") = selected(0).SubItems(2).Text Then Return i
        Next i
    End Function

    Private Function GetTheRow(ByVal poke As String, ByVal type As String, ByVal name As String) As Integer
        For i = 0 To data.Rows.Count - 1
            If data.Rows(i)("Pokemon") = poke And data.Rows(i)("Type") = type And data.Rows(i)("Named") = name Then Return i
        Next i
    End Function

    'This handles displaying sleected pokemon data's moves in lvMoves and setting selected pokemon in lvData
    Private Sub lvSelected_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSelected.SelectedIndexChanged
        Dim selected As New ListView.SelectedListViewItemCollection(lvSelected)
        If selected.Count = 1 Then 'If there is 1 pokemon selected (there could be 0 as the scrollbar moves changing selection)
            'This gets the current row being displayed then loads the selected pokemon's moves into the listview
            Dim i As Integer = GetTheRow(selected)
            lvMoves.Items.Clear() : LoadListViewData(lvMoves, data, "Move1,Move2,Move3,Move4", i, i)
            'This deselects the other listview's selected item (if it is indeed selected) to prevent being 2 selected at once
            Try
                lvData.SelectedItems(0).Selected = False
            Catch ex As Exception
            End Try
            ' Set after the other list's handler has run for its deselection.
            currentSelected = i
        Else : currentSelected = -1
        End If
    End Sub

    'This selects a pokemon from the table to include in our analysis
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim selected As New ListView.SelectedListViewItemCollection(lvData)
        If selected.Count = 1 Then 'If a pokemon is selected
            ' The team is capped at six; beyond that the item stays in lvData.
            If lvSelected.Items.Count < 6 Then 'Make sure there are no more than 6 pokes in selected
                ' A ListViewItem can belong to only one ListView at a time, so a clone is added
                ' and the original is removed afterwards.
                ' Held first: the clone comes selected and its list's handler deselects the original.
                Dim item As ListViewItem = selected(0)
                lvSelected.Items.Add(item.Clone) 'Add to selected
                lvData.Items.Remove(item) 'Remove from lvData
            Else : MsgBox("You may only analyze up to 6 Pokemon total!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information)
            End If
        End If
    End Sub

    'This clicks cmdSelect when an item from lvData's item is clicked (for double clicking)
    Private Sub lvData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvData.DoubleClick
        cmdSelect.PerformClick()
    End Sub

    'This deselects a pokemon to no longer be analyzed
    Private Sub cmdDeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselect.Click
        Dim selected As New ListView.SelectedListViewItemCollection(lvSelected)
        If selected.Count = 1 Then 'If there is a pokemon selected
            Dim item As ListViewItem = selected(0)
            lvData.Items.Add(item.Clone) 'Add to Data
            lvSelected.Items.Remove(item) 'Remove from lvSelected
        End If
    End Sub

    'This clicks cmdDeselecct when an item from lvSelect's item is clicked (for double clicking)
    Private Sub lvSelected_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSelected.DoubleClick
        cmdDeselect.PerformClick()
    End Sub

    'This clears the selected (meaning all pokemon are de-selected)
    Private Sub cmdDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselectAll.Click
        ' Reloading from the database rebuilds data, so every Hidden Power suffix is applied once
        ' to fresh rows rather than appended again.
        lvSelected.Items.Clear() : lvData.Items.Clear() : LoadPokemon()
    End Sub

    'This primarily works out all the information from our selected pokemon
    Private Sub cmdAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalyze.Click
        If lvSelected.Items.Count > 0 Then 'If there are any pokemon selected in the listview
            Dim msg As String = "" 'The message that will be used for the analysis
            ' Clearing every ListBox on the form resets all seven result boxes before they are
            ' refilled.
            For i = 0 To Controls.Count - 1 : If TypeOf (Controls(i)) Is ListBox Then DirectCast(Controls(i), ListBox).Items.Clear()
            Next i 'Clears all the listboxes
            ' Score buckets: -3 is 8x Strong, -2 is 4x Strong, -1 (e2) is 2x Strong, 0 is Normal,
            ' 1 (x2) is 2x Weak, 2 (x4) is 4x Weak. Any other value is treated as immune.
            Dim x4, x2, e2, imm, norm, e4, e8 As New ArrayList 'used for the effectivenesses (x4 = 4x weak (to ours) e8 = 8x effective (ours to theirs))
            'This goes through each pokemon and gathers up types/weaknesses/etc, comparing them to all the other types so then making the listboxes
            For i = 0 To lvSelected.Items.Count - 1
                Dim pName As String = lvSelected.Items(i).SubItems(0).Text 'Pokemon name
                Dim type As String = lvSelected.Items(i).SubItems(1).Text 'Pokemon type
                Dim name As String = lvSelected.Items(i).SubItems(2).Text 'Pokemon nickname
                ' Type and ability data are looked up by species name alone, not by the saved
                ' individual.
                Dim r As Integer = GetRow(tblPokemon, "Pokemon", pName) 'gets the row from tblPokemon
                'Need to get the weaknesses/immunities/abilities of the pokemon from tblPokemon
                Dim OurPokeInfo As New SortedList
                Dim t1 As String = tblPokemon.Rows(r)("Type1") : Dim t2 As String = tblPokemon.Rows(r)("Type2")
                SetStrWeak(t1, OurPokeInfo) : SetStrWeak(t2, OurPokeInfo) 'calculates the weaknesses/immunities based off the type
                SetAbility(r, OurPokeInfo) 'calculates the abilities weaknesses/immunities based off the type
                For ii = 0 To OurPokeInfo.Count - 1 'For each type something will be in either 4x W or 4x S etc
                    Dim value As Object = OurPokeInfo(OurPokeInfo.GetKey(ii))
                    If value = -3 Then
                        e8.Add(OurPokeInfo.GetKey(ii))
                    ElseIf value = -2 Then
                        e4.Add(OurPokeInfo.GetKey(ii))
                    ElseIf value = -1 Then
                        e2.Add(OurPokeInfo.GetKey(ii))
                    ElseIf value = 0 Then
                        norm.Add(OurPokeInfo.GetKey(ii))
                    ElseIf value = 1 Then
                        x2.Add(OurPokeInfo.GetKey(ii))
                    ElseIf value = 2 Then
                        x4.Add(OurPokeInfo.GetKey(ii))
                    Else : imm.Add(OurPokeInfo.GetKey(ii))
                    End If
                Next
                'These lines get the moves and moves types of that pokemon
                Dim myRow As Integer = GetTheRow(pName, type, name)
                msg = msg & ConstructMessage(myRow)
                ' Moves are read from tblMyPokemon, which keeps plain "Hidden Power". That exact
                ' name is what GetMoveType needs to substitute HPType; data holds the suffixed
                ' form.
                Dim m1 As String = tblMyPokemon.Rows(myRow)("Move1") : Dim m2 As String = tblMyPokemon.Rows(myRow)("Move2")
                Dim m3 As String = tblMyPokemon.Rows(myRow)("Move3") : Dim m4 As String = tblMyPokemon.Rows(myRow)("Move4")
                ' Marker characters are stripped before the names are looked up in tblMoves.
                Dim validMoves As ArrayList = GetValidMoves(ValidateMove(m1), ValidateMove(m2), ValidateMove(m3), ValidateMove(m4), myRow)
                ' These boxes sit under "Do not include:", so a checked box leaves the section
                ' out.
                If Not cbMove.Checked Then msg = msg & GetAnalysis(validMoves, myRow)
                If Not cbEffect.Checked Then msg = msg & GetAllEff(validMoves, myRow)
                msg = msg & vbCrLf & vbCrLf
            Next i
            ' e2 fills the 2x Strong box and x2 fills the 2x Weak box; keep this pairing in step
            ' with the score mapping above.
            SetBoxes(x4, lst4xW) : SetBoxes(x2, lst2xW) : SetBoxes(norm, lstNormal) : SetBoxes(e2, lst2xS) 'Sets up the listboxes
            SetBoxes(e4, lst4xS) : SetBoxes(e8, lst8xS) : SetBoxes(imm, lstImmune)
            txtAnalysis.Text = msg
        Else : MsgBox("You must select at least one Pokemon in order to analyze!", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical)
        End If
    End Sub

    'This returns the move without a #/!/*/(?)
    Private Function ValidateMove(ByVal move As String) As String
        ' Stops at the first "(" or the end of the string, then removes trailing spaces and *, !
        ' and # in that order. Example: "Hidden Power (Fire)" becomes "Hidden Power", and "Surf*"
        ' becomes "Surf".
        Dim i As Integer = 0 : Do Until i > move.Length - 1 OrElse move(i) = "(" : i = i + 1 : Loop
        Return move.Substring(0, i).TrimEnd(" ").Trim("*"c).Trim("!"c).Trim("#"c)
    End Function

    'This gets all the effectives of all our moves with no regard for multiples
    Private Function GetAllEff(ByRef moves As ArrayList, ByVal row As Integer) As String
        Dim r As String = "Effective vs. " : Dim all As New ArrayList
        For i = 0 To moves.Count - 1 : AddEff(all, GetEff(moves(i), row)) : Next i
        all.Sort() : For i = 0 To all.Count - 1 : r = r & all(i) & ", " : Next i
        ' This strips the trailing ", ". With no valid moves the result is just "Effective vs.".
        Return r.Trim(" ", ",") & vbCrLf
    End Function

    'This gets every move's effectives and compares them with those of every other move
    Private Function GetAnalysis(ByVal moves As ArrayList, ByVal row As Integer) As String
        Dim r As String = ""
        'Loop for moves moves
        For i = 0 To moves.Count - 1
            Dim all As New ArrayList
            ' This builds the union of what every other move is effective against, excluding the
            ' move being checked.
            For ii = 0 To moves.Count - 1 : If Not ii = i Then AddEff(all, GetEff(moves(ii), row))
            Next ii
            Dim s As String = CompareMoves(GetEff(moves(i), row), all, moves.Count)
            If Not s = "" Then r = r & moves(i) & " - " & s & vbCrLf
        Next i
        If r = "" Then Return ""
        If cbMove.Checked And cbEffect.Checked Then Return r Else Return r & vbCrLf
    End Function

    'Gets all valid moves out of the 4 moves for GetAnalysis
    Private Function GetValidMoves(ByVal move1 As String, ByVal move2 As String, ByVal move3 As String, ByVal move4 As String, ByVal row As Integer) As ArrayList
        Dim r As New ArrayList
        ' A move is kept only when its AP value does not start with "-" and its type is not
        ' Normal.
        If Not tblMoves.Rows(GetRow(tblMoves, "Move", move1))("AP").StartsWith("-") And Not GetMoveType(move1, row) = "Normal" Then r.Add(move1)
        If Not tblMoves.Rows(GetRow(tblMoves, "Move", move2))("AP").StartsWith("-") And Not GetMoveType(move2, row) = "Normal" Then r.Add(move2)
        If Not tblMoves.Rows(GetRow(tblMoves, "Move", move3))("AP").StartsWith("-") And Not GetMoveType(move3, row) = "Normal" Then r.Add(move3)
        If Not tblMoves.Rows(GetRow(tblMoves, "Move", move4))("AP").StartsWith("-") And Not GetMoveType(move4, row) = "Normal" Then r.Add(move4)
        Return r
    End Function

    'This looks at the 2 ArrayLists of info and compares them EX: Move A : Effective vs. Ground, Fire | All others effective vs.: Ground, Water, Fire, Electric
    Private Function CompareMoves(ByRef check As ArrayList, ByRef vs As ArrayList, ByVal movecount As Integer) As String
        ' With one valid move or none, there are no other moves to compare against and no remark
        ' is made.
        If vs.Count = 0 Then Return ""
        Dim count As Integer : Dim uncovered As New ArrayList : Dim s As String = ""
        For i = 0 To check.Count - 1
            If Not vs.Contains(check(i)) Then count = count + 1 : uncovered.Add(check(i))
        Next i
        ' Example: this move hits Ground and Fire, and the other 3 moves cover Ground, Water, Fire
        ' and Electric. Count is 0, so the text reads "The 3 other attack move(s) already
        ' cover...".
        If count = 0 Then Return "The " & movecount - 1 & " other attack move(s) already cover the same non-dual type(s)."
        If count = 1 Then Return "The " & movecount - 1 & " other attack move(s) cover the same non-dual type(s) except " & uncovered(0) & "."
        ' Two or more types that no other move covers produce no remark.
        Return ""
    End Function

    'This copies information from one arraylist into another (without duplicates)
    Private Sub AddEff(ByRef into As ArrayList, ByRef from As ArrayList)
        ' New entries are appended in first-seen order; callers sort afterwards where order
        ' matters.
        For n = 0 To from.Count - 1 : If Not into.Contains(from(n)) Then into.Add(from(n))
        Next n
    End Sub

    'This constructs the message for the analysis
    Private Function ConstructMessage(ByVal i As Integer) As String
        Dim pName As String = data.Rows(i)("Pokemon") : Dim type As String = data.Rows(i)("Type") : Dim name As String = data.Rows(i)("Named")
        Dim move1 As String = data.Rows(i)("Move1") : Dim move2 As String = data.Rows(i)("Move2")
        Dim move3 As String = data.Rows(i)("Move3") : Dim move4 As String = data.Rows(i)("Move4")
        ' Ability is read from tblMyPokemon while everything else comes from data. This only lines
        ' up because both tables share the same row order.
        Dim hold As String = data.Rows(i)("HoldItem") : Dim ability As String = tblMyPokemon.Rows(i)("Ability")
        Dim pers As String = data.Rows(i)("Personality") : Dim EVHP As Integer = data.Rows(i)("EVHP") : Dim EVAtt As Integer = data.Rows(i)("EVAtt")
        Dim EVDef As Integer = data.Rows(i)("EVDef") : Dim EVSpA As Integer = data.Rows(i)("EVSp A") : Dim EVSpD As Integer = data.Rows(i)("EVSp D")
        Dim EVSpeed As Integer = data.Rows(i)("EVSpd")
        'Building the message
        Dim msg As String = pName & " "
        If Not cbTypeName.Checked Then msg = msg & "(" & type & ") - " & """" & name & """ "
        msg = msg & "@ " & hold & vbCrLf & ability & vbCrLf
        If Not cbEV.Checked Then
            ' A total of 0 prints "No EVs Assigned" instead of an empty line.
            Dim combined As Integer = EVHP + EVAtt + EVDef + EVSpA + EVSpD + EVSpeed
            If combined = 0 Then
                msg = msg & "No EVs Assigned" & vbCrLf
            Else
                If EVHP > 0 Then msg = msg & EVHP & " HP, "
                If EVAtt > 0 Then msg = msg & EVAtt & " Att, "
                If EVDef > 0 Then msg = msg & EVDef & " Def, "
                If EVSpA > 0 Then msg = msg & EVSpA & " Sp. Att, "
                If EVSpD > 0 Then msg = msg & EVSpD & " Sp. Def, "
                If EVSpeed > 0 Then msg = msg & EVSpeed & " Speed, "
                ' Example: 252 HP and 252 Speed give "252 HP, 252 Speed" once the trailing ", " is
                ' trimmed.
                msg = msg.Trim(" "c, ","c) & vbCrLf
            End If
        End If
        ' Moves come from data, so Hidden Power shows here with its type suffix.
        msg = msg & move1 & vbCrLf & move2 & vbCrLf & move3 & vbCrLf & move4 & vbCrLf
        If Not cbComments.Checked Then
            Dim comment As String = data.Rows(i)("Comments")
            If Not comment = "" Then
                msg = msg & vbCrLf & comment & vbCrLf
            End If
        End If
        Return msg & vbCrLf
    End Function

    'An ArrayList of the types the move (i = the row in mypokemon) is effective against
    Private Function GetEff(ByVal move As String, ByVal i As Integer) As ArrayList
        Dim type As String = GetMoveType(move, i)
        'Getting the type's effectiveness (every column of the move type's row that is above 0)
        Dim eff As New ArrayList
        ' The chart row whose Type equals the move type is used. Its columns from index 1 on are
        ' the types hit, and any value above 0 counts as effective. An unknown type gives an empty
        ' list.
        For z = 0 To tblStrWeakChart.Rows.Count - 1
            If tblStrWeakChart.Rows(z)("Type") = type Then
                For x = 1 To tblStrWeakChart.Columns.Count - 1
                    If tblStrWeakChart.Rows(z)(x) > 0 Then eff.Add(tblStrWeakChart.Columns(x).ToString)
                Next x
                Exit For
            End If
        Next z
        eff.Sort() : Return eff
    End Function

    'Gets the move type
    Private Function GetMoveType(ByVal move As String, ByVal i As Integer) As String
        Dim type As String = tblMoves.Rows(GetRow(tblMoves, "Move", move))("Type")
        ' Only the exact name "Hidden Power" is replaced by the stored HPType; any suffixed name
        ' would keep the table type.
        If move = "Hidden Power" Then type = tblMyPokemon.Rows(i)("HPType")
        Return type
    End Function

    'Sets the specified boxes down with the results if > 0
    Private Sub SetBoxes(ByRef ary As ArrayList, ByRef list As ListBox)
        ' Types are listed in the chart's row order with the number of selected Pokemon in that
        ' bucket. Example: two Pokemon 2x weak to Ice show "Ice (2)".
        For i = 0 To tblStrWeakChart.Rows.Count - 1
            Dim count As Integer = 0
            Dim compareStr As String = tblStrWeakChart.Rows(i)("Type")
            For n = 0 To ary.Count - 1 : If ary(n) = compareStr Then count = count + 1
            Next n
            If count > 0 Then list.Items.Add(compareStr & " (" & count & ")")
        Next i
    End Sub

End Class
