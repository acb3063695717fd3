''' <summary>
''' Suggests moves for the selected Pokemon in a chosen battle role and shows them with their type
''' and AP. On load, the distinct moves the Pokemon can learn are gathered from tblPokeMoves into
''' pokeMoves. Each role choice fills checkMoves with candidates and keeps only the learnable ones
''' in resultMoves. For sweeper roles it then filters against goodMoves and drops overlapping moves
''' before building the message text.
''' </summary>
Public Class MoveSuggestion

    ''' <summary>
    ''' Inclusive row range in tblPokeMoves for the current num, found once at load.
    ''' </summary>
    Dim startSearch, endSearch As Integer
    ''' <summary>
    ''' pokeMoves is filled once and reused by every role choice, while checkMoves and resultMoves
    ''' are rebuilt on each selection.
    ''' </summary>
    Dim goodMoves, pokeMoves, checkMoves, resultMoves As New ArrayList
    Dim msg As String

    Private Sub MoveSuggestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        Call SetColor()
        Call SetID()
        Call SetGoodMoves()
        ' Must run before any role is chosen, because the selection handler only reads pokeMoves.
        Call GetAllMoves()
        Label1.Text = Label1.Text & " for " & tblPokemon.Rows(GetRow(tblPokemon, "No", num))("Pokemon")
    End Sub

    Private Sub SetGoodMoves()
        ' Only the three sweeper roles are filtered against this list.
        goodMoves = GetSplitData("Megahorn,Silver Wind,Signal Beam,Faint Attack, " & _
        "Bite,Crunch,Dragonbreath,Dragon Claw,Thunderbolt,Shock Wave,Volt Tackle,Thunderpunch," & _
        "Spark,Sky Uppercut,Superpower,Focus Punch,Reversal,Brick Break,Eruption,Flamethrower," & _
        "Heat Wave,Overheat,Fire Punch,Drill Peck,Wing Attack,Aerial Ace,Aeroblast," & _
        "Shadow Ball,Shadow Punch,Razor Leaf,Leaf Blade,Magical Leaf,Giga Drain,Earthquake,Ice Punch," & _
        "Ice Beam,Return,Body Slam,Frustration,Quick Attack,Extremespeed,Flail,Double-Edge," & _
        "Sludge Bomb,Sludge,Psychic,Psybeam,Psycho Boost,Extrasensory,Ancientpower,Rock Slide," & _
        "Doom Desire,Steel Wing,Iron Tail,Meteor Mash,Surf,Hydro Pump")

    End Sub

    Private Sub GetAllMoves()

        startSearch = GetStartSearch(num)
        endSearch = GetEndSearch(startSearch, num)

        ' Duplicate rows are skipped, so each move appears once in the order first seen.
        For i As Integer = startSearch To endSearch
            If Not pokeMoves.Contains(tblPokeMoves.Rows(i)("Move")) Then pokeMoves.Add(tblPokeMoves.Rows(i)("Move"))
        Next

    End Sub

    Private Sub cboSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelect.SelectedIndexChanged
        ' LoadPhysical and LoadSpecial append to checkMoves instead of replacing it, so it must be
        ' emptied here. That append is also how Mixed Sweeper ends up with both lists and possibly
        ' both stat warnings.
        checkMoves.Clear()
        resultMoves.Clear()

        msg = "The following moves are suggested to be used with your Pokemon," & vbNewLine & _
        "but this should ONLY be considered a second opinion:" & vbNewLine & vbNewLine

        Select Case cboSelect.SelectedItem
            Case "Physical Sweeper" : LoadPhysical()
            Case "Special Sweeper" : LoadSpecial()
            Case "Mixed Sweeper" : Call LoadPhysical() : LoadSpecial()
            Case "Annoyer" : LoadAnnoyer()
            Case "Tank" : LoadTank()
        End Select

        ' The result order still follows pokeMoves, because the loop below walks pokeMoves, not
        ' checkMoves.
        checkMoves.Sort()
        For i As Integer = 0 To pokeMoves.Count - 1
            If checkMoves.Contains(pokeMoves(i)) Then
                resultMoves.Add(pokeMoves(i))
            End If
        Next

        ' Matches Physical, Special and Mixed Sweeper, but not Annoyer or Tank.
        If cboSelect.SelectedItem.EndsWith("Sweeper") Then
            Call ClearBadMoves()
        End If

        DisplayResults()
    End Sub

    Private Sub ClearBadMoves()
        ' Walks backwards so RemoveAt does not shift unvisited items and skip them.
        For i As Integer = resultMoves.Count - 1 To 0 Step -1
            If Not goodMoves.Contains(resultMoves(i)) Then
                resultMoves.RemoveAt(i)
            End If
        Next

        ' Keeps only the first move of each pair when both are present. ArrayList.Remove does
        ' nothing when the item is absent.
        If resultMoves.Contains("Surf") Then
            resultMoves.Remove("Hydro Pump")
        End If
        If resultMoves.Contains("Shadow Ball") Then
            resultMoves.Remove("Shadow Punch")
        End If
        If resultMoves.Contains("Psychic") Then
            resultMoves.Remove("Psybeam")
        End If

        ' Double-Edge is kept only when the Ability text begins or ends with "Rock Head".
        If Not tblPokemon.Rows(GetRow(tblPokemon, "No", num))("Ability").StartsWith("Rock Head") And Not _
        tblPokemon.Rows(GetRow(tblPokemon, "No", num))("Ability").EndsWith("Rock Head") Then
            resultMoves.Remove("Double-Edge")
        End If

    End Sub

    Private Sub DisplayResults()
        Dim moveRow As Integer

        For i As Integer = 0 To resultMoves.Count - 1
            moveRow = GetRow(tblMoves, "Move", resultMoves(i))

            ' The last move gets no trailing newline. With two moves, the first line ends in
            ' vbNewLine and the second goes straight to the closing reminder.
            If i = resultMoves.Count - 1 Then
                msg &= resultMoves(i) & " (" & tblMoves.Rows(moveRow)("Type") & ")   "
                ' AP is shown only when one of the first three cboSelect entries is selected.
                If cboSelect.SelectedIndex <= 2 Then msg &= tblMoves.Rows(moveRow)("AP") & " AP"
            Else
                msg &= resultMoves(i) & " (" & tblMoves.Rows(moveRow)("Type") & ")   "
                If cboSelect.SelectedIndex <= 2 Then msg &= tblMoves.Rows(moveRow)("AP") & " AP"
                msg &= vbNewLine
            End If
        Next

        msg &= vbNewLine & vbNewLine & "(Remember, you should only use the same type of attack moves once)"

        txtResults.Text = msg
    End Sub

    Private Sub LoadTank()
        ' Assigns a new list instead of appending, so any earlier checkMoves content is replaced.
        checkMoves = GetSplitData("Acid Armor,Aromatherapy,Barrier,Charm,Cosmic Power,Destiny Bond," & _
        "Detect,Double Team,Endure,Featherdance,Ingrain,Iron Defense,Leech Seed,Light Screen," & _
        "Magic Coat,Minimize,Protect,Recover,Reflect,Pain Split,Rest,Slack Off,Smokescreen," & _
        "Softboiled,Softboiled,Substitute,Taunt,Wish,Heal Bell")
    End Sub

    Private Sub LoadAnnoyer()
        checkMoves = GetSplitData("Spider Web,Bind,Block,Clamp,Confuse Ray,Curse,Destiny Bond,Detect," & _
        "Disable,Double Team,Encore,Endure,Haze,Grudge,Hypnosis,Imprison,Leech Seed,Light Screen," & _
        "Lovely Kiss,Magic Coat,Mean Look,Minimize,Protect,Recover,Reflect,Sing,Sleep Powder," & _
        "Smokescreen,Softboiled,Spikes,Spore,Stun Spore,Substitute,Supersonic,Swagger,Sweet Kiss," & _
        "Teeter Dance,Thunder Wave,Toxic,Whirlwind,Will-O-Wisp,Yawn,Grasswhistle,Wrap")
    End Sub

    Private Sub LoadSpecial()
        Dim index, i As Integer
        index = GetRow(tblPokemon, "No", num)

        ' The warning is only added to the message, and special moves are still collected below.
        If tblPokemon.Rows(index)("Sp A") < 85 Then
            msg &= tblPokemon.Rows(index)("Pokemon") & "'s base special attack is less than 85, so making it a special or mixed sweeper is a bad idea.)" & vbNewLine & vbNewLine
        End If

        For i = 0 To tblMoves.Rows.Count - 1
            ' AP values ending in "-" are skipped before the numeric test. The test is strict, so
            ' 55 is excluded and 60 is kept. isPhysical on the move type separates special moves
            ' from physical ones.
            If Not tblMoves.Rows(i)("AP").EndsWith("-") AndAlso tblMoves.Rows(i)("AP") > 55 Then
                If Not isPhysical(tblMoves.Rows(i)("Type")) Then
                    checkMoves.Add(tblMoves.Rows(i)("Move"))
                End If
            End If
        Next
    End Sub

    Private Sub LoadPhysical()
        Dim index, i As Integer
        index = GetRow(tblPokemon, "No", num)

        ' As in LoadSpecial, a low Att only adds a warning and does not stop collection.
        If tblPokemon.Rows(index)("Att") < 85 Then
            msg &= tblPokemon.Rows(index)("Pokemon") & "'s base attack is less than 85, so making it a physical or mixed sweeper is a bad idea.)" & vbNewLine & vbNewLine
        End If

        For i = 0 To tblMoves.Rows.Count - 1
            If Not tblMoves.Rows(i)("AP").EndsWith("-") AndAlso tblMoves.Rows(i)("AP") > 55 Then
                If isPhysical(tblMoves.Rows(i)("Type")) Then
                    checkMoves.Add(tblMoves.Rows(i)("Move"))
                End If
            End If
        Next
    End Sub

End Class
