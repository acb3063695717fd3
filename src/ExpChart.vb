''' <summary>
''' Works out how long it takes to gain the experience between two chosen levels at three rates.
''' Picking an entry in lstPokemon puts its Exp value in txtLvl100; with commas removed, that value
''' names the tblExpChart column that ReEvaluate reads. The two level combos pick the rows. Every
''' input handler reruns ReEvaluate, but only after an entry is picked. The checkboxes scale
''' txtElite4 and txtVR in place by 1.5, so those fields hold state that each toggle applies or
''' undoes.
''' </summary>
Public Class ExpChart

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The lists are filled before SelectedIndex is set to 0. Setting it fires the combo handlers,
    ''' which call ReEvaluate only if lstPokemon already has a selection.
    ''' </summary>
    Private Sub ExpChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CheckColor()
        Call CheckControlsColor()
        Call SetColor()
        Call SetID()
        Call LoadListData(lstPokemon, tblPokemon, "Pokemon")
        Call LoadComboData(cboLevel1, tblExpChart, "Lvl")
        Call LoadComboData(cboLevel2, tblExpChart, "Lvl")
        cboLevel1.SelectedIndex = 0
        cboLevel2.SelectedIndex = 0
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        Call TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        If lstPokemon.SelectedIndex >= 0 Then
            ' The list index is used as the row index into tblPokemon, so the list order must
            ' match the table's row order.
            txtLvl100.Text = tblPokemon.Rows(lstPokemon.SelectedIndex).Item("Exp")
            Call ReEvaluate()
        End If
    End Sub

    Private Sub ReEvaluate()
        ' The combo index is the row, so the combo items must follow tblExpChart's row order. The
        ' column is the growth value without commas, e.g. "1,000,000" reads column "1000000".
        txtLevel1.Text = tblExpChart.Rows(cboLevel1.SelectedIndex).Item(StripComma(txtLvl100.Text))
        txtLevel2.Text = tblExpChart.Rows(cboLevel2.SelectedIndex).Item(StripComma(txtLvl100.Text))
        Dim Level1 As Integer = txtLevel1.Text
        Dim Level2 As Integer = txtLevel2.Text
        ' The absolute value makes the order of the two levels irrelevant.
        txtDifference.Text = Math.Abs(Level1 - Level2)
        Dim Custom As Integer
        Dim EliteTime As Integer
        Dim VRTime As Integer

        If txtDifference.Text <> "0" Then
            ' The rates act as experience per second, since the results are split into hours at
            ' 3600.
            EliteTime = txtDifference.Text / txtElite4.Text
            VRTime = txtDifference.Text / txtVR.Text
            ' -1 marks an empty or zero custom rate, so the custom result is left unchanged.
            Custom = -1
            If GetEVValue(txtCust.Text) > 0 Then
                Custom = txtDifference.Text / txtCust.Text
            End If

            ' Leftover seconds are dropped. For example, 5430 gives floor(1.508)=1 hour, then
            ' floor((5430-3600)/60)=30, so "1 Hr(s) 30 Min(s)".
            txtelite4R.Text = Math.Floor(EliteTime / 3600) & " Hr(s) " & Math.Floor((EliteTime - Math.Floor(EliteTime / 3600) * 3600) / 60) & " Min(s)"

            txtvrr.Text = Math.Floor(VRTime / 3600) & " Hr(s) " & Math.Floor((VRTime - Math.Floor(VRTime / 3600) * 3600) / 60) & " Min(s)"

            If Custom <> -1 Then
                txtcustr.Text = Math.Floor(Custom / 3600) & " Hr(s) " & Math.Floor((Custom - Math.Floor(Custom / 3600) * 3600) / 60) & " Min(s)"
            End If
        Else
            ' Equal levels leave no gap, so no time is shown.
            txtelite4R.Text = "N/A"
            txtvrr.Text = "N/A"
            txtcustr.Text = "N/A"
        End If
    End Sub

    ''' <summary>
    ''' Splitting on commas and joining the pieces removes every comma. Text without commas, or
    ''' empty text, comes back unchanged.
    ''' </summary>
    Private Function StripComma(ByVal Text As String) As String
        Dim Arr As Array
        Dim i As Integer
        Dim Fixed As String

        Arr = Text.Split(",")
        Fixed = ""

        For i = 0 To Arr.Length - 1
            Fixed = Fixed & Arr(i)
        Next

        StripComma = Fixed
    End Function

    Private Sub cboLevel1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLevel1.SelectedIndexChanged
        If cboLevel1.SelectedIndex >= 0 And lstPokemon.SelectedIndex >= 0 Then
            Call ReEvaluate()
        End If
    End Sub

    Private Sub cboLevel2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLevel2.SelectedIndexChanged
        If cboLevel2.SelectedIndex >= 0 And lstPokemon.SelectedIndex >= 0 Then
            Call ReEvaluate()
        End If
    End Sub

    ''' <summary>
    ''' Disabling cbLuckyEgg while this box is checked stops the two egg multipliers from stacking.
    ''' Unchecking multiplies the rates back by 1.5.
    ''' </summary>
    Private Sub cbExpEgg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExpEgg.CheckedChanged
        If cbExpEgg.Checked = True Then
            cbLuckyEgg.Enabled = False
            txtElite4.Text = txtElite4.Text / 1.5
            txtVR.Text = txtVR.Text / 1.5
        Else
            txtElite4.Text = txtElite4.Text * 1.5
            txtVR.Text = txtVR.Text * 1.5
            cbLuckyEgg.Enabled = True
        End If
        If lstPokemon.SelectedIndex >= 0 Then
            Call ReEvaluate()
        End If
    End Sub

    ''' <summary>
    ''' This is the inverse of the Exp egg: it multiplies the rates by 1.5 and locks cbExpEgg until
    ''' it is unchecked.
    ''' </summary>
    Private Sub cbLuckyEgg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLuckyEgg.CheckedChanged
        If cbLuckyEgg.Checked = True Then
            txtElite4.Text = txtElite4.Text * 1.5
            txtVR.Text = txtVR.Text * 1.5
            cbExpEgg.Enabled = False
        Else
            txtElite4.Text = txtElite4.Text / 1.5
            txtVR.Text = txtVR.Text / 1.5
            cbExpEgg.Enabled = True
        End If
        If lstPokemon.SelectedIndex >= 0 Then
            Call ReEvaluate()
        End If
    End Sub

    ''' <summary>
    ''' Nothing locks this box, so it stacks with either egg. For example, Lucky Egg plus trade
    ''' scales the rates by 2.25.
    ''' </summary>
    Private Sub cbTrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTrade.CheckedChanged
        If cbTrade.Checked = True Then
            txtElite4.Text = txtElite4.Text * 1.5
            txtVR.Text = txtVR.Text * 1.5
        Else
            txtElite4.Text = txtElite4.Text / 1.5
            txtVR.Text = txtVR.Text / 1.5
        End If
        If lstPokemon.SelectedIndex >= 0 Then
            Call ReEvaluate()
        End If
    End Sub

    ''' <summary>
    ''' Each edit to the custom rate recomputes all three results at once.
    ''' </summary>
    Private Sub txtCust_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust.TextChanged
        If lstPokemon.SelectedIndex >= 0 Then
            Call ReEvaluate()
        End If
    End Sub

    Private Sub txtCust_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCust.KeyPress
        Call CheckNumeric(e)
    End Sub

End Class
