' A second BaseForm window with the same four-step load sequence as the About dialog and two
' links. Each link opens a fixed address through the browser executable at a fixed path.
Imports System
Imports System.ComponentModel

Public Class Bored
    Inherits BaseForm
#Region " Windows Form Designer generated code "

#End Region

    Private Sub Bored_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
    End Sub

    ''' <summary>
    ''' Any exception from starting the process is caught and dropped, so a failed launch is silent
    ''' and the form stays as it was.
    ''' </summary>
    Private Sub llSubspace_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llSubspace.LinkClicked
        Try
            System.Diagnostics.Process.Start("C:\Program Files\Internet Explorer\IExplore.exe", "www.trenchwars.org/Trench/")
        Catch
        End Try
    End Sub

    Private Sub llMetalKnights_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llMetalKnights.LinkClicked
        Try
            System.Diagnostics.Process.Start("C:\Program Files\Internet Explorer\IExplore.exe", "www.metalknights.com")
        Catch
        End Try
    End Sub

End Class
