' Fills the form from a row of Main.tblPokemon when adding, or from Main.tblMyPokemon when mode is
' "Edit". The row is chosen by num. On save, it checks that a type and a name are given. It then
' hands a list to the form from Main.GetCurrentForm() through PassData, holding the Pokemon, type,
' name and comments in that order. Cancel sets PassData to Nothing, and both paths close the form.
Option Explicit On
Option Strict On

Public Class Save

    Private Sub Save_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        ' This picks the first type by default; in edit mode the stored type selected below
        ' replaces it.
        cboType.SelectedIndex = 0
        If mode <> "Edit" Then 'for inputting new Pokemon
            txtPoke.Text = CStr(Main.tblPokemon.Rows(num).Item("Pokemon"))
        Else 'for editing existing Pokemon
            ' Type and name are locked while editing, so only the comments can change.
            cboType.Enabled = False
            txtNamed.Enabled = False
            txtPoke.Text = CStr(Main.tblMyPokemon.Rows(num).Item("Pokemon"))
            cboType.SelectedItem = Main.tblMyPokemon.Rows(num).Item("Type")
            txtNamed.Text = CStr(Main.tblMyPokemon.Rows(num).Item("Named"))
            txtComments.Text = CStr(Main.tblMyPokemon.Rows(num).Item("Comments"))
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If cboType.SelectedIndex < 0 Or txtNamed.Text = "" Then
            MsgBox("Please provide both the Type and Name!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim passArray As New ArrayList
        passArray.Add(txtPoke.Text)
        passArray.Add(cboType.SelectedItem)
        Dim x As Integer
        Dim escapedName As String = ""
        Dim escapedComments As String = ""
        ' Each apostrophe becomes a backtick, so "O'Neil" is passed as "O`Neil"; comments get the
        ' same treatment below.
        For x = 0 To txtNamed.Text.Length - 1
            If txtNamed.Text.Chars(x) = "'" Then
                escapedName = escapedName + "`"
            Else
                escapedName = escapedName + txtNamed.Text.Chars(x)
            End If
        Next
        passArray.Add(escapedName)
        For x = 0 To txtComments.Text.Length - 1
            If txtComments.Text.Chars(x) = "'" Then
                escapedComments = escapedComments + "`"
            Else
                escapedComments = escapedComments + txtComments.Text.Chars(x)
            End If
        Next
        passArray.Add(escapedComments)
        Main.GetCurrentForm().PassData = passArray
        Me.Close()
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Main.GetCurrentForm().PassData = Nothing
        Me.Close()
    End Sub

End Class
