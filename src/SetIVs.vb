' Loads the level and six IV values of row num of tblMyPokemon into text boxes, lets the user edit
' them, and writes them back to the MyPokemon table. Text-change handlers cap the level at 100 and
' disable saving while any IV is above 31. Saving requires every box to be filled and a non-zero
' level, then updates the row that matches the original Pokemon, Type and Named values. Closing
' the form, after a save or a cancel, opens a YourPokemon form for the same num through mainForm.
Partial Public Class SetIVs
    Inherits Pokemon2._0.BaseForm

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub SetIVs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckColor()
        CheckControlsColor()
        SetColor()
        ' Each assignment below fires the TextChanged handlers, so the IV limit check and the
        ' level cap run while the boxes are filled one by one.
        SetID()

        ' num must index an existing row; the same row is read again when saving and when closing.
        txtLevel.Text = CStr(tblMyPokemon.Rows(num).Item("Level"))
        txtHP.Text = CStr(tblMyPokemon.Rows(num).Item("HP"))
        txtAttack.Text = CStr(tblMyPokemon.Rows(num).Item("Att"))
        txtDefense.Text = CStr(tblMyPokemon.Rows(num).Item("Def"))
        txtSpeed.Text = CStr(tblMyPokemon.Rows(num).Item("Spd"))
        txtSpecialA.Text = CStr(tblMyPokemon.Rows(num).Item("Sp A"))
        txtSpecialD.Text = CStr(tblMyPokemon.Rows(num).Item("Sp D"))

    End Sub

    ''' <summary>
    ''' One handler serves all six IV boxes and rechecks all six on any change, so save is
    ''' re-enabled only when none exceeds 31. For example, HP 32 shows the message and disables
    ''' save; changing HP to 31 enables save again if the other five are 31 or less.
    ''' </summary>
    Private Sub txtHP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpeed.TextChanged, txtSpecialA.TextChanged, txtSpecialD.TextChanged, txtDefense.TextChanged, txtAttack.TextChanged, txtHP.TextChanged

        If GetEVValue(txtHP.Text) > 31 Or GetEVValue(txtAttack.Text) > 31 Or GetEVValue(txtDefense.Text) > 31 Or GetEVValue(txtSpeed.Text) > 31 Or GetEVValue(txtSpecialA.Text) > 31 Or GetEVValue(txtSpecialD.Text) > 31 Then

            MsgBox("IV cannot be greater than 31!", MsgBoxStyle.Critical)
            cmdSave.Enabled = False

        Else

            cmdSave.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' The level box shares this key filter with the IV boxes.
    ''' </summary>
    Private Sub txtAttack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpeed.KeyPress, txtSpecialA.KeyPress, txtSpecialD.KeyPress, txtDefense.KeyPress, txtAttack.KeyPress, txtHP.KeyPress, txtLevel.KeyPress

        CheckNumeric(e)

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Each check runs in turn, and only the first failing one shows its message.
        If Not txtLevel.Text = "" Then

            ' The text is converted to a number for this comparison, so "00" is also rejected as
            ' zero.
            If Not txtLevel.Text = 0 Then

                If Not txtHP.Text = "" Then

                    If Not txtAttack.Text = "" Then

                        If Not txtDefense.Text = "" Then

                            If Not txtSpeed.Text = "" Then

                                If Not txtSpecialA.Text = "" Then

                                    If Not txtSpecialD.Text = "" Then

                                        Dim headers As ArrayList
                                        Dim data As New ArrayList

                                        ' Bracketed names cover columns with spaces; their order
                                        ' must match the order of the values added to data.
                                        headers = GetSplitData("[Level],HP,Att,Def,Spd,[Sp A],[Sp D]")

                                        data.Add(txtLevel.Text)
                                        data.Add(txtHP.Text)
                                        data.Add(txtAttack.Text)
                                        data.Add(txtDefense.Text)
                                        data.Add(txtSpeed.Text)
                                        data.Add(txtSpecialA.Text)
                                        data.Add(txtSpecialD.Text)

                                        ' SetPath is set before UpdateData is called.
                                        SetPath = thePath2

                                        ' The key values come from the stored row, not from the
                                        ' edited boxes. Appending "" turns a null into an empty
                                        ' string, and single quotes are doubled so the values stay
                                        ' quoted in the SQL text.
                                        Dim whereclause As String = "Where Pokemon = '" & Replace(tblMyPokemon.Rows(num).Item("Pokemon") & "", "'", "''") & "' and Type = '" & Replace(tblMyPokemon.Rows(num).Item("Type") & "", "'", "''") & "' and Named = '" & Replace(tblMyPokemon.Rows(num).Item("Named") & "", "'", "''") & "'"

                                        UpdateData("MyPokemon", headers, data, whereclause)

                                        MsgBox("Update successful!", MsgBoxStyle.Exclamation)

                                        ' Close raises Closing, which opens the YourPokemon form.
                                        Close()


                                    Else

                                        MsgBox("Please provide all IVs!", MsgBoxStyle.Critical)

                                    End If
                                Else

                                    MsgBox("Please provide all IVs!", MsgBoxStyle.Critical)

                                End If
                            Else

                                MsgBox("Please provide all IVs!", MsgBoxStyle.Critical)

                            End If
                        Else

                            MsgBox("Please provide all IVs!", MsgBoxStyle.Critical)

                        End If
                    Else

                        MsgBox("Please provide all IVs!", MsgBoxStyle.Critical)

                    End If
                Else

                    MsgBox("Please provide all IVs!", MsgBoxStyle.Critical)

                End If
            Else

                MsgBox("Please enter a valid level!", MsgBoxStyle.Critical)

            End If
        Else

            MsgBox("Please enter a valid level!", MsgBoxStyle.Critical)

        End If

    End Sub

    Private Sub txtLevel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel.TextChanged

        If Not txtLevel.Text = "" Then

            ' The text is compared as a number, so "150" becomes 100. Setting the text fires this
            ' handler again, and 100 is not greater than 100, so it stops there.
            If txtLevel.Text > 100 Then

                txtLevel.Text = 100

            End If

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Close()

    End Sub

    Private Sub SetIVs_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim pokemonForm As New YourPokemon
        ' num is passed so the next form shows the same Pokémon.
        pokemonForm.SetPokemonNo = num
        mainForm.NewForm(pokemonForm)

    End Sub

End Class
