Partial Public Class Trainers

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Trainers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Change color if necessary
        CheckColor()
        ' Check control color
        CheckControlsColor()
        ' Set the color again
        SetColor()
        SetID()
        ' Fills the lists for the designer defaults of R/S by location.
        MakeSelection()

    End Sub

    Private Sub rbRS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRS.CheckedChanged
        MakeSelection()
    End Sub

    Private Sub rbFRLG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFRLG.CheckedChanged
        MakeSelection()
    End Sub

    Private Sub rbLoc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLoc.CheckedChanged
        MakeSelection()
    End Sub

    Private Sub rbName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbName.CheckedChanged
        MakeSelection()
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from tblTrainers for the checked game and display mode. Every radio
    ''' button and the checkbox call this, so any selection in either list is lost.
    ''' </summary>
    Private Sub MakeSelection()

        Dim game As String
        Dim i As Integer

        ' Clear the Listboxes
        lstLoc.Items.Clear()
        lstName.Items.Clear()

        ' Detemine which game is selected
        If rbRS.Checked Then
            game = "R/S"
            cbInclude.Visible = True
        Else
            game = "FR/LG"
            ' Only R/S names are shortened, so the option is hidden for FR/LG.
            cbInclude.Visible = False
        End If

        ' If we select to list by location
        If rbLoc.Checked Then
            lstLoc.Enabled = True
            For i = 0 To tblTrainers.Rows.Count - 1
                ' Check to see if it's the same game
                If tblTrainers.Rows(i).Item("Game") = game Then
                    ' Check to see if it is already in the collection
                    If lstLoc.Items.Contains(tblTrainers.Rows(i).Item("Location")) = False Then
                        lstLoc.Items.Add(tblTrainers.Rows(i).Item("Location"))
                    End If
                End If
            Next
        Else
            lstLoc.Enabled = False
            ' If the game selected is R/S but list by name is selecting, we want to be able to see if they
            ' have unique names.
            ' Ruby = "R"
            ' Sapphire = "S"
            ' Check to see if it's the same game
            For i = 0 To tblTrainers.Rows.Count - 1
                If tblTrainers.Rows(i).Item("Game") = game Then
                    If game = "R/S" Then
                        ' Check to see includes # checkbox value 
                        If cbInclude.Checked = True Then
                            ' Add Them
                            lstName.Items.Add(tblTrainers.Rows(i).Item("Name"))
                        Else
                            ' Remove the first 7 characters
                            lstName.Items.Add(tblTrainers.Rows(i).Item("Name").Substring(7))
                        End If
                    Else
                        ' If not R/S, just add them. No need to strip anything off
                        lstName.Items.Add(tblTrainers.Rows(i).Item("Name"))
                    End If
                End If
            Next
        End If

    End Sub

    Private Sub lstLoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLoc.SelectedIndexChanged

        Dim game As String
        Dim i As Integer

        ' Clear the LstName Listbox
        lstName.Items.Clear()

        ' Detemine which game is selected
        If rbRS.Checked Then
            game = "R/S"
        Else
            game = "FR/LG"
        End If

        ' List Trainers
        For i = 0 To tblTrainers.Rows.Count - 1
            If tblTrainers.Rows(i).Item("Game") = game Then
                ' If the locations match
                If tblTrainers.Rows(i).Item("Location") = lstLoc.SelectedItem Then
                    If game = "R/S" Then
                        ' Check to see includes # checkbox value 
                        If cbInclude.Checked = True Then
                            ' Add Them
                            lstName.Items.Add(tblTrainers.Rows(i).Item("Name"))
                        Else
                            ' Remove the first 7 characters
                            lstName.Items.Add(tblTrainers.Rows(i).Item("Name").Substring(7))
                        End If
                    Else
                        ' If not R/S, just add them. No need to strip anything off
                        lstName.Items.Add(tblTrainers.Rows(i).Item("Name"))
                    End If
                End If
            End If
        Next

    End Sub

    Private Sub lstName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstName.SelectedIndexChanged

        Dim game As String
        Dim i As Integer

        ' Detemine which game is selected
        If rbRS.Checked Then
            game = "R/S"
        Else
            game = "FR/LG"
        End If

        ' Clearing the list leaves no name selected.
        If lstName.SelectedIndex = -1 Then Exit Sub

        For i = 0 To tblTrainers.Rows.Count - 1
            ' Names may be listed without their first 7 characters, so rows are matched by suffix.
            ' Every matching row overwrites txtPoke, so if several rows of this game end with the
            ' same text, the last one in the table is shown.
            If tblTrainers.Rows(i).Item("Name").EndsWith(lstName.SelectedItem) And (tblTrainers.Rows(i).Item("Game") = game) Then
                txtPoke.Text = "Trainer: " & tblTrainers.Rows(i).Item("Type")
                If txtPoke.Text <> "" Then
                    txtPoke.Text &= " "
                End If
                txtPoke.Text &= tblTrainers.Rows(i).Item("Name") & vbCrLf & _
                                "Location: " & tblTrainers.Rows(i).Item("Location") & vbCrLf & _
                                "Pokemon: " & tblTrainers.Rows(i).Item("Pokemon")
            End If
        Next

    End Sub

    Private Sub cbInclude_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInclude.CheckedChanged

        MakeSelection()

    End Sub
End Class
