' Searches for a breeding chain that passes the moves in moveList to the creature at row num of
' tblPokemon, and writes each chain as a text line in txtChain. cmdFind_Click drives the search.
' GetValid collects partners whose BreedingA or BreedingB matches the creature's and strips its
' evolution family. RemoveNonLearned then keeps partners that learn a given number of the moves by
' level, and GetPossible applies a wider test when no partner learns them all. When a partner
' lacks exactly one move, FindLink looks one generation further back through GetValid and
' GetLastMove to build three-step chains. All methods share the form-level tblPokemon,
' tblPokeMoves, moveList and num, and each filter edits and returns the same ArrayList it
' receives.
Option Explicit On 

Imports System.Windows.Forms

Public Class FindChain
    Inherits Pokemon2._0.BaseForm

    ''' <summary>
    ''' Styling and ID set-up run first, then the title gets the creature's name and the search
    ''' starts at once through cmdFind, so a result is already shown when the form opens.
    ''' </summary>
    Private Sub FindChain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        Me.Text &= " for " & tblPokemon.Rows(num).Item("Pokemon")
        cmdFind.PerformClick()
    End Sub

    ''' <summary>
    ''' For each partner that lacks exactly one of the moves, finds that partner's own breeding
    ''' partners that learn the missing move, and appends lines of the form "grandparent -&gt;
    ''' partner -&gt; target" to txtChain.
    ''' </summary>
    Private Function FindLink(ByVal valid As ArrayList) As ArrayList
        txtChain.Text = ""
        Dim count As Integer
        For count = valid.Count - 1 To 0 Step -1
            Dim lastRow As Integer
            Dim x As Integer = GetStartSearch(valid(count))
            lastRow = GetEndSearch(x, valid(count))

            Dim tempList As New ArrayList

            ' A fresh copy of moveList is taken for every partner, because the scan below removes
            ' each move as it is found.
            For i As Integer = 0 To moveList.Count - 1
                tempList.Add(moveList(i))
            Next

            ' Whatever stays in tempList is a move this partner does not learn by a positive Level
            ' or RGLevel.
            For x = x To lastRow
                If tempList.Contains(tblPokeMoves.Rows(x).Item("Move")) Then
                    If tblPokeMoves.Rows(x).Item("Level") > 0 OrElse tblPokeMoves.Rows(x).Item("RGLevel") > 0 Then
                        tempList.Remove(tblPokeMoves.Rows(x).Item("Move"))
                    End If
                End If
            Next

            ' With three selected moves and two found, one move is left, and it is the one the
            ' earlier parent must supply.
            If tempList.Count = 1 Then
                Dim row As Integer

                Dim prevValid As New ArrayList
                ' GetValid runs on the partner's own row, so the partner itself and its evolution
                ' family are not offered as its own parent.
                prevValid = GetValid(GetRow(tblPokemon, "No", valid(count)), prevValid)
                prevValid = GetLastMove(tempList(0), prevValid)

                If prevValid.Count <> 0 Then
                    Dim str As String = ""
                    Dim temp As New ArrayList

                    For row = 0 To prevValid.Count - 1
                        Dim tempstr As String = (tblPokemon.Rows(GetRow(tblPokemon, "No", prevValid(row)))("Pokemon") & " -> " & _
                        tblPokemon.Rows(GetRow(tblPokemon, "No", valid(count)))("Pokemon") & _
                        " -> " & tblPokemon.Rows(num).Item("Pokemon") & vbCrLf)
                        ' The same text line can come from repeated numbers in prevValid, so temp
                        ' keeps each line only once.
                        If Not temp.Contains(tempstr) Then
                            str += tempstr
                            temp.Add(tempstr)
                        End If
                    Next

                    txtChain.Text += str
                End If
            End If
        Next

        ' valid comes back as it was passed in, and the lines written to txtChain are the real
        ' output.
        Return valid
    End Function
    ''' <summary>
    ''' Keeps the entries that have at least one tblPokeMoves row for move whose Level or RGLevel is
    ''' 0 or more. This is looser than the &gt; 0 test used by RemoveNonLearned and FindLink.
    ''' </summary>
    Private Function GetLastMove(ByVal move As String, ByVal valid As ArrayList) As ArrayList
        Dim count As Integer

        ' The loop walks backwards so that RemoveAt does not shift the entries still to be
        ' visited.
        For count = valid.Count - 1 To 0 Step -1
            Dim lastRow As Integer
            Dim x As Integer = GetStartSearch(valid(count))
            lastRow = GetEndSearch(x, valid(count))

            Dim learn As Integer = 0
            For row As Integer = x To lastRow
                If tblPokeMoves.Rows(row).Item("Move") = move Then
                    If tblPokeMoves.Rows(row).Item("Level") >= 0 OrElse tblPokeMoves.Rows(row).Item("RGLevel") >= 0 Then
                        learn += 1
                        Exit For
                    End If
                End If
            Next

            If learn = 0 Then
                valid.RemoveAt(count)
            End If
        Next

        Return valid
    End Function
    ''' <summary>
    ''' Appends every backup entry to valid; it is used after a filter has emptied valid.
    ''' </summary>
    Private Function RestoreValid(ByVal valid As ArrayList, ByVal backup As ArrayList) As ArrayList
        Dim count As Integer

        For count = 0 To backup.Count - 1
            valid.Add(backup(count))
        Next

        Return valid
    End Function
    Private Function GetLearnAllBut1(ByVal valid As ArrayList) As ArrayList

    End Function

    ''' <summary>
    ''' Keeps the partners that have rows for all selected moves with a Level or RGLevel of at least
    ''' -2. It then checks whether the whole candidate set covers every move.
    ''' </summary>
    Private Function GetPossible(ByVal valid As ArrayList) As ArrayList
        Dim learnable As New ArrayList
        Dim learnable2 As New ArrayList

        For count As Integer = valid.Count - 1 To 0 Step -1
            Dim tempList As New ArrayList
            Dim count3 As Integer
            Dim lastRow As Integer

            For count3 = 0 To moveList.Count - 1
                tempList.Add(moveList(count3))
            Next

            Dim x As Integer = GetStartSearch(valid(count))
            lastRow = GetEndSearch(x, valid(count))

            Dim learn As Integer = 0
            For count3 = x To lastRow
                If tempList.Contains(tblPokeMoves.Rows(count3).Item("Move")) Then
                    ' The bound here is -2, wider than the >= 0 and > 0 tests used by the other
                    ' filters.
                    If tblPokeMoves.Rows(count3).Item("Level") >= -2 OrElse tblPokeMoves.Rows(count3).Item("RGLevel") >= -2 Then
                        tempList.Remove(tblPokeMoves.Rows(count3).Item("Move"))
                        learn += 1
                        ' learnable collects every move found across all partners, including
                        ' partners removed further down, and learnable2 holds only the moves found
                        ' with a positive level.
                        If Not learnable.Contains(tblPokeMoves.Rows(count3).Item("Move")) Then
                            learnable.Add(tblPokeMoves.Rows(count3).Item("Move"))
                        End If
                        If tblPokeMoves.Rows(count3).Item("Level") > 0 OrElse tblPokeMoves.Rows(count3).Item("RGLevel") > 0 Then
                            If Not learnable2.Contains(tblPokeMoves.Rows(count3).Item("Move")) Then
                                learnable2.Add(tblPokeMoves.Rows(count3).Item("Move"))
                            End If
                        End If
                    End If
                End If
            Next
            ' tempList drops each move when first found, so learn counts distinct moves. With 3
            ' moves and only 2 found, learn is 2 and the partner is removed.
            If learn <> moveList.Count Then
                valid.RemoveAt(count)
            End If
        Next

        ' If no partner covers some move, no chain can exist and the list is emptied. If the moves
        ' are all present but not all by positive level, only partners with a non-empty BreedingB
        ' are kept.
        If learnable.Count <> moveList.Count Then
            valid.Clear()
        ElseIf learnable2.Count <> moveList.Count Then
            Dim count As Integer
            For count = valid.Count - 1 To 0 Step -1
                If tblPokemon.Rows(GetRow(tblPokemon, "No", valid(count)))("BreedingB") = "" Then
                    valid.RemoveAt(count)
                End If
            Next
        End If

        Return valid

    End Function

    ''' <summary>
    ''' Appends to valid rather than replacing it. Afterwards it drops the creature itself and,
    ''' unless the box is checked, Smeargle ("235").
    ''' </summary>
    Private Function GetValid(ByVal pokeint As Integer, ByVal valid As ArrayList) As ArrayList
        Dim poke1 As String = tblPokemon.Rows(pokeint).Item("BreedingA")
        Dim poke2 As String = tblPokemon.Rows(pokeint).Item("BreedingB")
        Dim rows As DataTable
        Dim x As Integer
        Dim whereStr As String

        ' With one breeding value, partners match it in either column; with two, a partner
        ' matching either value in either column is taken.
        If poke2 = "" Then
            ' Single quotes are doubled so that a name containing an apostrophe stays inside the
            ' SQL string literal.
            whereStr = "Where BreedingA = '" & poke1.Replace("'", "''") & "' or BreedingB = '" & poke1.Replace("'", "''") & "'"
        Else
            whereStr = "Where BreedingA in ('" & poke1.Replace("'", "''") & "','" & poke2.Replace("'", "''") & "') or BreedingB in ('" & poke1.Replace("'", "''") & "','" & poke2.Replace("'", "''") & "')"
        End If

        ' The database path is set before the query so that SelectData reads from thePath4.
        AccessDatabase.SetPath = AccessDatabase.thePath4
        rows = AccessDatabase.SelectData("Pokemon", GetSplitData("No,Pokemon"), whereStr)
        For x = 0 To rows.Rows.Count - 1
            valid.Add(rows.Rows(x).Item("No"))
        Next

        valid.Remove(tblPokemon.Rows(pokeint).Item("No"))
        If Not cbSmeargle.Checked Then
            valid.Remove("235")
        End If

        valid = RemoveEvolution(pokeint, valid)

        Return valid
    End Function
    ''' <summary>
    ''' Removes from valid the numbers of the creature's evolution relatives, so a creature is never
    ''' paired with its own line.
    ''' </summary>
    Private Function RemoveEvolution(ByVal pokeint As Integer, ByVal valid As ArrayList) As ArrayList
        Dim x As Integer = 0
        Dim evol As String = tblPokemon.Rows(pokeint).Item("Evolution")

        ' These families are removed by fixed numbers (national, as text like valid's entries).
        ' Every other creature is handled by parsing its Evolution text.
        Select Case CInt(tblPokemon.Rows(pokeint).Item("No"))
            Case 13, 14, 15 'Kakuna
                valid.Remove("13")
                valid.Remove("14")
                valid.Remove("15")
            Case 41, 42, 169 'Golbat
                valid.Remove("41")
                valid.Remove("42")
                valid.Remove("169")
            Case 88, 89 'Grimer
                valid.Remove("88")
                valid.Remove("89")
            Case 175, 176 'Togepi
                valid.Remove("175")
                valid.Remove("176")
            Case 246, 247, 248 'Larvitar
                valid.Remove("246")
                valid.Remove("247")
                valid.Remove("248")
            Case 255, 256, 257 'Torchic
                valid.Remove("255")
                valid.Remove("256")
                valid.Remove("257")
            Case 270, 271, 272, 273, 274, 275 'Lotad, Seedot
                valid.Remove("270")
                valid.Remove("271")
                valid.Remove("272")
                valid.Remove("273")
                valid.Remove("274")
                valid.Remove("275")
            Case 361, 362 'Snorunt
                valid.Remove("361")
                valid.Remove("362")
            Case Else
                ' An Evolution of exactly "N/A" means no relatives are removed.
                If evol <> "N/A" Then
                    If evol.StartsWith("N/A") Then
                        Dim evol2 As String = ""

                        ' Scans back from the character before the closing ")" to the last space,
                        ' then reads up to ")". From text ending "(from Abc)", evol2 becomes
                        ' "Abc".
                        x = evol.Length - 2
                        Do Until evol.Chars(x) = " "
                            x -= 1
                        Loop
                        x += 1
                        Do Until evol.Chars(x) = ")"
                            evol2 &= evol.Chars(x)
                            x += 1
                        Loop

                        ' The named relative is removed, and then only the first row whose
                        ' Evolution begins with that name.
                        Dim row As Integer = GetRow(tblPokemon, "Pokemon", evol2)
                        valid.Remove(tblPokemon.Rows(row).Item("No"))

                        For row = 0 To tblPokemon.Rows.Count - 1
                            If tblPokemon.Rows(row).Item("Evolution").StartsWith(evol2) Then
                                valid.Remove(tblPokemon.Rows(row).Item("No"))
                                Exit For
                            End If
                        Next
                    Else
                        Dim evol2 As String = ""
                        Dim evol3 As String = ""

                        ' evol2 is the Evolution text up to its first space, so the text must
                        ' contain a space.
                        x = 0
                        Do Until evol.Chars(x) = " "
                            evol2 &= evol.Chars(x)
                            x += 1
                        Loop

                        ' Rows whose Evolution begins with evol2 are removed, and the last such
                        ' name is kept in evol3.
                        For x = 0 To tblPokemon.Rows.Count - 1
                            If tblPokemon.Rows(x).Item("Evolution").StartsWith(evol2) Then
                                valid.Remove(tblPokemon.Rows(x).Item("No"))
                                evol3 = tblPokemon.Rows(x).Item("Pokemon")
                            Else
                                ' Rows whose Evolution ends with "evol2)" or "evol3)" are removed
                                ' as well. The evol3 test only applies to rows after the one that
                                ' set it.
                                If tblPokemon.Rows(x).Item("Evolution").EndsWith(evol2 & ")") Then
                                    valid.Remove(tblPokemon.Rows(x).Item("No"))
                                ElseIf evol3 <> "" AndAlso tblPokemon.Rows(x).Item("Evolution").EndsWith(evol3 & ")") Then
                                    valid.Remove(tblPokemon.Rows(x).Item("No"))
                                End If
                            End If
                        Next
                    End If
                End If
        End Select

        Return valid
    End Function

    ''' <summary>
    ''' Writes one "partner -&gt; target" line for each partner, replacing any earlier text.
    ''' </summary>
    Private Sub DisplayResult1(ByVal valid As ArrayList)
        Dim count As Integer
        Dim txt As String = ""
        For count = 0 To valid.Count - 1
            txt &= (tblPokemon.Rows(GetRow(tblPokemon, "No", valid(count)))("Pokemon") & " -> " & _
            tblPokemon.Rows(num).Item("Pokemon") & vbCrLf)
        Next
        txtChain.Text = txt
    End Sub

    ''' <summary>
    ''' Keeps only the partners that learn exactly target of the selected moves at a positive Level
    ''' or RGLevel.
    ''' </summary>
    Private Function RemoveNonLearned(ByVal valid As ArrayList, ByVal target As Integer) As ArrayList
        Dim count As Integer
        For count = valid.Count - 1 To 0 Step -1
            Dim tempArray As New ArrayList
            Dim count2 As Integer
            For count2 = 0 To moveList.Count - 1
                tempArray.Add(moveList(count2))
            Next

            Dim x As Integer = GetStartSearch(valid(count))
            Dim lastRow As Integer = GetEndSearch(x, valid(count))

            Dim learn As Integer = 0
            ' Each move is taken out of tempArray when first counted, so repeated rows for one
            ' move count once.
            For count2 = x To lastRow
                If tempArray.Contains(tblPokeMoves.Rows(count2).Item("Move")) Then
                    If tblPokeMoves.Rows(count2).Item("Level") > 0 OrElse tblPokeMoves.Rows(count2).Item("RGLevel") > 0 Then
                        tempArray.Remove(tblPokeMoves.Rows(count2).Item("Move"))
                        learn += 1
                    End If
                End If
            Next
            ' The test needs an exact match, so with target 2 of 3 moves, a partner that learns
            ' all 3 is dropped as well.
            If learn <> target Then
                valid.RemoveAt(count)
            End If
        Next
        Return valid
    End Function

    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        txtChain.Text = ""
        Dim valid As New ArrayList

        valid = GetValid(num, valid)
        ' The first pass keeps only partners that learn every move themselves, giving two-step
        ' chains.
        valid = RemoveNonLearned(valid, moveList.Count)
        If valid.Count > 0 Then
            DisplayResult1(valid)
        Else
            ' valid is empty at this point, and GetValid appends a fresh candidate list to it.
            valid = GetValid(num, valid)
            valid = GetPossible(valid)

            If valid.Count = 0 Then
                txtChain.Text = "Unfortuneatly, no chain exists for this Pokemon and the selected moves."
                GoTo Exit_
            End If

            ' tempArray keeps the GetPossible result so it can be restored if the narrower filter
            ' below empties valid.
            Dim tempArray As New ArrayList
            Dim count As Integer

            For count = 0 To valid.Count - 1
                tempArray.Add(valid(count))
            Next

            ' Keeps partners that are missing exactly one move, which is the case FindLink
            ' handles.
            valid = RemoveNonLearned(valid, moveList.Count - 1)
            ' With a single move, a partner missing one move learns none of them, so no chain is
            ' possible. Exit Sub here skips the caret reset at the end.
            If valid.Count = 0 And moveList.Count = 1 Then
                txtChain.Text = "Unfortuneatly, no chain exists for this Pokemon and the selected moves."
                Exit Sub
            ElseIf valid.Count = 0 Then
                valid = RestoreValid(valid, tempArray)
            Else
                ' FindLink writes its chains straight into txtChain, so a non-empty box means
                ' three-step chains were found and the method stops.
                valid = FindLink(valid)
                If valid.Count = 0 Then
                    valid = RestoreValid(valid, tempArray)
                Else
                    If txtChain.Text <> "" Then
                        Exit Sub
                    End If
                End If
            End If

            ' If no chain is fully known, each candidate parent is listed with "?" in place of the
            ' unknown earlier parent.
            Dim txt As String = ""
            For count = 0 To valid.Count - 1
                txt &= ("? -> " & _
                tblPokemon.Rows(GetRow(tblPokemon, "No", valid(count)))("Pokemon") & " -> " & _
                tblPokemon.Rows(num).Item("Pokemon") & vbCrLf)
            Next
            txtChain.Text = txt
        End If

Exit_:

        ' Placing the caret at the start leaves the text unselected and scrolled to the top.
        txtChain.SelectionStart = 0
        txtChain.SelectionLength = 0

    End Sub
End Class
