Public Class Blueshirt
    Inherits Pokemon2._0.BaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Blueshirt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CheckColor()
        Call CheckControlsColor()
        Call SetColor()
        Call SetID()

        txtBlue.Text = tblPokemon.Rows(num).Item("Blueshirt")

        ' An empty entry gets a pointer to the evolution instead of leaving the read-only box
        ' blank.
        If txtBlue.Text = "" Then
            txtBlue.Text = "No Recommendations" & Environment.NewLine & _
                "(See evolution, if applicable)"
        End If

        ' Caret at start, nothing selected.
        txtBlue.SelectionStart = 0
        txtBlue.SelectionLength = 0
    End Sub

End Class
