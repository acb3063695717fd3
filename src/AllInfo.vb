''' <summary>
''' Lets the user narrow the Pokemon table by chosen names, types, breeding groups, Exp, ability,
''' minimum stats, type matchup scores and learnable moves, then shows the remaining rows in a
''' sortable ListView. The shared pokelist holds tblPokemon row indexes. Refresh clears it and fills
''' it from the chosen names or from every row, then each Remove filter walks it backwards and drops
''' rows that fail. LoadResults and the column sorts both read pokelist, so a sort shows exactly the
''' rows the last Refresh kept. A single selected row can be handed to a Plan form through mainForm.
''' </summary>
Public Class AllInfo
    Inherits Pokemon2._0.BaseForm

    ''' <summary>
    ''' Row indexes into tblPokemon, not No values; every filter and sort reads
    ''' tblPokemon.Rows(pokelist(i)).
    ''' </summary>
    Dim pokelist As New ArrayList
    ''' <summary>
    ''' Index of the column last sorted. The starting value -1 means none yet, so the first click on
    ''' any column is treated as a new column.
    ''' </summary>
    Dim column As Integer = -1
    ''' <summary>
    ''' Direction of the last sort on column; it is only read when the same column is clicked again.
    ''' </summary>
    Dim ascend As Boolean
    ''' <summary>
    ''' Per-type score table reused for each Pokemon in RemoveNonStrong. Keys are type names, and
    ''' SortedList keeps them in key order for GetKey.
    ''' </summary>
    Dim result As SortedList = New SortedList

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' "Any" is added to the type and ability combos before their items load, so index 0 is "Any"
    ''' and the filters treat SelectedIndex 0 as no restriction. lstStrong gets one entry per type
    ''' chart row. The ListView starts with every row because pokelist is filled with all indexes
    ''' first.
    ''' </summary>
    Private Sub AllInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()

        LoadListData(lstPokemon, tblPokemon, "Pokemon")
        LoadListData(lstMoves, tblMoves, "Move")

        cboType1.Items.Add("Any")
        cboType2.Items.Add("Any")
        cboAbility.Items.Add("Any")

        For i As Integer = 0 To tblStrWeakChart.Rows.Count - 1
            lstStrong.Items.Add(tblStrWeakChart.Rows(i).Item("Type"))
        Next i

        LoadComboData(cboType1, tblStrWeakChart, "Type")
        LoadComboData(cboType2, tblStrWeakChart, "Type")
        LoadComboData(cboAbility, tblAbilities, "Ability")

        SetupComboBoxes()
        ' The 13 headers and 13 widths pair up by position. The header text is also used as the
        ' column name in the sort queries, so a renamed header must still match the table.
        SetupListView(lvInfo, "Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Type1,Type2,BreedingA,BreedingB,Exp", "70,39,39,39,39,39,39,39,60,60,76,76,60")
        SetupListViewCols()

        LoadAllPoke()
        LoadListViewData(lvInfo, tblPokemon, "Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Type1,Type2,BreedingA,BreedingB,Exp", pokelist)

        txtHP.Focus()
    End Sub
    Private Sub SetupComboBoxes()
        cboType1.SelectedIndex = 0
        cboType2.SelectedIndex = 0
        cboBreedA.SelectedIndex = 0
        cboBreedB.SelectedIndex = 0
        cboExp.SelectedIndex = 0
        cboAbility.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Columns 1 to 7 are the numeric stats and 12 is Exp; the rest stay left-aligned.
    ''' </summary>
    Private Sub SetupListViewCols()
        For i As Integer = 1 To 7
            lvInfo.Columns(i).TextAlign = HorizontalAlignment.Right
        Next i
        lvInfo.Columns(12).TextAlign = HorizontalAlignment.Right
    End Sub
    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub
    Private Sub txtMove_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMove.TextChanged
        TypeFind(lstMoves, txtMove.Text)
    End Sub
    Private Sub lstPokemon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.DoubleClick
        cmdSelect.PerformClick()
    End Sub
    Private Sub lstPokemonSelected_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemonSelected.DoubleClick
        cmdDeselect.PerformClick()
    End Sub
    Private Sub lstMoves_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMoves.DoubleClick
        cmdSelect2.PerformClick()
    End Sub
    Private Sub lstMovesSelected_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMovesSelected.DoubleClick
        cmdDeselect2.PerformClick()
    End Sub
    ''' <summary>
    ''' Any selection in the selected list fires cmdDeselect, so picking a name there moves it
    ''' straight back, the same as a double-click.
    ''' </summary>
    Private Sub lstPokemonSelected_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemonSelected.SelectedIndexChanged
        cmdDeselect.PerformClick()
    End Sub
    Private Sub lstMovesSelected_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMovesSelected.SelectedIndexChanged
        cmdDeselect2.PerformClick()
    End Sub
