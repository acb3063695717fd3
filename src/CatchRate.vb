' Estimates the chance of catching the selected Pokemon from its table row, its level and HP, the
' chosen ball and the chosen status, and shows it as a rounded percentage. The list's selected
' index is used directly as a row index into tblPokemon, so the list must keep the table's row
' order. Selecting a list entry or moving tbLevel recomputes txtMax from the row's HP and the
' level, while typing a level only clamps it and toggles cmdCalc. cmdCalc_Click checks the inputs,
' scales the row's Rareness by the ball, applies a status factor, and turns the resulting HPMod
' into four-shake odds.
Partial Public Class CatchRate

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub CatchRate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        Call LoadListData(lstPokemon, tblPokemon, "Pokemon")
        ' Default selections are set by index, so they depend on the order of the items in the two
        ' combo boxes.
        cbostatus.SelectedIndex = 3
        cboBall.SelectedIndex = 5

    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged

        Call TypeFind(lstPokemon, txtChooseName.Text)

    End Sub

    Private Sub txtLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel.TextChanged

        If txtLevel.Text <> "" Then

            ' Assigning 100 raises TextChanged again; on that pass the value is no longer above
            ' 100, so it stops after one extra call.
            If CDbl(txtLevel.Text) > 100 Then

                txtLevel.Text = 100

            End If

        End If

        ' The list handler uses the same enabling rule, so the two checks must be changed
        ' together.
        If lstPokemon.SelectedIndex >= 0 And txtLevel.Text <> "" Then

            cmdCalc.Enabled = True

        Else

            cmdCalc.Enabled = False

        End If

    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged

        If lstPokemon.SelectedIndex >= 0 And txtLevel.Text <> "" Then

            cmdCalc.Enabled = True

            ' Max HP is recomputed only here and on tbLevel scroll, not when the level is typed.
            Call UpdateHP()

        Else

            cmdCalc.Enabled = False

        End If

    End Sub

    Private Sub UpdateHP()

        ' Example: HP 45 at level 50 gives ((90 + 15) * 50) / 100 + 10 + 50 = 112.5, floored to
        ' 112. The level text is converted implicitly, and Math.Floor(0) adds nothing.
        txtMax.Text = Math.Floor((((tblPokemon.Rows(lstPokemon.SelectedIndex).Item("HP") * 2 + 15 + Math.Floor(0)) * txtLevel.Text) / 100) + 10 + txtLevel.Text)

    End Sub

    Private Sub txtLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLevel.KeyPress, txtCurrent.KeyPress, txtTurn.KeyPress

        ' One handler serves the level, current-HP and turn boxes.
        Call CheckNumeric(e)

    End Sub

    Private Sub cmdCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCalc.Click

        If lstPokemon.SelectedIndex >= 0 Then

            If cboBall.SelectedIndex = -1 Then

                MsgBox("Please choose a Pokeball!")
                Exit Sub

            End If

            If txtMax.Text = "" Then

                MsgBox("Please specify the max HP!")
                Exit Sub

            End If

            If txtCurrent.Text = "" Then

                MsgBox("Please specify the current HP!")
                Exit Sub

            End If

            If CInt(txtCurrent.Text) > CInt(txtMax.Text) Then

                MsgBox("The current HP cannot be more than the max HP!")
                Exit Sub

            End If

            If cbostatus.SelectedIndex = -1 Then

                MsgBox("Please choose a status!")
                Exit Sub

            Else

                Dim CurHP As Integer = CInt(txtCurrent.Text)
                Dim MaxHP As Integer = CInt(txtMax.Text)
                ' a starts as the selected row's Rareness and is scaled by the ball below; a ball
                ' name not listed leaves it unchanged.
                Dim a As Double = CDbl(tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Rareness"))
                Dim nestBonus As Integer, timerBonus As Integer, f As Double, HPMod As Integer

                Select Case cboBall.SelectedItem

                    Case "Poke Ball"

                        a = a

                    Case "Great Ball"

                        a = a * 1.5

                    Case "Ultra Ball"

                        a = a * 2.0

                    Case "Safari Ball"

                        a = a * 1.5

                    Case "Net Ball"

                        If cbNet.Checked = True Then

                            a = a * 3.0

                        End If

                    Case "Dive Ball"

                        If cbDive.Checked = True Then

                            a = a * 3.5

                        End If

                    Case "Nest Ball"

                        If txtLevel.Text = "" Then

                            MsgBox("Please specify a Level!")
                            Exit Sub

                        Else

                            ' Storing the Double in an Integer rounds to nearest, ties to even:
                            ' level 25 gives 1.5, rounded to 2; level 5 gives 3.5, rounded to 4
                            ' and clamped to 3; level 35 gives 0.5, rounded to 0 and clamped to 1.
                            nestBonus = (40 - CDbl(txtLevel.Text)) / 10

                            If nestBonus < 1 Then

                                nestBonus = 1

                            ElseIf nestBonus > 3 Then

                                nestBonus = 3

                            End If

                            a = a * nestBonus

                        End If

                    Case "Repeat Ball"

                        If cbCaught.Checked = True Then

                            a = a * 3.0

                        End If

                    Case "Timer Ball"

                        If txtTurn.Text = "" Then

                            MsgBox("Please specify the Turn #!")
                            Exit Sub

                        Else

                            ' The turn text is converted to a number before 10 is added. Turn 5
                            ' gives 1.5, rounded to 2; turn 35 gives 4.5, rounded to even 4; the
                            ' result is kept within 1 to 4.
                            timerBonus = (txtTurn.Text + 10) / 10

                            If timerBonus < 1 Then

                                timerBonus = 1

                            ElseIf timerBonus > 4 Then

                                timerBonus = 4

                            End If

                            a = a * timerBonus

                        End If

                    Case "Gorgeous Ball"

                        a = a

                    Case "Premium Ball"

                        a = a

                End Select

                ' A status not matched below leaves f at 0, which makes HPMod 0.
                Select Case cbostatus.SelectedItem

                    Case "Asleep"

                        f = 2.0

                    Case "Frozen"

                        f = 2.0

                    Case "Paralyzed"

                        f = 1.5

                    Case "Poisoned"

                        f = 1.5

                    Case "Burned"

                        f = 1.5

                    Case "Normal"

                        f = 1.0

                End Select

                ' The result is rounded to an Integer. Example: max 100, current 50, a 45, f 1
                ' gives (300 - 100) * 45 / 300 * 1 = 30.
                HPMod = (((MaxHP * 3) - (CurHP * 2)) * a) / (MaxHP * 3) * f

                If HPMod > 255 Then

                    Label2.Text = "~100% Chance of Catching"

                Else

                    ' A HPMod of 0 makes FStar infinite, so the result shows 0%. The ball must pass
                    ' four shake checks. Example: HPMod 15 gives ShakeProb about 32274, about 49% a
                    ' shake, so about 6%.
                    Dim FStar As Double = 16711680 / HPMod
                    ' Continuing with HPMod 30: FStar is 557056, its fourth root is about 27.32,
                    ' ShakeProb is about 38381, and (38381 / 65536)^4 is about 11.8%, shown as
                    ' ~12%.
                    Dim ShakeProb As Integer = 1048560 / Math.Sqrt(Math.Sqrt(FStar))
                    Label2.Text = "~" & Convert.ToInt32((ShakeProb / 65536) ^ 4 * 100) & "% Chance of Catching"

                End If

            End If

        End If

    End Sub

    Private Sub tbLevel_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLevel.Scroll

        ' Setting the text fires txtLevel_TextChanged first, which clamps the value and toggles
        ' cmdCalc before HP is recomputed.
        txtLevel.Text = tbLevel.Value

        If lstPokemon.SelectedIndex >= 0 And txtLevel.Text <> "" Then

            Call UpdateHP()

        End If

    End Sub

End Class
