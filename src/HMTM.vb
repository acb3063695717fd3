''' <summary>
''' Lists every TM and HM and, when one is picked, fills a one-row list view and text boxes with its
''' location, the move's stats and its descriptions. Entries come from tblTMs and tblHMs, and each
''' picked entry is matched to tblMoves by move name. Load must build the list view columns before
''' SetupColumnAlign indexes them.
''' </summary>
Public Class HMTM
    Inherits BaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub HMTM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CheckColor()

        CheckControlsColor()

        SetColor()

        SetID()

        SetupListView(lvBasicData, "Move,Type,AP,Acc,PP,Contest Type,Jam,Appeal", "83,73,35,40,35,82,35,45")

        SetupListData()

        SetupColumnAlign()
    End Sub

    Private Sub SetupListData()
        Dim intCounter As Integer

        ' Zero-padding depends on the row position, not on the No value: rows 0 to 8 get a "0"
        ' prefix, so a row at index 4 with No 5 shows "TM 05".
        For intCounter = 0 To tblTMs.Rows.Count - 1
            If intCounter < 9 Then
                lstMoves.Items.Add("TM 0" & tblTMs.Rows(intCounter).Item("No"))
            Else
                lstMoves.Items.Add("TM " & tblTMs.Rows(intCounter).Item("No"))
            End If
        Next

        For intCounter = 0 To tblHMs.Rows.Count - 1
            If intCounter < 9 Then
                lstMoves.Items.Add("HM 0" & tblHMs.Rows(intCounter).Item("No"))
            Else
                lstMoves.Items.Add("HM " & tblHMs.Rows(intCounter).Item("No"))
            End If
        Next
    End Sub

    Private Sub SetupColumnAlign()
        ' Indices 2, 3, 4, 6 and 7 are the AP, Acc, PP, Jam and Appeal columns created in load;
        ' Contest Type at index 5 stays left-aligned.
        lvBasicData.Columns(2).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(3).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(4).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(6).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(7).TextAlign = HorizontalAlignment.Right
    End Sub

    Private Sub lstMoves_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMoves.SelectedIndexChanged
        Dim MoveNumber As Integer
        Dim intRow As Integer

        If lstMoves.SelectedIndex >= 0 Then
            ' Any item that does not start with "TM" is handled as an HM.
            If lstMoves.SelectedItem.StartsWith("TM") Then
                ' Substring(3) drops the "TM " prefix, so "TM 05" gives "05", which is implicitly
                ' converted to 5 for the No lookup.
                MoveNumber = lstMoves.SelectedItem.SubString(3)
                intRow = GetRow(tblTMs, "No", MoveNumber)

                lvBasicData.Items.Clear()

                txtLocation.Text = tblTMs.Rows(intRow).Item("Location")

                ' The TM row's move name finds the move's row in tblMoves; passing intRow as both
                ' bounds loads only that row.
                intRow = GetRow(tblMoves, "Move", tblTMs.Rows(intRow).Item("Move"))
                LoadListViewData(lvBasicData, tblMoves, "Move,Type,AP,Acc,PP,ContestType,Jam,Appeal", intRow, intRow)

                txtDesc.Text = tblMoves.Rows(intRow).Item("Info")
                txtContestDesc.Text = tblMoves.Rows(intRow).Item("ContestInfo")

            Else
                MoveNumber = lstMoves.SelectedItem.SubString(3)
                intRow = GetRow(tblHMs, "No", MoveNumber)

                lvBasicData.Items.Clear()

                txtLocation.Text = tblHMs.Rows(intRow).Item("Location")

                intRow = GetRow(tblMoves, "Move", tblHMs.Rows(intRow).Item("Move"))
                LoadListViewData(lvBasicData, tblMoves, "Move,Type,AP,Acc,PP,ContestType,Jam,Appeal", intRow, intRow)

                txtDesc.Text = tblMoves.Rows(intRow).Item("Info")
                txtContestDesc.Text = tblMoves.Rows(intRow).Item("ContestInfo")

            End If
        End If
    End Sub

    Private Sub txtMove_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMove.TextChanged
        ' Each keystroke passes the list and the typed text to TypeFind.
        TypeFind(lstMoves, txtMove.Text)
    End Sub

End Class