#Region "Choose Pokemon/Move"
    ''' <summary>
    ''' Moves the name from the source list to the selected list, so each name sits in exactly one
    ''' of the two; nothing happens when no item is selected.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If lstPokemon.SelectedIndex <> -1 Then
            lstPokemonSelected.Items.Add(lstPokemon.SelectedItem)
            lstPokemon.Items.RemoveAt(lstPokemon.SelectedIndex)
        End If
    End Sub
    Private Sub cmdDeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselect.Click
        If lstPokemonSelected.SelectedIndex <> -1 Then
            lstPokemon.Items.Add(lstPokemonSelected.SelectedItem)
            lstPokemonSelected.Items.RemoveAt(lstPokemonSelected.SelectedIndex)
        End If
    End Sub
    ''' <summary>
    ''' Every name is copied back first and the list is cleared afterwards, because removing items
    ''' inside the loop would shift the indexes it reads.
    ''' </summary>
    Private Sub cmdDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselectAll.Click
        For i As Integer = 0 To lstPokemonSelected.Items.Count - 1
            lstPokemon.Items.Add(lstPokemonSelected.Items(i))
        Next
        lstPokemonSelected.Items.Clear()
    End Sub
    Private Sub cmdSelect2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect2.Click
        If lstMoves.SelectedIndex <> -1 Then
            lstMovesSelected.Items.Add(lstMoves.SelectedItem)
            lstMoves.Items.RemoveAt(lstMoves.SelectedIndex)
        End If
    End Sub
    Private Sub cmdDeselect2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselect2.Click
        If lstMovesSelected.SelectedIndex <> -1 Then
            lstMoves.Items.Add(lstMovesSelected.SelectedItem)
            lstMovesSelected.Items.RemoveAt(lstMovesSelected.SelectedIndex)
        End If
    End Sub
    Private Sub cmdDeselectAll2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselectAll2.Click
        For i As Integer = 0 To lstMovesSelected.Items.Count - 1
            lstMoves.Items.Add(lstMovesSelected.Items(i))
        Next
        lstMovesSelected.Items.Clear()
    End Sub
    ''' <summary>
    ''' Move-only mode and the FRLG/Emerald boxes exclude each other: checking move-only clears and
    ''' locks both of them. cbAuto can only be used, and only stays checked, while move-only is on.
    ''' These flags decide which Level values RemoveNonMoves accepts.
    ''' </summary>
    Private Sub cbMoveOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMoveOnly.CheckedChanged
        If cbMoveOnly.Checked Then
            cbAuto.Enabled = True

            cbFRLG.Checked = False
            cbFRLG.Enabled = False

            cbEmerald.Checked = False
            cbEmerald.Enabled = False
        Else
            cbAuto.Enabled = False
            cbAuto.Checked = False

            cbFRLG.Enabled = True
            cbEmerald.Enabled = True
        End If
    End Sub
    Private Sub cbFRLG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFRLG.CheckedChanged
        If cbFRLG.Checked Then
            cbMoveOnly.Checked = False
            cbMoveOnly.Enabled = False
        Else
            cbMoveOnly.Enabled = True
        End If
    End Sub
    Private Sub cbEmerald_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEmerald.CheckedChanged
        If cbEmerald.Checked Then
            cbMoveOnly.Checked = False
            cbMoveOnly.Enabled = False
        Else
            cbMoveOnly.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all six minimum-stat boxes, so they share the same CheckNumeric key rule.
    ''' </summary>
    Private Sub txtAtt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAtt.KeyPress, txtSpeed.KeyPress, txtSpAtt.KeyPress, txtSpDef.KeyPress, txtHP.KeyPress, txtDef.KeyPress
        CheckNumeric(e)
    End Sub
#End Region
#Region "Refresh"
    ''' <summary>
    ''' The order matters. pokelist is emptied, then RemoveNonSelectedPokemon refills it, and only
    ''' then can the filters remove rows. RemoveNonMoves runs last, so its per-row move scan and
    ''' progress bar cover only the rows every other filter kept. The count label shows the final
    ''' size.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        pokelist.Clear()
        RemoveNonSelectedPokemon()
        RemoveNonTypes()
        RemoveNonBreeds()
        RemoveNonExp()
        RemoveNonAbility()
        RemoveBelowMinStats()
        RemoveNonStrong()
        RemoveNonMoves()
        lblCount.Text = pokelist.Count & " Rows Selected"
        LoadResults()
    End Sub

