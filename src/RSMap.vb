Partial Public Class RSMap
    Inherits BaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Same setup calls, in the same order, as PokemonLocations.
    ''' </summary>
    Private Sub Map_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
    End Sub
End Class
