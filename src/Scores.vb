''' <summary>
''' On load, applies colour and ID setup, builds a four-column score list, then copies each row's
''' first three tblQuiz columns into a new table with a derived percentage column and loads every
''' row into the list.
''' </summary>
Public Class Scores

    Private Sub Scores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()

        SetID()

        SetupListView(lvScores, "Name,Score,Quizzes Taken,% Correct", "100,70,100,100")
        SetupColumnAlign()

        Dim itable As New DataTable
        itable.Columns.Add("Name")
        itable.Columns.Add("Score")
        itable.Columns.Add("Quizzes")
        itable.Columns.Add("%")

        Dim r As DataRow
        For i As Integer = 0 To tblQuiz.Rows.Count - 1
            r = itable.NewRow
            r(0) = tblQuiz.Rows(i)(0)
            r(1) = tblQuiz.Rows(i)(1)
            r(2) = tblQuiz.Rows(i)(2)
            ' Score is divided by quizzes times 100, rounded to three decimals, scaled back by 100
            ' and shown to one decimal: score 450, quizzes 5 gives 0.900, then "90.0%".
            r(3) = Format(Format((r(1) / (r(2) * 100)), "0.000") * 100, "0.0") & "%"
            itable.Rows.Add(r)
        Next
        LoadListViewData(lvScores, itable, "Name,Score,Quizzes,%", 0, itable.Rows.Count - 1)

    End Sub

    Private Sub SetupColumnAlign()
        ' Starts at 1 so the Name column keeps its alignment while the numeric columns align
        ' right.
        For i As Integer = 1 To (lvScores.Columns.Count - 1)
            lvScores.Columns.Item(i).TextAlign = HorizontalAlignment.Right
        Next
    End Sub

End Class
