' Form that lists Pokemon from tblPokemon and shows the selected one's location, with a search box
' over the list and buttons that open map forms through mainForm.
Partial Public Class PokemonLocations
    Inherits BaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub PokemonLocations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()

        LoadListData(lstPokemon, tblPokemon, "Pokemon")
        ' The list is filled first because setting SelectedIndex raises SelectedIndexChanged,
        ' which reads tblPokemon; -1 means no preselection.
        If num <> -1 Then
            lstPokemon.SelectedIndex = num
        End If
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        ' Guard skips -1, the no-selection index. The list index is used as the row index, so list
        ' order must match tblPokemon's row order.
        If lstPokemon.SelectedIndex >= 0 Then
            txtLocation.Text = CStr(tblPokemon.Rows(lstPokemon.SelectedIndex)("Location"))
        End If
    End Sub

    Private Sub cmdRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRS.Click
        mainForm.NewForm(New RSMap)
    End Sub

    Private Sub cmdFRLG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFRLG.Click
        mainForm.NewForm(New FRLGMap)
    End Sub
End Class
