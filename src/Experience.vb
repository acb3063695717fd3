Option Explicit On 

Partial Public Class Experience

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Experience_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckColor()

        CheckControlsColor()

        SetColor()

        SetID()

        LoadListData(lstPokemon, tblPokemon, "Pokemon")

    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged

        TypeFind(lstPokemon, txtChooseName.Text)

    End Sub

    Private Sub cmdCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalc.Click

        Dim intExp As Integer, Trader, Battle As Double

        If cbpoke.Checked = True Then
            Trader = 1.5
        Else : Trader = 1
        End If

        If cbtrain.Checked = True Then
            Battle = 1.5
        Else : Battle = 1
        End If

        ' Base XP times level over 7, then each 1.5 bonus, rounding down after every step as the
        ' game does. Example: base 64 at level 10 against a trainer gives 64*10/7 = 91.4, so 91,
        ' then 136.5, so 136. The list index is used as the tblPokemon row, so the list order
        ' must match the table.
        intExp = Int(Int(Int(tblPokemon.Rows(lstPokemon.SelectedIndex).Item("BaseXP") * txtLevel.Text / 7) * Battle) * Trader)

        If cbegg.Checked = True Then
            ' The lucky egg bonus is applied last: 136 becomes 204.
            intExp = Int(intExp * 1.5)
        End If

        lblCalc.Text = "You will get " & intExp & " experience points!"


    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        If lstPokemon.SelectedIndex >= 0 And txtLevel.Text <> "" Then
            cmdCalc.Enabled = True
        Else : cmdCalc.Enabled = False
        End If
    End Sub

    Private Sub txtLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel.TextChanged

        If txtLevel.Text <> "" Then
            ' Keeps the level within 1 to 100. Setting Text raises this handler again with the
            ' clamped value.
            If CDbl(txtLevel.Text) > 100 Then
                txtLevel.Text = 100
            ElseIf txtLevel.Text = "0" Then
                txtLevel.Text = 1
            End If
        End If

        If lstPokemon.SelectedIndex >= 0 And txtLevel.Text <> "" Then
            cmdCalc.Enabled = True
        Else
            cmdCalc.Enabled = False
        End If

    End Sub

    Private Sub txtLevel_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLevel.KeyPress

        CheckNumeric(e)

    End Sub
End Class
