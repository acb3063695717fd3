' Shows move records: on load it runs the base form's color setup, builds lvBasicData's eight
' columns, fills lstMoves from tblMoves and right-aligns some columns; typing in txtMove calls
' TypeFind, and picking a move refreshes the list view and both description boxes.
Partial Public Class Moves
    Inherits BaseForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Moves_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        SetupListView(lvBasicData, "Move,Type,AP,Acc,PP,Contest Type,Jam,Appeal", "83,73,35,40,35,82,35,45")
        LoadListData(lstMoves, tblMoves, "Move")
        SetupColumnAlign()
    End Sub
    ''' <summary>
    ''' Indexes follow the header order given to SetupListView, so 2, 3, 4, 6 and 7 are AP, Acc, PP,
    ''' Jam and Appeal; this must run after those columns exist.
    ''' </summary>
    Private Sub SetupColumnAlign()
        lvBasicData.Columns(2).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(3).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(4).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(6).TextAlign = HorizontalAlignment.Right
        lvBasicData.Columns(7).TextAlign = HorizontalAlignment.Right
    End Sub

    Private Sub lstMoves_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMoves.SelectedIndexChanged
        If lstMoves.SelectedIndex >= 0 Then
            lvBasicData.Items.Clear()
            ' The list index doubles as the tblMoves row index and is passed twice, and the field
            ' names must stay in header order; the Clear above drops rows from the previous pick.
            LoadListViewData(lvBasicData, tblMoves, "Move,Type,AP,Acc,PP,ContestType,Jam,Appeal", lstMoves.SelectedIndex, lstMoves.SelectedIndex)
            txtDesc.Text = tblMoves.Rows(lstMoves.SelectedIndex)("Info")
            txtContestDesc.Text = tblMoves.Rows(lstMoves.SelectedIndex)("ContestInfo")
        End If
    End Sub

    Private Sub txtMove_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMove.TextChanged
        TypeFind(lstMoves, txtMove.Text)
    End Sub

End Class
