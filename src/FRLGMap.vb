Public Class FRLGMap
    Inherits BaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Runs the BaseForm setup steps on load, in this order.
    ''' </summary>
    Private Sub FRLGMap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()

        CheckControlsColor()

        SetColor()

        SetID()
    End Sub
End Class
