' A form that lists abilities from tblAbilities and shows the selected one's description. On load
' it runs the colour and ID setup and then fills the list. Typing in txtMove passes the text to
' TypeFind to search the list.
Partial Public Class Ability

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub Ability_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        LoadListData(lstAbility, tblAbilities, "Ability")
    End Sub

    Private Sub lstAbility_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAbility.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so the description box is cleared instead.
        If lstAbility.SelectedIndex >= 0 Then
            ' The list position is used directly as the table row index, so the list must keep the
            ' same order as the rows in tblAbilities.
            txtDesc.Text = CStr(tblAbilities.Rows(lstAbility.SelectedIndex)("Description"))
        Else
            txtDesc.Text = ""
        End If
    End Sub

    Private Sub txtMove_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMove.TextChanged
        TypeFind(lstAbility, txtMove.Text)
    End Sub
End Class
