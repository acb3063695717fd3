''' <summary>
''' Loads the six EV text boxes from row num of tblMyPokemon and lets the user move entries between
''' lstPokemon and lstDefeated. cmdAdd_Click looks up the chosen entry's stat yields, multiplies
''' them by 1, 2 or 4 according to the check boxes, and adds them one point at a time while keeping
''' each stat at or under 255 and the total at or under 510. The poke, type and named fields are
''' captured at load and form the Where clause cmdSet_Click uses to write the six values back to
''' MyPokemon. Each add ends by clicking cmdSet, so it is saved at once, and closing the form opens
''' YourPokemon for the same num.
''' </summary>
Public Class TrackEVs

    ''' <summary>
    ''' These keep the row's key values as read at load, so cmdSet_Click can find the row in its
    ''' update filter.
    ''' </summary>
    Dim poke, type, named As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Form Events "

    Private Sub TrackEVs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        Me.LoadListData(lstPokemon, tblPokemon, "Pokemon")
        ' Only the key columns are kept in fields; the EV columns go straight into the boxes
        ' below.
        poke = tblMyPokemon.Rows(num)("Pokemon")
        type = tblMyPokemon.Rows(num)("Type")
        named = tblMyPokemon.Rows(num)("Named")

        ' Setting each box raises the shared TextChanged handler, which enables cmdSet and
        ' refreshes txtEVTotal.
        Me.txtEVHP.Text = tblMyPokemon.Rows(num)("EVHP")
        Me.txtEVAtt.Text = tblMyPokemon.Rows(num)("EVAtt")
        Me.txtEVDef.Text = tblMyPokemon.Rows(num)("EVDef")
        Me.txtEVSpeed.Text = tblMyPokemon.Rows(num)("EVSpd")
        Me.txtEVSpA.Text = tblMyPokemon.Rows(num)("EVSp A")
        Me.txtEVSpD.Text = tblMyPokemon.Rows(num)("EVSp D")
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        Me.TypeFind(lstPokemon, Me.txtChooseName.Text)
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If lstPokemon.SelectedIndex <> -1 Then
            ' The item is kept before RemoveAt, which clears SelectedItem, so the moved entry can
            ' be selected in lstDefeated.
            Dim selected As String = lstPokemon.SelectedItem
            Me.lstDefeated.Items.Add(lstPokemon.SelectedItem)
            Me.lstPokemon.Items.RemoveAt(lstPokemon.SelectedIndex)
            Me.lstDefeated.SelectedItem = selected
        End If
    End Sub

    Private Sub cmdDeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselect.Click
        If lstDefeated.SelectedIndex <> -1 Then
            ' The entry goes to the end of lstPokemon, not back to its earlier position.
            Me.lstPokemon.Items.Add(Me.lstDefeated.SelectedItem)
            Me.lstDefeated.Items.RemoveAt(Me.lstDefeated.SelectedIndex)
        End If
    End Sub

    Private Sub cmdDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselectAll.Click
        ' Items are copied first and cleared in one step afterwards, so removing inside the loop
        ' cannot shift the indexes.
        For i As Integer = 0 To Me.lstDefeated.Items.Count - 1
            lstPokemon.Items.Add(Me.lstDefeated.Items(i))
        Next
        Me.lstDefeated.Items.Clear()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim i, index, pokeno As Integer
        Dim defeated As String
        If lstPokemon.SelectedIndex <> -1 Then
            ' The name is read before PerformClick, because that click moves the entry out of
            ' lstPokemon.
            defeated = lstPokemon.SelectedItem
            cmdSelect.PerformClick()
        ElseIf lstDefeated.SelectedIndex <> -1 Then
            defeated = lstDefeated.SelectedItem
        Else
            MsgBox("Please highlight a Pokemon in either list!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The name is turned into its No, and the No then finds the yield row in tblPokemonEV.
        pokeno = tblPokemon.Rows(GetRow(tblPokemon, "Pokemon", defeated))("No")

        index = GetRow(tblPokemonEV, "No", pokeno)
        ' The check boxes exclude each other, so only one multiplier applies. For example, an Att
        ' yield of 2 with cbSingle checked gives 4 points.
        Dim modi As Integer = 1
        If cbBoth.Checked = True Then
            modi = 4
        ElseIf cbSingle.Checked = True Then
            modi = 2
        End If
        Dim hp As Integer = tblPokemonEV.Rows(index)("HP") * modi
        Dim att As Integer = tblPokemonEV.Rows(index)("Att") * modi
        Dim def As Integer = tblPokemonEV.Rows(index)("Def") * modi
        Dim spd As Integer = tblPokemonEV.Rows(index)("Spd") * modi
        Dim spa As Integer = tblPokemonEV.Rows(index)("Sp A") * modi
        Dim spd2 As Integer = tblPokemonEV.Rows(index)("Sp D") * modi

        ' The running sum is raised here as points are added, instead of summing the boxes again
        ' on each pass.
        Dim EVSum As Integer = GetAllEVs()

        ' Each point is tested on its own. The first failure shows a message and ends only this
        ' stat's loop, so the later stats are still tried. HP at 254 with a yield of 2 gains 1
        ' point.
        For i = 1 To hp
            If TestTotalEV(EVSum, 1) AndAlso TestSingleEV(GetEVValue(Me.txtEVHP.Text), 1) Then
                Me.txtEVHP.Text = GetEVValue(Me.txtEVHP.Text) + 1
                EVSum += 1
            Else
                Exit For
            End If
        Next
        For i = 1 To att
            If TestTotalEV(EVSum, 1) AndAlso TestSingleEV(GetEVValue(Me.txtEVAtt.Text), 1) Then
                Me.txtEVAtt.Text = GetEVValue(Me.txtEVAtt.Text) + 1
                EVSum += 1
            Else
                Exit For
            End If
        Next
        For i = 1 To def
            If TestTotalEV(EVSum, 1) AndAlso TestSingleEV(GetEVValue(Me.txtEVDef.Text), 1) Then
                Me.txtEVDef.Text = GetEVValue(Me.txtEVDef.Text) + 1
                EVSum += 1
            Else
                Exit For
            End If
        Next
        For i = 1 To spd
            If TestTotalEV(EVSum, 1) AndAlso TestSingleEV(GetEVValue(Me.txtEVSpeed.Text), 1) Then
                Me.txtEVSpeed.Text = GetEVValue(Me.txtEVSpeed.Text) + 1
                EVSum += 1
            Else
                Exit For
            End If
        Next
        For i = 1 To spa
            If TestTotalEV(EVSum, 1) AndAlso TestSingleEV(GetEVValue(Me.txtEVSpA.Text), 1) Then
                Me.txtEVSpA.Text = GetEVValue(Me.txtEVSpA.Text) + 1
                EVSum += 1
            Else
                Exit For
            End If
        Next
        For i = 1 To spd2
            If TestTotalEV(EVSum, 1) AndAlso TestSingleEV(GetEVValue(Me.txtEVSpD.Text), 1) Then
                Me.txtEVSpD.Text = GetEVValue(Me.txtEVSpD.Text) + 1
                EVSum += 1
            Else
                Exit For
            End If
        Next

        ' This saves the new values to the database straight away.
        cmdSet.PerformClick()

    End Sub

    ''' <summary>
    ''' A stat may reach 255 exactly. 254 plus 1 passes, and 255 plus 1 fails.
    ''' </summary>
    Private Function TestSingleEV(ByVal total As Integer, ByVal val As Integer)
        If total + val > 255 Then
            MsgBox("No more than 255 EVs can be assigned to each stat!", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The total may reach 510 exactly, with the same inclusive test as the per-stat limit.
    ''' </summary>
    Private Function TestTotalEV(ByVal total As Integer, ByVal val As Integer)
        If total + val > 510 Then
            MsgBox("You can no longer get any EVs because you have reached the max of 510!", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    Private Function GetAllEVs() As Integer
        Dim hp As Integer = Me.GetEVValue(Me.txtEVHP.Text)
        Dim att As Integer = Me.GetEVValue(Me.txtEVAtt.Text)
        Dim def As Integer = Me.GetEVValue(Me.txtEVDef.Text)
        Dim spd As Integer = Me.GetEVValue(Me.txtEVSpeed.Text)
        Dim spa As Integer = Me.GetEVValue(Me.txtEVSpA.Text)
        Dim spd2 As Integer = Me.GetEVValue(Me.txtEVSpD.Text)
        Return hp + att + def + spd + spa + spd2
    End Function

    ''' <summary>
    ''' One handler serves all six boxes. cmdSet is enabled again on every edit and disabled only
    ''' while the total is over 510.
    ''' </summary>
    Private Sub txtEVHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEVSpD.TextChanged, txtEVHP.TextChanged, txtEVDef.TextChanged, txtEVAtt.TextChanged, txtEVSpA.TextChanged, txtEVSpeed.TextChanged
        Me.cmdSet.Enabled = True
        Dim EVSum, index As Integer
        EVSum = GetAllEVs()


        If EVSum > 510 Then
            MsgBox("Total EV points cannot exceed 510!", MsgBoxStyle.Critical)
            Me.cmdSet.Enabled = False
        End If
        For index = 0 To Me.Controls.Count - 1
            ' This walks only the form's top-level controls and finds the boxes by their "txtEV"
            ' prefix, leaving out the total box. Empty boxes are skipped so CDbl never sees "".
            If Me.Controls(index).Name.StartsWith("txtEV") And Me.Controls(index).Name <> "txtEVTotal" AndAlso Me.Controls(index).Text <> "" Then
                If CDbl(Me.Controls(index).Text) > 255 Then
                    MsgBox("No more than 255 EVs can be assigned to each stat!", MsgBoxStyle.Critical)
                    ' Setting "255" raises this handler again, so the nested call runs its checks
                    ' on the clamped value.
                    Me.Controls(index).Text = "255"
                End If
            End If
        Next
        ' A clamped box has changed the sum, so it is read again.
        Me.txtEVTotal.Text = GetAllEVs()
    End Sub

    Private Sub txtEVAtt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEVSpD.KeyPress, txtEVSpA.KeyPress, txtEVSpeed.KeyPress, txtEVHP.KeyPress, txtEVAtt.KeyPress, txtEVDef.KeyPress
        ' The same key filter is applied to all six boxes.
        Me.CheckNumeric(e)
    End Sub

    Private Sub lstPokemon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPokemon.DoubleClick
        Me.cmdSelect.PerformClick()
    End Sub

    Private Sub lstDefeated_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDefeated.DoubleClick
        Me.cmdDeselect.PerformClick()
    End Sub

    Private Sub cmdSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSet.Click
        Dim hp, att, def, spd, spa, spd2 As Integer
        Dim ColumnArray1, ColumnArray2 As System.Collections.ArrayList
        Dim filter As String

        hp = Me.GetEVValue(Me.txtEVHP.Text)
        att = Me.GetEVValue(Me.txtEVAtt.Text)
        def = Me.GetEVValue(Me.txtEVDef.Text)
        spd = Me.GetEVValue(Me.txtEVSpeed.Text)
        spa = Me.GetEVValue(Me.txtEVSpA.Text)
        spd2 = Me.GetEVValue(Me.txtEVSpD.Text)
        ColumnArray2 = New System.Collections.ArrayList

        ' Column names containing spaces are bracketed. Their order must match the order in which
        ' the values are added to ColumnArray2.
        ColumnArray1 = Me.GetSplitData("EVHP,EVAtt,EVDef,EVSpd,[EVSp A],[EVSp D]")

        ColumnArray2.Add(hp)
        ColumnArray2.Add(att)
        ColumnArray2.Add(def)
        ColumnArray2.Add(spd)
        ColumnArray2.Add(spa)
        ColumnArray2.Add(spd2)

        ' Single quotes are doubled in each value so they stay inside the quoted literals.
        filter = "Where Pokemon = '" & Replace(poke, "'", "''") & "' and Type = '" & Replace(type, "'", "''") & "' and Named = '" & Replace(named, "'", "''") & "'"
        ' The path is set before UpdateData so the update goes to the database at thePath2.
        AccessDatabase.SetPath = AccessDatabase.thePath2
        AccessDatabase.UpdateData("MyPokemon", ColumnArray1, ColumnArray2, filter)
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    Private Sub TrackEVs_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The form is opened on every close, not only through cmdDone, and it shows the same num.
        Dim pokemonForm As New YourPokemon
        pokemonForm.SetPokemonNo = num
        mainForm.NewForm(pokemonForm)
    End Sub

#End Region

    Private Sub cbSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSingle.CheckedChanged
        ' Unchecking is allowed, so both boxes can be clear, which leaves the multiplier at 1.
        If cbSingle.Checked Then
            cbBoth.Checked = False
        End If
    End Sub

    Private Sub cbBoth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBoth.CheckedChanged
        If cbBoth.Checked Then
            cbSingle.Checked = False
        End If
    End Sub
End Class
