' Shows a type chart in the lstGraph list view, with one row per type and one column per type, and
' lets a checkbox turn grid lines on and off. On load, the form is styled, the columns are built
' and aligned, and LoadData runs. LoadData copies each row of tblStrWeakChart into a local table,
' turns the numeric codes 1, 0, -1 and -9 into display symbols, and fills the list. Once the list
' is filled, any row whose type name passes isPhysical gets a leading asterisk.
Partial Public Class GraphStrWeakChart
    Inherits BaseForm

    Private Sub GraphStrWeakChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        ' The header string starts with an empty name and the width string has 18 values, one for
        ' each of the 18 columns. Columns must exist before SetupColumnAlign and LoadData run, so
        ' this call has to come first.
        SetupListView(lstGraph, ",Bug,Dark,Dragon,Electric,Fighting,Fire,Flying,Ghost,Grass,Ground,Ice,Normal,Poison,Psychic,Rock,Steel,Water", "50,50,50,50,50,50,50,50,50,50,50,50,50,50,50,50,50,50")
        SetupColumnAlign()
        lstGraph.MultiSelect = True
        LoadData()
    End Sub
    Private Sub LoadData()
        ' These names must match the column names in tblStrWeakChart, because each copy below
        ' reads the source column by the same name.
        Dim columnNames As ArrayList = GetSplitData("Type,Bug,Dark,Dragon,Electric,Fighting,Fire,Flying,Ghost,Grass,Ground,Ice,Normal,Poison,Psychic,Rock,Steel,Water")
        Dim tbl As New DataTable
        Dim i, j As Integer
        For i = 0 To columnNames.Count - 1
            tbl.Columns.Add(columnNames.Item(i))
        Next i
        Dim newRow As datarow
        For i = 0 To tblStrWeakChart.Rows.Count - 1
            newRow = tbl.NewRow
            newRow("Type") = tblStrWeakChart.Rows(i)("Type")
            newRow("Bug") = tblStrWeakChart.Rows(i)("Bug")
            newRow("Dark") = tblStrWeakChart.Rows(i)("Dark")
            newRow("Dragon") = tblStrWeakChart.Rows(i)("Dragon")
            newRow("Electric") = tblStrWeakChart.Rows(i)("Electric")
            newRow("Fighting") = tblStrWeakChart.Rows(i)("Fighting")
            newRow("Fire") = tblStrWeakChart.Rows(i)("Fire")
            newRow("Flying") = tblStrWeakChart.Rows(i)("Flying")
            newRow("Ghost") = tblStrWeakChart.Rows(i)("Ghost")
            newRow("Grass") = tblStrWeakChart.Rows(i)("Grass")
            newRow("Ground") = tblStrWeakChart.Rows(i)("Ground")
            newRow("Ice") = tblStrWeakChart.Rows(i)("Ice")
            newRow("Normal") = tblStrWeakChart.Rows(i)("Normal")
            newRow("Poison") = tblStrWeakChart.Rows(i)("Poison")
            newRow("Psychic") = tblStrWeakChart.Rows(i)("Psychic")
            newRow("Rock") = tblStrWeakChart.Rows(i)("Rock")
            newRow("Steel") = tblStrWeakChart.Rows(i)("Steel")
            newRow("Water") = tblStrWeakChart.Rows(i)("Water")
            tbl.Rows.Add(newRow)
        Next i
        ' j starts at 1 so the Type column is never converted. Codes other than the four handled
        ' here stay as they are, so a cell holding 1 shows "O" while a 2 would still show 2.
        For i = 0 To tbl.Rows.Count - 1
            For j = 1 To tbl.Columns.Count - 1
                If tbl.Rows(i)(j) = 1 Then
                    tbl.Rows(i)(j) = "O"
                ElseIf tbl.Rows(i)(j) = 0 Then
                    tbl.Rows(i)(j) = ""
                ElseIf tbl.Rows(i)(j) = -1 Then
                    tbl.Rows(i)(j) = "X"
                ElseIf tbl.Rows(i)(j) = -9 Then
                    tbl.Rows(i)(j) = "#"
                End If
            Next j
        Next i
        ' The row range 0 to Count - 1 loads every row.
        LoadListViewData(lstGraph, tbl, "Type,Bug,Dark,Dragon,Electric,Fighting,Fire,Flying,Ghost,Grass,Ground,Ice,Normal,Poison,Psychic,Rock,Steel,Water", 0, tbl.Rows.Count - 1)
        ' SubItems(0) is the Type column. The asterisk is added only to the displayed text, after
        ' loading, so the table data is left unchanged.
        For i = 0 To lstGraph.Items.Count - 1
            If isPhysical(lstGraph.Items(i).SubItems(0).Text) Then
                lstGraph.Items(i).SubItems(0).Text = "*" & lstGraph.Items(i).SubItems(0).Text
            End If
        Next i
    End Sub
    Private Sub SetupColumnAlign()
        Dim i As Integer
        ' Starting at 1 leaves the Type column with its default alignment.
        For i = 1 To lstGraph.Columns.Count - 1
            lstGraph.Columns(i).TextAlign = HorizontalAlignment.Center
        Next i
    End Sub

    Private Sub cbGrid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrid.CheckedChanged
        If cbGrid.Checked Then
            lstGraph.GridLines = True
        Else
            lstGraph.GridLines = False
        End If
    End Sub
End Class