#Region "Refresh Criteria"
    ''' <summary>
    ''' A Pokemon is kept only if, for every type checked in lstStrong, its score in result lies
    ''' between toScore and fromScore inclusive; fromScore is the upper bound. Example: from "2weak"
    ''' (1) to "2str" (-1) keeps scores -1, 0 and 1 and drops 2. With nothing checked, the filter is
    ''' skipped.
    ''' </summary>
    Private Sub RemoveNonStrong()
        If lstStrong.CheckedItems.Count > 0 Then
            For i As Integer = pokelist.Count - 1 To 0 Step -1
                For n As Integer = 0 To result.Count - 1
                    ' Zeroes the previous Pokemon's scores before this row's values are applied.
                    ' Keys are taken from tblStrWeakChart columns 1 onward, skipping column 0.
                    result(tblStrWeakChart.Columns(n + 1).ToString) = 0
                Next

                Dim typ1 As String = tblPokemon.Rows(pokelist.Item(i)).Item("Type1")
                Dim typ2 As String = tblPokemon.Rows(pokelist.Item(i)).Item("Type2")

                ' Both types and the ability are applied to the same result table for this row.
                SetStrWeak(typ1, result)
                SetStrWeak(typ2, result)
                SetAbility(pokelist.Item(i), result)

                For n As Integer = 0 To result.Count - 1
                    Dim typeName As String = result.GetKey(n)
                    Dim score As Integer = result.Item(typeName)
                    Dim fromScore As Integer
                    Dim toScore As Integer

                    fromScore = GetFromScore()
                    toScore = GetToScore()

                    ' Only checked types are tested. The first failing one removes the row, and
                    ' Exit For stops further checks, since i no longer refers to that row.
                    If lstStrong.CheckedItems.Contains(typeName) Then
                        If Not (score <= fromScore And score >= toScore) Then
                            pokelist.RemoveAt(i)
                            Exit For
                        End If
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Lower bound for RemoveNonStrong, with one radio button per level. If no button in the group
    ''' is checked, the function returns 0, the Integer default.
    ''' </summary>
    Private Function GetToScore() As Integer
        If rbto4weak.Checked Then
            GetToScore = 2
        ElseIf rbto2weak.Checked Then
            GetToScore = 1
        ElseIf rbtonml.Checked Then
            GetToScore = 0
        ElseIf rbto2str.Checked Then
            GetToScore = -1
        ElseIf rbto4str.Checked Then
            GetToScore = -3
        ElseIf rbtoimm.Checked Then
            GetToScore = -20
        End If
    End Function
    ''' <summary>
    ''' Upper bound. Its strong and immune values (-2, -5) differ from GetToScore's (-3, -20), so a
    ''' range from "4str" to "4str" keeps scores -3 and -2.
    ''' </summary>
    Private Function GetFromScore() As Integer
        If rbfr4weak.Checked Then
            GetFromScore = 2
        ElseIf rbfr2weak.Checked Then
            GetFromScore = 1
        ElseIf rbfrnml.Checked Then
            GetFromScore = 0
        ElseIf rbfr2str.Checked Then
            GetFromScore = -1
        ElseIf rbfr4str.Checked Then
            GetFromScore = -2
        ElseIf rbfrimm.Checked Then
            GetFromScore = -5
        End If
    End Function
    ''' <summary>
    ''' Each box's minimum is read once. A row is dropped at its first stat below the minimum, and
    ''' the ElseIf chain keeps a removed index from being read again.
    ''' </summary>
    Private Sub RemoveBelowMinStats()
        Dim HP As Integer = GetStatValue(txtHP.Text)
        Dim att As Integer = GetStatValue(txtAtt.Text)
        Dim def As Integer = GetStatValue(txtDef.Text)
        Dim speed As Integer = GetStatValue(txtSpeed.Text)
        Dim spatt As Integer = GetStatValue(txtSpAtt.Text)
        Dim spdef As Integer = GetStatValue(txtSpDef.Text)

        For i As Integer = pokelist.Count - 1 To 0 Step -1
            If tblPokemon.Rows(pokelist.Item(i)).Item("HP") < HP Then
                pokelist.RemoveAt(i)
            ElseIf tblPokemon.Rows(pokelist.Item(i)).Item("Att") < att Then
                pokelist.RemoveAt(i)
            ElseIf tblPokemon.Rows(pokelist.Item(i)).Item("Def") < def Then
                pokelist.RemoveAt(i)
            ElseIf tblPokemon.Rows(pokelist.Item(i)).Item("Spd") < speed Then
                pokelist.RemoveAt(i)
            ElseIf tblPokemon.Rows(pokelist.Item(i)).Item("Sp A") < spatt Then
                pokelist.RemoveAt(i)
            ElseIf tblPokemon.Rows(pokelist.Item(i)).Item("Sp D") < spdef Then
                pokelist.RemoveAt(i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' An empty box gives 0, which sets no minimum for nonnegative stats. Other text goes through
    ''' CInt, which throws for text it cannot convert or that is out of Integer range.
    ''' </summary>
    Private Function GetStatValue(ByVal text As String) As Integer
        If text = "" Then
            Return 0
        End If

        Return CInt(text)
    End Function
    ''' <summary>
    ''' Keeps rows whose Ability text starts or ends with the chosen name, so a value holding two
    ''' names passes for either the first or the last one.
    ''' </summary>
    Private Sub RemoveNonAbility()
        If cboAbility.SelectedIndex > 0 Then
            For i As Integer = pokelist.Count - 1 To 0 Step -1
                If Not tblPokemon.Rows(pokelist.Item(i)).Item("Ability").StartsWith(cboAbility.SelectedItem) And Not tblPokemon.Rows(pokelist.Item(i)).Item("Ability").EndsWith(cboAbility.SelectedItem) Then
                    pokelist.RemoveAt(i)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Requires an exact match with the chosen Exp entry; index 0 means no filter.
    ''' </summary>
    Private Sub RemoveNonExp()
        If cboExp.SelectedIndex > 0 Then
            For i As Integer = pokelist.Count - 1 To 0 Step -1
                If Not tblPokemon.Rows(pokelist.Item(i)).Item("Exp") = cboExp.SelectedItem Then
                    pokelist.RemoveAt(i)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each breeding combo, when set, needs its group in BreedingA or BreedingB. Setting both
    ''' combos keeps only rows that hold both groups, in either column.
    ''' </summary>
    Private Sub RemoveNonBreeds()
        If cboBreedA.SelectedIndex > 0 Then
            For i As Integer = pokelist.Count - 1 To 0 Step -1
                If Not tblPokemon.Rows(pokelist.Item(i)).Item("BreedingA") = cboBreedA.SelectedItem And Not tblPokemon.Rows(pokelist.Item(i)).Item("BreedingB") = cboBreedA.SelectedItem Then
                    pokelist.RemoveAt(i)
                End If
            Next
        End If
        If cboBreedB.SelectedIndex > 0 Then
            For i As Integer = pokelist.Count - 1 To 0 Step -1
                If Not tblPokemon.Rows(pokelist.Item(i)).Item("BreedingA") = cboBreedB.SelectedItem And Not tblPokemon.Rows(pokelist.Item(i)).Item("BreedingB") = cboBreedB.SelectedItem Then
                    pokelist.RemoveAt(i)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each chosen type must appear as Type1 or Type2, so choosing two different types keeps only
    ''' rows having both, in either order.
    ''' </summary>
    Private Sub RemoveNonTypes()
        If cboType1.SelectedIndex > 0 Then
            For i As Integer = pokelist.Count - 1 To 0 Step -1
                If Not tblPokemon.Rows(pokelist.Item(i)).Item("Type1") = cboType1.SelectedItem And Not tblPokemon.Rows(pokelist.Item(i)).Item("Type2") = cboType1.SelectedItem Then
                    pokelist.RemoveAt(i)
                End If
            Next
        End If
        If cboType2.SelectedIndex > 0 Then
            For i As Integer = pokelist.Count - 1 To 0 Step -1
                If Not tblPokemon.Rows(pokelist.Item(i)).Item("Type1") = cboType2.SelectedItem And Not tblPokemon.Rows(pokelist.Item(i)).Item("Type2") = cboType2.SelectedItem Then
                    pokelist.RemoveAt(i)
                End If
            Next
        End If
    End Sub
#End Region
#Region "Load Refresh Results"
    ''' <summary>
    ''' Rebuilds the ListView from pokelist in its current order. Each row index is passed as both
    ''' trailing arguments of LoadListViewData, where the sorts pass a first and a last row.
    ''' </summary>
    Private Sub LoadResults()
        lvInfo.Items.Clear()
        For i As Integer = 0 To pokelist.Count - 1
            LoadListViewData(lvInfo, tblPokemon, "Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Type1,Type2,BreedingA,BreedingB,Exp", pokelist(i), pokelist(i))
        Next
    End Sub
    ''' <summary>
    ''' For each remaining Pokemon, every selected move must be found in its tblPokeMoves range from
    ''' GetStartSearch to GetEndSearch, inclusive, with a Level the check boxes accept. The progress
    ''' form advances one step per Pokemon.
    ''' </summary>
    Private Sub RemoveNonMoves()
        If lstMovesSelected.Items.Count > 0 Then
            loadForm.Show()
            loadForm.pbLoad.Value = 0
            loadForm.pbLoad.Maximum = pokelist.Count

            For i As Integer = pokelist.Count - 1 To 0 Step -1
                Dim end1 As Integer
                Dim start As Integer
                Dim num As Integer = tblPokemon.Rows(pokelist.Item(i))("No")
                Dim found As Boolean
                Dim j As Integer

                start = GetStartSearch(num)
                end1 = GetEndSearch(start, num)
                ' found starts True and is cleared only when some selected move is missing.
                found = True

                For n As Integer = 0 To lstMovesSelected.Items.Count - 1
                    ' Which rows count: move-only with cbAuto needs a Level above 0, move-only
                    ' alone needs above 1, and otherwise any Level above -2 counts. FRLG also
                    ' accepts -2 and Emerald accepts -3. A match leaves the loop early, with j
                    ' still inside the range.
                    For j = start To end1
                        If cbMoveOnly.Checked Then
                            If tblPokeMoves.Rows(j).Item("Move") = lstMovesSelected.Items(n) Then
                                If cbAuto.Checked Then
                                    If tblPokeMoves.Rows(j).Item("Level") > 0 Then
                                        Exit For
                                    End If
                                Else
                                    If tblPokeMoves.Rows(j).Item("Level") > 1 Then
                                        Exit For
                                    End If
                                End If
                            End If
                        Else
                            If tblPokeMoves.Rows(j).Item("Move") = lstMovesSelected.Items(n) Then
                                If tblPokeMoves.Rows(j).Item("Level") > -2 Then
                                    Exit For
                                End If
                            End If
                        End If
                        If cbFRLG.Checked Then
                            If tblPokeMoves.Rows(j).Item("Move") = lstMovesSelected.Items(n) Then
                                If tblPokeMoves.Rows(j).Item("Level") = -2 Then
                                    Exit For
                                End If
                            End If
                        End If
                        If cbEmerald.Checked Then
                            If tblPokeMoves.Rows(j).Item("Move") = lstMovesSelected.Items(n) Then
                                If tblPokeMoves.Rows(j).Item("Level") = -3 Then
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    ' A loop that runs to the end leaves j one past end1; for example, start 10
                    ' and end1 14 leave j = 15. That means the move had no accepted row, so later
                    ' moves need not be checked.
                    If j = end1 + 1 Then
                        found = False
                        Exit For
                    End If
                Next

                If Not found Then
                    pokelist.RemoveAt(i)
                End If
                loadForm.pbLoad.PerformStep()
            Next

        End If
        ' Hide runs whether or not the progress form was shown, so every Refresh ends with it
        ' hidden.
        loadForm.Hide()
    End Sub
    ''' <summary>
    ''' Fills pokelist from scratch. The selected names become row indexes through GetRow, or every
    ''' row is added when none are chosen. The order follows the selected list, and LoadResults
    ''' keeps that order.
    ''' </summary>
    Private Sub RemoveNonSelectedPokemon()
        If lstPokemonSelected.Items.Count > 0 Then
            For i As Integer = 0 To lstPokemonSelected.Items.Count - 1
                pokelist.Add(GetRow(tblPokemon, "Pokemon", lstPokemonSelected.Items(i)))
            Next
        Else
            LoadAllPoke()
        End If
        loadForm.pbLoad.PerformStep()
    End Sub
#End Region
#End Region
    ''' <summary>
    ''' Adds row indexes 0 to Count-1, one per tblPokemon row, in table order.
    ''' </summary>
    Private Sub LoadAllPoke()
        For i As Integer = 0 To tblPokemon.Rows.Count - 1
            pokelist.Add(i)
        Next
    End Sub

#Region "Sort Columns"
    ''' <summary>
    ''' A new column sorts descending first, and clicking the same column again toggles the
    ''' direction. Plan is turned off before the list is rebuilt and stays off until a row is
    ''' selected again.
    ''' </summary>
    Private Sub lvInfo_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvInfo.ColumnClick
        Dim col As Integer = e.Column

        SetPath = thePath4
        cmdPlan.Enabled = False

        If col = column Then
            If ascend Then
                SortDesc(col)
                ascend = False
            Else
                SortAsc(col)
                ascend = True
            End If
        Else
            column = col
            SortDesc(col)
            ascend = False
        End If

    End Sub
    ''' <summary>
    ''' Builds an IN list from each kept row's No, then asks SelectData for those rows ordered by
    ''' the clicked header. Example: kept No values 1, 4 and 7 sorted on HP give "Where [No] in
    ''' (1,4,7) Order By [HP] DESC".
    ''' </summary>
    Private Sub SortDesc(ByVal col As Integer)
        Dim data As ArrayList = GetSplitData("Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Type1,Type2,BreedingA,BreedingB,Exp")
        Dim tbl As DataTable
        Dim sel As String = "Where [No] in ("
        ' With no rows listed there is nothing to sort, and the list would never be closed.
        If pokelist.Count = 0 Then Exit Sub
        For i As Integer = 0 To pokelist.Count - 1
            If i = pokelist.Count - 1 Then
                sel &= tblPokemon.Rows(pokelist.Item(i)).Item("No") & ")"
            Else
                sel &= tblPokemon.Rows(pokelist.Item(i)).Item("No") & ","
            End If
        Next
        tbl = SelectData("Pokemon", data, sel & " Order By [" & lvInfo.Columns(col).Text & "] DESC")

        lvInfo.Items.Clear()
        LoadListViewData(lvInfo, tbl, "Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Type1,Type2,BreedingA,BreedingB,Exp", 0, tbl.Rows.Count - 1)
    End Sub
    ''' <summary>
    ''' Runs the same query as SortDesc without DESC, so the default ascending order applies.
    ''' </summary>
    Private Sub SortAsc(ByVal col As Integer)
        Dim data As ArrayList = GetSplitData("Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Type1,Type2,BreedingA,BreedingB,Exp")
        Dim tbl As DataTable
        Dim sel As String = "Where [No] in ("
        ' With no rows listed there is nothing to sort, and the list would never be closed.
        If pokelist.Count = 0 Then Exit Sub
        For i As Integer = 0 To pokelist.Count - 1
            If i = pokelist.Count - 1 Then
                sel &= tblPokemon.Rows(pokelist.Item(i)).Item("No") & ")"
            Else
                sel &= tblPokemon.Rows(pokelist.Item(i)).Item("No") & ","
            End If
        Next
        tbl = SelectData("Pokemon", data, sel & " Order By [" & lvInfo.Columns(col).Text & "]")

        lvInfo.Items.Clear()
        LoadListViewData(lvInfo, tbl, "Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Type1,Type2,BreedingA,BreedingB,Exp", 0, tbl.Rows.Count - 1)
    End Sub
#End Region

    Private Sub cbGrid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrid.CheckedChanged
        If cbGrid.Checked Then
            lvInfo.GridLines = True
        Else
            lvInfo.GridLines = False
        End If
    End Sub

    Private Sub cmdPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlan.Click
        ' Needs exactly one selected row. Its first sub-item, the name, is turned back into a row
        ' number by GetRow and handed to a new Plan form.
        Dim selectedItems As New ListView.SelectedListViewItemCollection(lvInfo)
        Dim num As Integer
        If selectedItems.Count = 1 Then
            num = GetRow(tblPokemon, "Pokemon", selectedItems(0).SubItems(0).Text)
            Dim planForm As New Plan
            planForm.SetPokemonNo = num
            mainForm.NewForm(planForm)
        End If
    End Sub

    ''' <summary>
    ''' Plan is enabled only for a single selection, and only while mainForm.miPokemon is enabled.
    ''' </summary>
    Private Sub lvInfo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvInfo.SelectedIndexChanged
        Dim selectedItems As New ListView.SelectedListViewItemCollection(lvInfo)

        cmdPlan.Enabled = False

        If selectedItems.Count = 1 Then
            If mainForm.miPokemon.Enabled = True Then
                cmdPlan.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every type in lstStrong, which turns off the RemoveNonStrong filter at the next
    ''' Refresh.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For i As Integer = 0 To lstStrong.Items.Count - 1
            lstStrong.SetItemChecked(i, False)
        Next
    End Sub
End Class
