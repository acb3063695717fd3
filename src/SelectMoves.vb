''' <summary>
''' Lets the user pick up to four moves for the current entry from the tblPokeMoves rows between
''' startSearch and endSearch, then hands the picks back to the calling form. Each radio button's
''' handler rebuilds lstMoves from that row range. It tags each move with a suffix for its Level
''' code: none for 1 to 100, "!" above 100, "*" for 0, "**" for -1, "***" for -2 and "#" for -3. It
''' then calls CheckMoves to drop any move whose bare name is already selected. Selecting in either
''' list calls UpdateListData, which strips the suffix to find the move in tblMoves and reads the
''' suffix back to fill the level boxes. cmdSelect enables OK when the fourth move is added, every
''' deselect disables it, and OK stores the selection as an ArrayList in PassData of
''' Main.GetCurrentForm.
''' </summary>
Public Class SelectMoves
    Inherits BaseForm
    ''' <summary>
    ''' First and last row index of tblPokeMoves, both inclusive, that every filter handler scans;
    ''' UpdateListData works out the same range again rather than reading these.
    ''' </summary>
    Dim startSearch As Integer
    Dim endSearch As Integer

    Private Sub SelectMoves_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        Me.Text = "Select Moves"
        ' Headers and widths are comma lists matched by position, eight of each.
        SetupListView(Me.lvBasicData, "Move,Type,AP,Acc,PP,Contest Type,Jam,Appeal", "83,73,35,40,35,82,35,45")
        ' The range must be set before rbAll is checked below, because that check fires
        ' rbAll_CheckedChanged, which loops from startSearch to endSearch.
        startSearch = GetStartSearch(num)
        endSearch = GetEndSearch(startSearch, num)
        ' Preselected moves go in before the first list build so that the build and CheckMoves can
        ' keep them out of lstMoves.
        AddPreselectedMoves()
        ' Checking rbAll raises its CheckedChanged handler, which fills lstMoves for the first
        ' time.
        Me.rbAll.Checked = True
        ' Must follow SetupListView, since the columns it indexes exist only after that call.
        SetupColumnAlign()
    End Sub

    ''' <summary>
    ''' Right-aligns the numeric columns: indexes 2 to 4 are AP, Acc and PP, and 6 and 7 are Jam and
    ''' Appeal, while Contest Type at 5 keeps the default alignment.
    ''' </summary>
    Private Sub SetupColumnAlign()
        Me.lvBasicData.Columns(2).TextAlign = HorizontalAlignment.Right
        Me.lvBasicData.Columns(3).TextAlign = HorizontalAlignment.Right
        Me.lvBasicData.Columns(4).TextAlign = HorizontalAlignment.Right
        Me.lvBasicData.Columns(6).TextAlign = HorizontalAlignment.Right
        Me.lvBasicData.Columns(7).TextAlign = HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' Copies moveList into lstSelected in order, as stored; CheckMoves compares bare names, so a
    ''' preselected move is hidden from lstMoves whatever suffix it carries.
    ''' </summary>
    Private Sub AddPreselectedMoves()
        Dim i As Integer
        For i = 0 To moveList.Count - 1
            Me.lstSelected.Items.Add(moveList(i))
        Next
    End Sub

    ''' <summary>
    ''' Lists every way the entry learns a move, one branch per Level code; the suffix keeps the
    ''' codes apart in the list and is what UpdateListData reads back. For example, a "Counter" row
    ''' with Level -2 appears as "Counter***". Rows whose Level fits no branch, such as -9, are not
    ''' listed.
    ''' </summary>
    Private Sub rbAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()

        For i = startSearch To endSearch
            If (tblPokeMoves.Rows(i).Item("Level") >= 1) And (tblPokeMoves.Rows(i).Item("Level") <= 100) Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move")) = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move"))
                End If
            ElseIf tblPokeMoves.Rows(i).Item("Level") > 100 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "!") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "!")
                End If
            ElseIf tblPokeMoves.Rows(i).Item("Level") = 0 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "*") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "*") 'TM
                End If
            ElseIf tblPokeMoves.Rows(i).Item("Level") = -1 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "**") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "**") 'Egg
                End If
            ElseIf tblPokeMoves.Rows(i).Item("Level") = -2 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "***") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "***") 'FRLG
                End If
            ElseIf tblPokeMoves.Rows(i).Item("Level") = -3 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "#") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "#") 'Emerald
                End If
            End If
        Next
        ' The Contains checks above only catch the same suffix; this call also drops moves
        ' selected under a different suffix.
        CheckMoves()
    End Sub

    ''' <summary>
    ''' Fills the detail view for the selected item of list, the list the user clicked; list2 is the
    ''' other list.
    ''' </summary>
    Private Sub UpdateListData(ByRef list As ListBox, ByRef list2 As ListBox)
        Dim moveRow, row, j, i As Integer
        ' Clearing the other list keeps only one selection highlighted; its SelectedIndexChanged
        ' handler then sees -1 and does nothing, so the two handlers never call each other back.
        list2.SelectedIndex = -1

        ' Trim strips the given character from both ends, one call per suffix character, so
        ' "Counter***" becomes "Counter" for the tblMoves lookup.
        moveRow = GetRow(tblMoves, "Move", list.SelectedItem.Trim("*").Trim("!").Trim("#"))
        Me.lvBasicData.Items.Clear()
        ' Passing moveRow as both start and end loads just this one row; these are table field
        ' names, so "ContestType" has no space, unlike the header.
        LoadListViewData(Me.lvBasicData, tblMoves, ("Move,Type,AP,Acc,PP,ContestType,Jam,Appeal"), moveRow, moveRow)
        ' Both description boxes are overwritten on every selection, so the location text appended
        ' below never piles up.
        Me.txtDesc.Text = tblMoves.Rows(moveRow).Item("Info")
        Me.txtContestDesc.Text = tblMoves.Rows(moveRow).Item("ContestInfo")

        ' Matches the exact list text, suffix included, so a location is added only to these named
        ' level -2 entries; other names get none.
        Select Case list.Items.Item(list.SelectedIndex)
            Case "Mega Punch***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Route 4, just outside the exit of Mt Moon (Left One)."
            Case "Mega Kick***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Route 4, just outside the exit of Mt Moon (Right One)."
            Case "Seismic Toss***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Back of Pewter Museum (Use CUT to get to the back room)."
            Case "Dream Eater***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: You can see the guy from the start, but you need CUT or SURF to get to him."
            Case "Rock Slide***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Inside Rock Tunnel, From Lavender Town entrance, go down to the next floor, then move down the screen; he has a yellow hat."
            Case "Counter***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Talk to guy behind counter on right side on third floor in the Celadon Mart."
            Case "Softboiled***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Talk to the old man standing outside his house with the pool of water at Celadon City; need SURF to get it."
            Case "Mimic***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Give the copycat girl a Pokedoll; she is in Saffron City on the west side."
            Case "Thunder Wave***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Girl in Silph Co on second floor on the left."
            Case "Substitute***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Outside the Safari Zone in Fuschsia City."
            Case "Metronome***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Second room of laboratory on Cinnabar Island."
            Case "Double-Edge***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: At the end of Victory Road, just inside the exit to Indigo Plateau."
            Case "Explosion***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Talk to Northern Hiker on Sevii Island 1; he is far from the Pokemon Center; " & _
                                                     " surf right, then up, go through the grass fields, surf some more, and climb some stairs."
            Case "Blast Burn***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: A house on Sevii Island 2."
            Case "Frenzy Plant***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: A house on Sevii Island 2."
            Case "Hydro Cannon***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: A house on Sevii Island 2."
            Case "Body Slam***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Found in a house with 2 people on Sevii Island 4, right of Breeding Center."
            Case "Swords Dance***"
                Me.txtDesc.Text &= vbCrLf & vbCrLf & "Location: Guy standing on bridge on Sevii Island 7."

        End Select
        ' Suffix order matters: "Mega Punch***" also ends with "**" and "*", so the longest suffix
        ' is tested first; testing "*" first would label tutor and egg moves as TM or HM.
        If list.SelectedItem.EndsWith("***") Then
            Me.txtLevel.Text = "FR/LG Move Tutor"
            Me.txtRGLevel.Text = "FR/LG Move Tutor"
        ElseIf list.SelectedItem.EndsWith("**") Then
            Me.txtLevel.Text = "Egg Move"
            Me.txtRGLevel.Text = "Egg Move"
        ElseIf list.SelectedItem.EndsWith("*") Then
            ' Both tables are scanned in full without stopping; if a move is in both, the TM
            ' number set by the second loop is what remains.
            For row = 0 To tblHMs.Rows.Count - 1
                If tblHMs.Rows(row).Item("Move") = list.SelectedItem.Trim("*") Then
                    Me.txtLevel.Text = "HM " & tblHMs.Rows(row).Item("No")
                    Me.txtRGLevel.Text = Me.txtLevel.Text
                End If
            Next
            For row = 0 To tblTMs.Rows.Count - 1
                If tblTMs.Rows(row).Item("Move") = list.SelectedItem.Trim("*") Then
                    Me.txtLevel.Text = "TM " & tblTMs.Rows(row).Item("No")
                    Me.txtRGLevel.Text = Me.txtLevel.Text
                End If
            Next
        ElseIf list.SelectedItem.EndsWith("!") Then
            Me.txtLevel.Text = "R/S Move Tutor"
            Me.txtRGLevel.Text = "R/S Move Tutor"
        ElseIf list.SelectedItem.EndsWith("#") Then
            Me.txtLevel.Text = "Emerald Move Tutor"
            Me.txtRGLevel.Text = "Emerald Move Tutor"
        Else
            ' A bare name means a level-learned move, so the code searches the entry's rows for
            ' the first one with this name in column 1 and column 2 above 0 or equal to -9. For
            ' example, a row holding -9 and 12 shows "Cannot Learn" in txtLevel and 12 in
            ' txtRGLevel.
            i = GetStartSearch(num)
            j = GetEndSearch(i, num)
            For row = i To j
                If (tblPokeMoves.Rows(row).Item(1) = CStr(list.SelectedItem).TrimEnd("*"c)) And _
                    (tblPokeMoves.Rows(row).Item(2) > 0 Or tblPokeMoves.Rows(row).Item(2) = -9) Then
                    Me.txtLevel.Text = tblPokeMoves.Rows(row).Item(2)
                    Me.txtRGLevel.Text = tblPokeMoves.Rows(row).Item(3)
                    If txtLevel.Text = "-9" Then
                        txtLevel.Text = "Cannot Learn"
                    End If
                    If txtRGLevel.Text = "-9" Then
                        txtRGLevel.Text = "Cannot Learn"
                    End If
                    ' Stops at the first matching row, so later rows for the same move are
                    ' ignored.
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub lstMoves_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMoves.SelectedIndexChanged
        ' The guard skips the event raised when UpdateListData sets this list's index to -1.
        If lstMoves.SelectedIndex >= 0 Then
            UpdateListData(lstMoves, lstSelected)
        End If
    End Sub

    ''' <summary>
    ''' Shows only Level 1 to 100, added with no suffix.
    ''' </summary>
    Private Sub rbLeraned_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLeraned.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()
        For i = startSearch To endSearch
            If (tblPokeMoves.Rows(i).Item("Level") >= 1) And (tblPokeMoves.Rows(i).Item("Level") <= 100) Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move")) = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move"))
                End If
            End If
        Next
        CheckMoves()
    End Sub

    ''' <summary>
    ''' Shows Level 0 with "*"; UpdateListData later tells TM from HM by looking the name up in
    ''' tblHMs and tblTMs.
    ''' </summary>
    Private Sub rbTMHM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTMHM.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()

        For i = startSearch To endSearch
            If tblPokeMoves.Rows(i).Item("Level") = 0 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "*") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "*") 'TM
                End If
            End If
        Next
        CheckMoves()
    End Sub

    ''' <summary>
    ''' Shows Level -1 with "**".
    ''' </summary>
    Private Sub rbEgg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEgg.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()
        For i = startSearch To endSearch
            If tblPokeMoves.Rows(i).Item("Level") = -1 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "**") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "**") 'Egg
                End If
            End If
        Next
        CheckMoves()
    End Sub

    ''' <summary>
    ''' Shows Level above 100 with "!".
    ''' </summary>
    Private Sub rbRS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRS.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()
        For i = startSearch To endSearch
            If tblPokeMoves.Rows(i).Item("Level") > 100 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "!") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "!")
                End If
            End If
        Next
        CheckMoves()
    End Sub

    ''' <summary>
    ''' Shows Level -2 with "***"; only these entries can get location text in UpdateListData.
    ''' </summary>
    Private Sub rbFRLG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFRLG.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()
        For i = startSearch To endSearch
            If tblPokeMoves.Rows(i).Item("Level") = -2 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "***") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "***") 'FRLG
                End If
            End If
        Next
        CheckMoves()
    End Sub

    ''' <summary>
    ''' Shows Level -3 with "#".
    ''' </summary>
    Private Sub rbEmerald_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEmerald.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()
        For i = startSearch To endSearch
            If tblPokeMoves.Rows(i).Item("Level") = -3 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "#") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move") & "#") 'Emerald
                End If
            End If
        Next
        CheckMoves()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If Me.lstMoves.SelectedIndex >= 0 Then
            ' Four is the limit; a fifth attempt only shows a message.
            If Me.lstSelected.Items.Count < 4 Then
                Me.lstSelected.Items.Add(Me.lstMoves.SelectedItem)
                ' SelectedIndex still points at the item just copied, because adding to
                ' lstSelected does not change lstMoves.
                Me.lstMoves.Items.RemoveAt(Me.lstMoves.SelectedIndex)
                If Me.lstSelected.Items.Count = 4 Then
                    Me.cmdOK.Enabled = True
                End If
                ' Removes entries of the same move under other suffixes from lstMoves.
                CheckMoves()
            Else
                MsgBox("You cannot have more than 4 moves!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information)
            End If
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Removes from lstMoves every entry whose bare name is a selected move's bare name. This stops
    ''' the same move from being offered again under another suffix, for example "Counter" after
    ''' "Counter***" is picked.
    ''' </summary>
    Private Sub CheckMoves()
        Dim i, j As Integer

        For i = 0 To Me.lstSelected.Items.Count - 1
            ' Walks backwards so RemoveAt never shifts an index that has not been checked yet.
            For j = Me.lstMoves.Items.Count - 1 To 0 Step -1
                ' Both sides are reduced to bare names before comparing, so "Counter" and
                ' "Counter***" match.
                If CBool(Me.lstMoves.Items(j).Trim("*").Trim("!").Trim("#") = Me.lstSelected.Items(i).Trim("*").Trim("!").Trim("#")) = True Then
                    Me.lstMoves.Items.RemoveAt(j)
                End If
            Next
        Next
    End Sub

    Private Sub lstMoves_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMoves.DoubleClick
        ' Goes through cmdSelect so the same empty check and four-move limit apply.
        Me.cmdSelect.PerformClick()
    End Sub

    Private Sub cmdDeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselect.Click
        If Me.lstSelected.SelectedIndex >= 0 Then
            Me.lstSelected.Items.RemoveAt(Me.lstSelected.SelectedIndex)
            ' Rebuilds lstMoves so the freed move is offered again.
            RefreshMoves()
            ' The selection now holds fewer than four moves.
            Me.cmdOK.Enabled = False
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the checked radio button's handler to rebuild lstMoves; setting Checked to True when
    ''' it is already True raises no event, so the button is unchecked first and PerformClick checks
    ''' it again.
    ''' </summary>
    Private Sub RefreshMoves()
        Dim i As Integer
        For i = 0 To Me.GroupBox1.Controls.Count - 1
            'remember this 1 is a radio button
            If CType(Me.GroupBox1.Controls(i), RadioButton).Checked Then
                CType(Me.GroupBox1.Controls(i), RadioButton).Checked = False
                CType(Me.GroupBox1.Controls(i), RadioButton).PerformClick()
                ' Only one button in the group can be checked, so the search ends at the first.
                Exit For
            End If
        Next
    End Sub

    Private Sub lstSelected_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSelected.SelectedIndexChanged
        ' The guard skips the event raised when UpdateListData sets this list's index to -1.
        If lstSelected.SelectedIndex >= 0 Then
            UpdateListData(lstSelected, lstMoves)
        End If
    End Sub

    Private Sub lstSelected_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelected.DoubleClick
        ' Goes through cmdDeselect so the same empty-selection check applies.
        Me.cmdDeselect.PerformClick()
    End Sub

    Private Sub cmdDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselectAll.Click
        ' With nothing selected it only beeps.
        If Me.lstSelected.Items.Count > 0 Then
            Me.lstSelected.Items.Clear()
            Me.cmdOK.Enabled = False
            RefreshMoves()
        Else
            Beep()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without setting PassData, so the caller receives no new list.
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim i As Integer
        ' Items keep their suffixes, so the caller can still tell how each move is learned.
        Dim arlist As New ArrayList
        'check values and add data
        For i = 0 To lstSelected.Items.Count - 1
            arlist.Add(lstSelected.Items(i))
        Next
        ' PassData is set before Close so the caller has the list when this form goes away.
        Main.GetCurrentForm.PassData = arlist
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows only rows with Level exactly 1, as bare names, so these also appear under rbLeraned.
    ''' </summary>
    Private Sub rbEvo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEvo.CheckedChanged
        Dim i As Integer
        Me.lstMoves.Items.Clear()
        For i = startSearch To endSearch
            If tblPokeMoves.Rows(i).Item("Level") = 1 Then
                If Me.lstSelected.Items.Contains(tblPokeMoves.Rows(i).Item("Move") & "*") = False Then
                    Me.lstMoves.Items.Add(tblPokeMoves.Rows(i).Item("Move")) 'Evo
                End If
            End If
        Next
        CheckMoves()
    End Sub

    Private Sub txtMove_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMove.TextChanged
        ' Runs on every text change, passing lstMoves and the current text to TypeFind.
        Call TypeFind(Me.lstMoves, Me.txtMove.Text)
    End Sub

End Class
