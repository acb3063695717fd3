' Lets the user pick a Pokemon from tblPokemon, view its data, stats, pictures, abilities,
' personalities and hold items, build a four-move set and store it in the MyPokemon table.
' Plan_Load prepares the list and list views. Selecting a list entry then refills every dependent
' view and combo box, and the combo boxes' own change handlers fill the description boxes. Moves
' come back from the SelectMoves dialog through moveList. The Save dialog also answers through
' moveList, with Pokemon, Type, Named and Comments in its first four slots, before cmdSave builds
' quoted SQL values. The inherited mode and num choose between creating a new entry and editing
' the tblMyPokemon row num, which is preloaded, locked to its Pokemon and followed by YourPokemon
' when the form closes.
Partial Public Class Plan
    Inherits BaseForm

    ''' <summary>
    ''' Order matters here: the list and column setup come first because setting
    ''' lstPokemon.SelectedIndex fires lstPokemon_SelectedIndexChanged, which fills the list views
    ''' and refills the combo boxes with their first entries. In Edit mode the stored hold item,
    ''' personality and ability are applied only after that, so they replace those defaults.
    ''' </summary>
    Private Sub Plan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()

        LoadListData(lstPokemon, tblPokemon, "Pokemon")
        SetupListView(lvBasicData, "Pokemon,No,Type1,Type2,Exp,Height,Weight,Steps", "80,30,70,70,60,70,60,60")
        ' The zero-width "|" column hides the first field loaded into this view, so the visible
        ' stat columns start at Hit Points.
        SetupListView(lvStats, "|,Hit Points,Attack,Defense,Special Att,Special Def,Speed,Total", "0,71,71,71,71,71,71,74")
        SetupListView(lvBasicData2, "Evolution", "500")
        SetupListView(lvBasicData3, "Species,BreedA,BreedB,May Hold", "200,80,75,145")
        SetupListViewCols()
        cboHiddenPower.SelectedIndex = 0
        If mode = "Edit" Then
            ' In Edit mode num is a row of tblMyPokemon, and the list entry is found by that row's
            ' Pokemon name. In the other branch num is used directly as a list index.
            lstPokemon.SelectedIndex = GetRow(tblPokemon, "Pokemon", tblMyPokemon.Rows(num).Item("Pokemon"))
            ' Re-enabled after the selection handler above has disabled it.
            cmdSave.Enabled = True
            cmdCancel.Visible = True
            lstPokemon.Enabled = False
            cboHoldItem.SelectedItem = tblMyPokemon.Rows(num).Item("HoldItem")
            SelectPersonality()
            cboAbility.SelectedItem = tblMyPokemon.Rows(num).Item("Ability")
            ' Restores each stored move and its checkbox visibility, and turns cboHiddenPower on
            ' if any stored move is a Hidden Power.
            SetMoves(tblMyPokemon.Rows(num).Item("Move1"), txtMove1, cbMove1)
            SetMoves(tblMyPokemon.Rows(num).Item("Move2"), txtMove2, cbMove2)
            SetMoves(tblMyPokemon.Rows(num).Item("Move3"), txtMove3, cbMove3)
            SetMoves(tblMyPokemon.Rows(num).Item("Move4"), txtMove4, cbMove4)
        Else
            If Not num = -1 Then
                lstPokemon.SelectedIndex = num
            End If
        End If
    End Sub
    ''' <summary>
    ''' Combo entries end in "-&gt; Trait", so a suffix match on the stored trait finds the entry.
    ''' If nothing matches, the selection FillPersonality made (index 0) stays.
    ''' </summary>
    Private Sub SelectPersonality()
        For I As Integer = 0 To cboPersonality.Items.Count - 1
            If cboPersonality.Items(I).EndsWith(tblMyPokemon.Rows(num).Item("Personality")) Then
                cboPersonality.SelectedIndex = I
                Exit For
            End If
        Next
    End Sub
    Private Sub SetupListViewCols()
        ' Covers all eight stat columns, including the hidden first one.
        For I As Integer = 0 To 7
            lvStats.Columns(I).TextAlign = HorizontalAlignment.Right
        Next
        ' Right-aligns the numeric No, Exp, Weight and Steps columns, leaving Height left-aligned.
        lvBasicData.Columns(1).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(4).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(6).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(7).TextAlign = HorizontalAlignment.Right
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        ' An index of -1 is replaced by 0, which fires this handler again with a real selection.
        If Not lstPokemon.SelectedIndex = -1 Then
            cmdViewStrWeak.Enabled = True
            cmdFind.Enabled = True
            cmdChoose.Enabled = True
            cmdBlueshirt.Enabled = True
            cmdMoveSuggest.Enabled = True
            ' Find Chain stays off until a move checkbox is ticked, and Save stays off until moves
            ' are chosen or loaded.
            cmdFindChain.Enabled = False
            cmdSave.Enabled = False
            txtMove1.Text = ""
            txtMove2.Text = ""
            txtMove3.Text = ""
            txtMove4.Text = ""
            cbMove1.Visible = False
            cbMove2.Visible = False
            cbMove3.Visible = False
            cbMove4.Visible = False
            ClearLists()
            LoadListViewData(lvBasicData, tblPokemon, "Pokemon,No,Type1,Type2,Exp,Height,Weight,Steps", lstPokemon.SelectedIndex, lstPokemon.SelectedIndex)
            ' HP is named twice so the field list lines up with the columns set in Plan_Load: once
            ' for the zero-width first column and once for Hit Points. BreedingA, BreedingB and
            ' Item likewise feed BreedA, BreedB and May Hold below.
            LoadListViewData(lvStats, tblPokemon, "HP,HP,Att,Def,Sp A,Sp D,Spd,Total", lstPokemon.SelectedIndex, lstPokemon.SelectedIndex)
            LoadListViewData(lvBasicData2, tblPokemon, "Evolution", lstPokemon.SelectedIndex, lstPokemon.SelectedIndex)
            LoadListViewData(lvBasicData3, tblPokemon, "Species,BreedingA,BreedingB,Item", lstPokemon.SelectedIndex, lstPokemon.SelectedIndex)
            FillPictures()
            ' Each Fill routine ends by selecting index 0, which fires the matching combo handler
            ' and refreshes its description text.
            FillAbilities()
            FillPersonality()
            FillHoldItems()
        Else
            lstPokemon.SelectedIndex = 0
        End If
    End Sub
    Private Sub ClearLists()
        lvBasicData.Items.Clear()
        lvBasicData2.Items.Clear()
        lvBasicData3.Items.Clear()
        lvStats.Items.Clear()
    End Sub
    ''' <summary>
    ''' Each multiplier column is compared with 1: above gives "(+)", below gives "(-)", and exactly
    ''' 1 adds nothing. For example, a row with Att 1.1, Spd 0.9 and Trait X becomes "Att (+) Speed
    ''' (-) -&gt; X". Because Sorted is on, combo order no longer matches table order, so the trait
    ''' is always looked up by name rather than by index.
    ''' </summary>
    Private Sub FillPersonality()
        Dim entry As String
        cboPersonality.Items.Clear()
        cboPersonality.Sorted = True
        For I As Integer = 0 To tblPersonality.Rows.Count - 1
            entry = ""
            If tblPersonality.Rows(I).Item("Att") > 1 Then
                entry &= "Att (+) "
            ElseIf tblPersonality.Rows(I).Item("Att") < 1 Then
                entry &= "Att (-) "
            End If
            If tblPersonality.Rows(I).Item("Def") > 1 Then
                entry &= "Def (+) "
            ElseIf tblPersonality.Rows(I).Item("Def") < 1 Then
                entry &= "Def (-) "
            End If
            If tblPersonality.Rows(I).Item("Sp A") > 1 Then
                entry &= "Sp Att (+) "
            ElseIf tblPersonality.Rows(I).Item("Sp A") < 1 Then
                entry &= "Sp Att (-) "
            End If
            If tblPersonality.Rows(I).Item("Sp D") > 1 Then
                entry &= "Sp Def (+) "
            ElseIf tblPersonality.Rows(I).Item("Sp D") < 1 Then
                entry &= "Sp Def (-) "
            End If
            If tblPersonality.Rows(I).Item("Spd") > 1 Then
                entry &= "Speed (+) "
            ElseIf tblPersonality.Rows(I).Item("Spd") < 1 Then
                entry &= "Speed (-) "
            End If
            ' A trait with every multiplier equal to 1 reads "No Change -> Trait".
            If entry = "" Then
                entry &= "No Change "
            End If
            entry &= "-> " & tblPersonality.Rows(I).Item("Trait")
            cboPersonality.Items.Add(entry)
        Next
        cboPersonality.SelectedIndex = 0
    End Sub
    Private Sub FillHoldItems()
        cboHoldItem.Items.Clear()
        For I As Integer = 0 To tblHoldItems.Rows.Count - 1
            cboHoldItem.Items.Add(tblHoldItems.Rows(I).Item("Item"))
        Next
        cboHoldItem.SelectedIndex = 0
    End Sub
    Private Sub FillAbilities()
        Dim data As String
        Dim strArr() As String
        ' The Ability field holds names separated by "/". "A/B" gives two entries, and a value
        ' without a slash gives one.
        data = tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Ability")
        cboAbility.Items.Clear()
        strArr = data.Split("/")
        For I As Integer = 0 To strArr.Length - 1
            cboAbility.Items.Add(strArr(I))
        Next
        cboAbility.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Paths are relative to the working directory. Numbers above 386 fall back to 202.gif in both
    ''' RS folders. PictureBox3 and PictureBox4 first copy the RS images and are replaced only if
    ''' the FRLG png loads. A missing png is swallowed by the empty Catch, so the RS picture stays.
    ''' </summary>
    Private Sub FillPictures()
        Dim pokeNo As Integer = GetPokemonNo(lstPokemon.SelectedItem)
        Dim thePic As Image
        If pokeNo <= 386 Then
            thePic = New Bitmap("Pics/RS/" & pokeNo & ".gif")
        Else
            thePic = New Bitmap("Pics/RS/202.gif")
        End If
        PictureBox1.Image = thePic
        PictureBox3.Image = thePic
        Try
            thePic = New Bitmap("Pics/FRLG/" & pokeNo & ".png")
            PictureBox3.Image = thePic
        Catch ex As Exception
        End Try
        If pokeNo <= 386 Then
            thePic = New Bitmap("Pics/RSShiny/" & pokeNo & ".gif")
        Else
            thePic = New Bitmap("Pics/RSShiny/202.gif")
        End If
        PictureBox2.Image = thePic
        PictureBox4.Image = thePic
        Try
            thePic = New Bitmap("Pics/FRLGShiny/" & pokeNo & ".png")
            PictureBox4.Image = thePic
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cboAbility_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAbility.SelectedIndexChanged
        ' GetRow turns the selected ability name into a tblAbilities row index.
        txtAbility.Text = tblAbilities.Rows(GetRow(tblAbilities, "Ability", cboAbility.SelectedItem)).Item("Description")
    End Sub

    Private Sub cboPersonality_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPersonality.SelectedIndexChanged
        Dim index As Integer
        ' The combo text is display-only, so the bare trait name is extracted to find the
        ' tblPersonality row.
        index = GetRow(tblPersonality, "Trait", GetPersonality())
        txtPersonality.Text = "Likes: " & tblPersonality.Rows(index).Item("Likes") & vbNewLine & "Dislikes: " & tblPersonality.Rows(index).Item("Dislikes")
    End Sub
    ''' <summary>
    ''' Scans for the "&gt;" of the "-&gt; " separator and returns everything from two characters
    ''' later, skipping "&gt;" and the space. "Att (+) Speed (-) -&gt; X" gives "X". It needs a
    ''' selected personality.
    ''' </summary>
    Private Function GetPersonality() As String
        Dim I As Integer
        For I = 0 To cboPersonality.SelectedItem.Length - 1
            If cboPersonality.SelectedItem.Chars(I) = ">" Then
                Exit For
            End If
        Next
        Return cboPersonality.SelectedItem.SubString(I + 2)
    End Function

    Private Sub cboHoldItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHoldItem.SelectedIndexChanged
        txtHoldItem.Text = tblHoldItems.Rows(GetRow(tblHoldItems, "Item", cboHoldItem.SelectedItem)).Item("Description")
    End Sub

    Private Sub cmdChoose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChoose.Click
        Dim choose As SelectMoves
        Dim data As ArrayList
        SetCurrentForm(Me)
        ' Hidden Power is turned off up front; SetMoves turns it back on only if a returned move
        ' starts with "Hidden Power".
        cboHiddenPower.Enabled = False
        choose = New SelectMoves()
        choose.SetPokemonNo = GetPokemonNo(lstPokemon.SelectedItem)
        data = New ArrayList()
        ' Only the first box is tested, so the four current moves are passed together or not at
        ' all.
        If Not txtMove1.Text = "" Then
            data.Add(txtMove1.Text)
            data.Add(txtMove2.Text)
            data.Add(txtMove3.Text)
            data.Add(txtMove4.Text)
        End If
        choose.PassData = data
        ' Emptied first, so a cancelled dialog (which hands nothing back) leaves the moves as they
        ' were.
        PassData = New ArrayList()
        choose.ShowDialog()
        ' Moves are applied only when exactly four come back. Unticking the checkboxes first fires
        ' the shared CheckedChanged handler, which turns Find Chain off.
        If moveList.Count = 4 Then
            cmdFindChain.Enabled = False
            cbMove1.Checked = False
            cbMove2.Checked = False
            cbMove3.Checked = False
            cbMove4.Checked = False
            SetMoves(moveList(0), txtMove1, cbMove1)
            SetMoves(moveList(1), txtMove2, cbMove2)
            SetMoves(moveList(2), txtMove3, cbMove3)
            SetMoves(moveList(3), txtMove4, cbMove4)
        End If
        ' Save is enabled whether or not the dialog returned moves.
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' A trailing "*" marks a move that can be ticked for Find Chain, but "***" does not. "Tackle*"
    ''' and "Tackle**" show the checkbox, while "Tackle***" and "Tackle" hide it. This routine only
    ''' ever enables cboHiddenPower; callers disable it beforehand.
    ''' </summary>
    Private Sub SetMoves(ByVal move As String, ByRef text As TextBox, ByRef check As CheckBox)
        text.Text = move
        If move.StartsWith("Hidden Power") Then
            cboHiddenPower.Enabled = True
        End If
        If Not text.Text.EndsWith("***") Then
            If text.Text.EndsWith("*") Then
                check.Visible = True
            Else
                check.Visible = False
            End If
        Else
            check.Visible = False
        End If
    End Sub

    Private Sub cmdBlueshirt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBlueshirt.Click
        Dim b As Blueshirt = New Blueshirt()
        ' Blueshirt, FindChain, PokemonLocations and StrWeakChart receive the list index, while
        ' MoveSuggestion below receives the row's No value.
        b.SetPokemonNo = lstPokemon.SelectedIndex
        mainForm.NewForm(b)
    End Sub

    Private Sub cmdFindChain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFindChain.Click
        Dim theChain As FindChain = New FindChain()
        theChain.SetPokemonNo = lstPokemon.SelectedIndex
        Dim chainMoves As New ArrayList()
        If cbMove1.Checked Then
            ' Trim removes asterisks from both ends, so "Tackle*" is sent as "Tackle".
            chainMoves.Add(txtMove1.Text.Trim("*"))
        End If
        If cbMove2.Checked Then
            chainMoves.Add(txtMove2.Text.Trim("*"))
        End If
        If cbMove3.Checked Then
            chainMoves.Add(txtMove3.Text.Trim("*"))
        End If
        If cbMove4.Checked Then
            chainMoves.Add(txtMove4.Text.Trim("*"))
        End If
        theChain.PassData = chainMoves
        mainForm.NewForm(theChain)
    End Sub

    ''' <summary>
    ''' Wraps the value in single quotes and doubles any quote inside it, so O'Brien becomes
    ''' 'O''Brien'.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return "'" & Replace(CStr(value), "'", "''") & "'"
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not mode = "Edit" Then
            ' Cleared before the Save dialog runs; nothing is stored unless moveList afterwards
            ' exists and is non-empty.
            PassData = Nothing
            Dim s As Save = New Save()
            s.SetPokemonNo = lstPokemon.SelectedIndex
            s.ShowDialog()
            If Not moveList Is Nothing Then
                If moveList.Count > 0 Then
                    ' InsertData takes these values by position: Pokemon, Type, Named, the four
                    ' moves, Comments, ability, personality trait and hold item. Then come a 1 and
                    ' twelve 0s, and finally the Hidden Power type, or an empty quoted string when
                    ' Hidden Power is off.
                    Dim data As ArrayList = New ArrayList()
                    data.Add(SqlText(moveList(0)))
                    data.Add(SqlText(moveList(1)))
                    data.Add(SqlText(moveList(2)))
                    data.Add(SqlText(txtMove1.Text))
                    data.Add(SqlText(txtMove2.Text))
                    data.Add(SqlText(txtMove3.Text))
                    data.Add(SqlText(txtMove4.Text))
                    data.Add(SqlText(moveList(3)))
                    data.Add(SqlText(cboAbility.SelectedItem))
                    data.Add(SqlText(GetPersonality()))
                    data.Add(SqlText(cboHoldItem.SelectedItem))
                    data.Add(1)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    data.Add(0)
                    If cboHiddenPower.Enabled Then
                        data.Add(SqlText(cboHiddenPower.SelectedItem))
                    Else
                        data.Add("''")
                    End If
                    ' Both branches point AccessDatabase at thePath2 before touching MyPokemon.
                    AccessDatabase.SetPath = AccessDatabase.thePath2
                    Dim names As New ArrayList()
                    names.Add("Pokemon")
                    ' Pokemon, Type and Named together identify a saved entry. The insert runs
                    ' only when no row already has that combination.
                    Dim moves As DataTable = AccessDatabase.SelectData("MyPokemon", names, "Where Pokemon = " & SqlText(moveList(0)) & " and Type = " & SqlText(moveList(1)) & " and Named = " & SqlText(moveList(2)))
                    If moves.Rows.Count = 0 Then
                        AccessDatabase.InsertData("MyPokemon", data)
                        MsgBox("Save successful!", MsgBoxStyle.Information)
                    Else
                        MsgBox("Another pokemon with the same Type and Name is already in the database." & vbNewLine & "Please choose another Name or Type and try again.", MsgBoxStyle.Critical)
                    End If
                End If
            End If
        Else
            Dim s As Save = New Save()
            ' num is the tblMyPokemon row being edited, passed so the Save dialog works on that
            ' entry.
            s.SetPokemonNo = num
            s.SetMode = "Edit"
            s.ShowDialog()
            If Not moveList Is Nothing Then
                If moveList.Count > 0 Then
                    Dim data As New ArrayList
                    ' Names and values pair by position; Comments takes moveList(3), the Save
                    ' dialog's comment text.
                    Dim names As ArrayList = GetSplitData("Move1,Move2,Move3,Move4,Comments,Ability,Personality,HoldItem")
                    data.Add(SqlText(txtMove1.Text))
                    data.Add(SqlText(txtMove2.Text))
                    data.Add(SqlText(txtMove3.Text))
                    data.Add(SqlText(txtMove4.Text))
                    data.Add(SqlText(moveList(3)))
                    data.Add(SqlText(cboAbility.SelectedItem))
                    data.Add(SqlText(GetPersonality()))
                    data.Add(SqlText(cboHoldItem.SelectedItem))
                    AccessDatabase.SetPath = AccessDatabase.thePath2
                    ' Updates the row matching the Pokemon, Type and Named the Save dialog
                    ' returned.
                    AccessDatabase.UpdateData("MyPokemon", names, data, "Where Pokemon = " & SqlText(moveList(0)) & " and Type = " & SqlText(moveList(1)) & " and Named = " & SqlText(moveList(2)))
                    MsgBox("Update successful!", MsgBoxStyle.Information)
                    ' Closing raises Plan_Closing, which reopens YourPokemon in Edit mode.
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub cmdMoveSuggest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMoveSuggest.Click
        Dim ms As MoveSuggestion = New MoveSuggestion
        ms.SetPokemonNo = tblPokemon.Rows(lstPokemon.SelectedIndex).Item("No")
        mainForm.NewForm(ms)
    End Sub

    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Dim f As PokemonLocations = New PokemonLocations()
        f.SetPokemonNo = lstPokemon.SelectedIndex
        mainForm.NewForm(f)
    End Sub

    Private Sub cmdViewStrWeak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdViewStrWeak.Click
        Dim sw As StrWeakChart = New StrWeakChart
        sw.SetPokemonNo = lstPokemon.SelectedIndex
        mainForm.NewForm(sw)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both Cancel and a successful update end here. In Edit mode, YourPokemon is reopened at the
    ''' same tblMyPokemon row num.
    ''' </summary>
    Private Sub Plan_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If mode = "Edit" Then
            Dim y As YourPokemon = New YourPokemon()
            y.SetPokemonNo = num
            mainForm.NewForm(y)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four checkboxes. Find Chain is enabled while at least one is ticked.
    ''' </summary>
    Private Sub cbMove1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMove1.CheckedChanged, cbMove2.CheckedChanged, cbMove3.CheckedChanged, cbMove4.CheckedChanged
        If cbMove1.Checked Or cbMove2.Checked Or cbMove3.Checked Or cbMove4.Checked Then
            cmdFindChain.Enabled = True
        Else
            cmdFindChain.Enabled = False
        End If
    End Sub
End Class
