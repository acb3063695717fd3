' Stand-in for the Windows Media Player ActiveX control: there is no player or sound device here.
' It plays nothing; it keeps the track and play count it is given, and close() drops the track.
Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property URL As String = ""
        Public ReadOnly Property settings As New PlayerSettings

        Public Sub close()
            URL = ""
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PlayerSettings
        Public Property playCount As Integer
    End Class

End Namespace
