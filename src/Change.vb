' Lets the user choose background music from five built-in MIDI names or from a list of added
' files, and saves that choice. On load, the value stored in row 0 of tblMisc picks a radio button
' or a list entry. The list shows only file names; play and delete map a shown name back to its
' stored full path by comparing the text after the last backslash. Playing writes the choice to
' the Misc table and reloads tblMisc before clicking mainForm.miOn, while adding and deleting
' change the File table and then reload tblFile and the list. SetPath is assigned thePath4 or
' thePath3 before each update, insert or delete call.
Partial Public Class Change

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Holds the working directory from when the form was created; add and delete restore it
    ''' because the open-file dialog can change the current directory.
    ''' </summary>
    Dim path As String = Environment.CurrentDirectory
    Private Sub Change_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        ReloadList()
        ' The stored value is either a built-in name or a full path. For "C:\Music\song.mp3" the
        ' Case Else selects "song.mp3", which exists only because ReloadList ran just before.
        Select Case tblMisc.Rows(0).Item("Value")
            Case Is = "Darkness.mid"
                rbMain.Checked = True

            Case Is = "Goldenrod.mid"
                rbGolden.Checked = True

            Case Is = "PokemonMain.mid"
                rbPokeMain.Checked = True

            Case Is = "AquaMagmaBattle.mid"
                rbAquaMagma.Checked = True

            Case Is = "RivalBattle.mid"
                rbRival.Checked = True

            Case Else
                rbOther.Checked = True
                Dim pathParts As Array = Split(tblMisc.Rows(0).Item("Value"), "\")
                lstMusic.SelectedItem = pathParts(pathParts.Length - 1)


        End Select
        If mainForm.music.Visible = True Then
            cbPlayer.Checked = True
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click
        If rbMain.Checked = True Then
            MusicURL = "Darkness.mid"

        ElseIf rbGolden.Checked = True Then
            MusicURL = "Goldenrod.mid"

        ElseIf rbAquaMagma.Checked = True Then
            MusicURL = "AquaMagmaBattle.mid"

        ElseIf rbPokeMain.Checked = True Then
            MusicURL = "PokemonMain.mid"

        ElseIf rbRival.Checked = True Then
            MusicURL = "RivalBattle.mid"

        ElseIf rbOther.Checked = True Then
            ' If several stored paths end in the same file name, the first row in tblFile order is
            ' played.
            If lstMusic.SelectedIndex >= 0 Then
                For i As Integer = 0 To tblFile.Rows.Count - 1
                    ' The list shows file names only, so the stored path with that file name is
                    ' played.
                    Dim pathParts As Array = Split(tblFile.Rows(i).Item("File"), "\")
                    If pathParts(pathParts.Length - 1) = lstMusic.SelectedItem Then
                        MusicURL = tblFile.Rows(i).Item("File")
                        Exit For
                    End If
                Next
            Else
                MsgBox("No file selected!", MsgBoxStyle.Critical)
                MusicURL = ""
                mainForm.music.close()
            End If

        End If
        ' An empty MusicURL means nothing was chosen, so no empty value is saved.
        If MusicURL <> "" Then
            Dim colName As New ArrayList
            Dim vars As New ArrayList
            colName.Add("[Value]")
            Dim strLocal As String = ""
            ' Doubles each apostrophe for the SQL literal, so O'Neil.mid is stored through
            ' 'O''Neil.mid'.
            For i = 0 To MusicURL.Length - 1
                strLocal += MusicURL.Chars(i)
                If MusicURL.Chars(i) = "'" Then
                    strLocal += "'"
                End If
            Next i
            vars.Add("'" & strLocal & "'")
            SetPath = thePath4
            UpdateData("Misc", colName, vars, "Where [Index] = 0")
            ' Reloading keeps tblMisc row 0 in step with the database, because the Load handler
            ' reads its selection from that row.
            LoadTable(tblMisc, thePath4, "Misc", "Index,Value", "")
            mainForm.miOn.PerformClick()
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            openFile.Filter = "*.mp3;*.mid;*.wav|*.mp3;*.mid;*.wav"
            openFile.ShowDialog()
            Environment.CurrentDirectory = path
            Dim music As Array = openFile.FileNames
            For i = 0 To music.Length - 1
                Dim pathParts As Array = Split(music(i), "\")
                ' Duplicates are judged by file name, not full path, so a second file with the
                ' same name from another folder is skipped.
                If lstMusic.Items.Contains(pathParts(pathParts.Length - 1)) = False Then
                    Dim vars As New ArrayList
                    Dim escapedPath As String = ""
                    For k As Integer = 0 To music(i).length - 1
                        escapedPath += music(i).Chars(k)
                        If music(i).Chars(k) = "'" Then
                            escapedPath += "'"
                        End If
                    Next k
                    vars.Add("'" & escapedPath & "'")
                    SetPath = thePath3
                    InsertData("File", vars)
                End If
            Next i
            ' Rows are sorted by full path, so the list follows folder order rather than
            ' alphabetical file names.
            LoadTable(tblFile, thePath3, "File", "File", "Order By File")
            ReloadList()
        Catch Exc As Exception
            MsgBox(Exc.Message)
        End Try
    End Sub
    Private Sub ReloadList()
        lstMusic.Items.Clear()
        For i = 0 To tblFile.Rows.Count - 1
            Dim pathParts As Array = Split(tblFile.Rows(i).Item("File"), "\")
            lstMusic.Items.Add(pathParts(pathParts.Length - 1))
        Next
        lblCount.Text = CStr(lstMusic.Items.Count) & " Files"
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstMusic.SelectedIndex >= 0 Then
            Environment.CurrentDirectory = path
            SetPath = thePath3
            For i = 0 To lstMusic.SelectedItems.Count - 1
                ' Removes the stored path whose file name is the one shown.
                For Each row As DataRow In tblFile.Rows
                    Dim pathParts As Array = Split(row.Item("File"), "\")
                    ' Every stored path with a selected name is deleted. The path is matched
                    ' exactly, with its apostrophes doubled.
                    If pathParts(pathParts.Length - 1) = CStr(lstMusic.SelectedItems(i)) Then DeleteData("File", "Where [File] = '" & Replace(row.Item("File"), "'", "''") & "'")
                Next
            Next i
        End If
        ' The table and list are reloaded even when nothing was selected.
        LoadTable(tblFile, thePath3, "File", "File", "Order By File")
        ReloadList()
    End Sub

    Private Sub lstMusic_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMusic.DoubleClick
        cmdPlay.PerformClick()
    End Sub

    Private Sub cbPlayer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPlayer.CheckedChanged
        ' The Load handler sets Checked from the player's current visibility, so this handler then
        ' reapplies the state it already has.
        If cbPlayer.Checked = True Then
            mainForm.music.Visible = True
        Else
            mainForm.music.Visible = False
        End If
    End Sub
End Class
