''' <summary>
''' Startup window holding only the progress bar; it has no close box.
''' </summary>
Public Class Loading

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
