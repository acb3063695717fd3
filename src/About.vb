' A dialog form built on BaseForm that, on load, runs four setup routines and then offers three
' links and a close button. Each link handler starts the browser executable at a fixed path,
' passing a fixed address as its argument. The start runs inside a Try whose empty Catch discards
' any failure, so a missing executable or a failed launch leaves the dialog open with nothing
' shown.
Imports System
Imports System.ComponentModel

Public Class About
    Inherits BaseForm
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Runs the four setup routines in a fixed order, the same order the Bored form's load handler
    ''' uses.
    ''' </summary>
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
    End Sub

    Private Sub llGeocities_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llGeocities.LinkClicked
        Try
            System.Diagnostics.Process.Start("C:\Program Files\Internet Explorer\IExplore.exe", "www.homepage.example/")
        Catch
        End Try
    End Sub

    Private Sub llUWPlatt_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llUWPlatt.LinkClicked
        Try
            System.Diagnostics.Process.Start("C:\Program Files\Internet Explorer\IExplore.exe", "www.university.example/~student/")
        Catch
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            System.Diagnostics.Process.Start("C:\Program Files\Internet Explorer\IExplore.exe", "www.elitegurus.com/")
        Catch
        End Try
    End Sub

End Class
