' Shows item records: on load it runs the base form's color setup and fills lstItems from
' tblItems, typing in txtItem calls TypeFind on that list, and picking an entry copies the row's
' Description, RSLoc and FLLoc into the text boxes.
Partial Public Class Items
    Inherits BaseForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Items_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        LoadListData(lstItems, tblItems, "Item")
    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged
        TypeFind(lstItems, txtItem.Text)
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' SelectedIndex is -1 with no selection, so this guard avoids indexing Rows with -1; the
        ' list index is used as the row index, so lstItems must keep tblItems row order.
        If lstItems.SelectedIndex >= 0 Then
            txtDesc.Text = tblItems.Rows(lstItems.SelectedIndex)("Description")
            txtRS.Text = tblItems.Rows(lstItems.SelectedIndex)("RSLoc")
            txtFL.Text = tblItems.Rows(lstItems.SelectedIndex)("FLLoc")
        End If
    End Sub

End Class
