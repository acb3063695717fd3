' Runs a timed ten-question multiple-choice quiz and adds each player's result to a saved score
' table. The Begin button stores the player's name, hides the setup controls, disables the main
' form's menus and then shows the first question. DisplayQuestion builds each question through one
' of five builders, chosen by qnum, and starts a ten-second countdown. A submitted answer or an
' expired timer increments qnum and calls DisplayQuestion again. When qnum reaches 11, DisplayEnd
' writes the score and re-enables the menus; the fields below hold the state that these handlers
' share.
Imports System.ComponentModel
Partial Public Class TakeIt
    Inherits BaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The Question control on screen; DisplayQuestion removes and disposes it before assigning the
    ''' next one.
    ''' </summary>
    Dim currentQuestion As Question
    ''' <summary>
    ''' Number of the current question: 1 to 10 are questions, and 11 makes DisplayQuestion run
    ''' DisplayEnd instead.
    ''' </summary>
    Dim qnum As Integer = 1
    ''' <summary>
    ''' Seconds left on the current question; DisplayQuestion resets it to 10 and each tick takes
    ''' one away.
    ''' </summary>
    Dim time As Integer
    ''' <summary>
    ''' Ten points per correct answer, so DisplayEnd can divide by 10 to report how many were right.
    ''' </summary>
    Dim score As Integer = 0
    ''' <summary>
    ''' Row indexes already used as correct answers by Display1, so its two runs (questions 1 and 6)
    ''' never ask about the same row; answer2 to answer5 do the same for Display2 to Display5.
    ''' </summary>
    Dim answer1 As New ArrayList
    Dim answer2 As New ArrayList
    Dim answer3 As New ArrayList
    Dim answer4 As New ArrayList
    Dim answer5 As New ArrayList

    Private Sub TakeIt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        ' Prefills the name from the Value column of tblMisc's fifth row.
        txtName.Text = tblMisc.Rows(4)("Value")
    End Sub
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' When CheckCheck is false, only a prompt is shown; qnum is unchanged and the timer keeps
        ' counting down.
        If currentQuestion.CheckCheck Then
            Me.theTimer.Stop()
            If currentQuestion.CheckAnswer Then
                MsgBox(currentQuestion.GetAnswer & " is the correct answer!", MsgBoxStyle.Exclamation, "Correct!")
                score += 10
            Else
                MsgBox("Sorry, the correct answer is " & currentQuestion.GetAnswer & ".", MsgBoxStyle.Information, "Wrong!")
            End If
            ' Advances qnum on both right and wrong answers, so DisplayQuestion moves on either
            ' way.
            qnum += 1
            theTimer.Stop()
            DisplayQuestion()
        Else
            MsgBox("Please select an answer!", MsgBoxStyle.Information, "Choose an answer!")
        End If
    End Sub
    Private Sub cmdBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBegin.Click
        If txtName.Text = "" Then
            MsgBox("Please enter a name!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Field As New ArrayList
        Dim Value As New ArrayList
        Field.Add("[Value]")
        ' Doubles any single quote and wraps the name in quotes so it becomes an SQL string
        ' literal for UpdateData.
        Value.Add("'" & txtName.Text.Replace("'", "''") & "'")
        AccessDatabase.SetPath = AccessDatabase.thePath4
        AccessDatabase.UpdateData("Misc", Field, Value, "Where [Index] = 4")
        ' Reloads tblMisc after the update so the in-memory table matches the saved name.
        LoadTable(tblMisc, AccessDatabase.thePath4, "Misc", "Index,Value", "")
        Me.cmdSubmit.Visible = True
        Me.lblTime.Visible = True
        Me.Label1.Visible = False
        Me.cmdBegin.Visible = False
        Me.Label2.Visible = False
        Me.txtName.Visible = False
        ' The menus stay disabled until DisplayEnd or the Closing handler re-enables them.
        mainForm.miSearch.Enabled = False
        mainForm.miPokemon.Enabled = False
        mainForm.miCalculate.Enabled = False
        mainForm.miOther.Enabled = False
        mainForm.CloseAllButMe(Me)
        DisplayQuestion()
    End Sub
    Private Function GetRandom(ByVal min As Integer, ByVal max As Integer) As Integer
        ' A new Random is seeded from the current millisecond on every call, so calls within the
        ' same millisecond return the same value; the retry loops in the builders repeat until the
        ' clock moves on.
        Dim generator As New System.Random(Now.Millisecond)
        Dim x As Integer = generator.Next(1, 386)
        Dim y As Integer = generator.Next(69, 777)
        Dim z As Integer = generator.Next(23, 57)
        Dim c As Integer = generator.Next(11, 85)
        ' Reduces the product into 0..max. x*y is at least 69 and c-z is at least -45, so the sum
        ' is positive. For example, x=2, y=100, z=30, c=20 gives 190; 190 Mod 386 = 190 for max
        ' 385, and 190 Mod 5 = 0 for max 4.
        Dim r As Integer = ((x * y - z + c) Mod (max + 1))
        ' The Mod result never exceeds max, and values below min are raised to min.
        If r < min Then r = min
        Return r
    End Function
    Private Sub DisplayQuestion()
        ' Removes and disposes the previous question control before the next one is built. After
        ' question 10, qnum is 11 and only DisplayEnd runs, so nothing new is added.
        Me.Controls.Remove(currentQuestion)
        If currentQuestion IsNot Nothing Then currentQuestion.Dispose()
        Select Case qnum
            Case 1
                Display1()
            Case 2
                Display2()
            Case 3
                Display3()
            Case 4
                Display4()
            Case 5
                Display5()
            ' Questions 6 to 10 reuse the five builders in the same order, so each builder runs
            ' twice per quiz.
            Case 6
                Display1()
            Case 7
                Display2()
            Case 8
                Display3()
            Case 9
                Display4()
            Case 10
                Display5()
            Case 11
                DisplayEnd()
        End Select
        ' After DisplayEnd, no control is added and the timer is not restarted.
        If qnum <> 11 Then
            currentQuestion.Top = 0
            currentQuestion.Left = 0
            currentQuestion.Display()
            Me.Controls.Add(currentQuestion)
            ' Display is called before the control is added; the control is then shifted right,
            ' and the Submit button is placed 5 pixels below its height.
            currentQuestion.Left = 20
            cmdSubmit.Left = 40
            cmdSubmit.Top = currentQuestion.Height + 5
            lblTime.Text = "10"
            time = 10
            theTimer.Start()
        End If
    End Sub
    ''' <summary>
    ''' Asks for a random Pokemon's Total and offers five distinct totals. Each distractor row must
    ''' be unused and have a total not already offered, so rows with a repeated total are skipped.
    ''' </summary>
    Private Sub Display5()
        Dim x As Integer
        Dim Choices As New ArrayList

        'Get Number
        x = GetRandom(0, 385)
        While answer5.Contains(x)
            x = GetRandom(0, 385)
        End While
        answer5.Add(x)

        currentQuestion = New Question(qnum & ". What are the total base stats for " & tblPokemon.Rows(x)("Pokemon") & "?")
        Dim No As String = tblPokemon.Rows(x)("No")
        ' Loads the picture from Pics/RS, using the row's No as the file name.
        Dim Pic As New System.Drawing.Bitmap("Pics/RS/" & No & ".gif")
        Dim thePic As New PictureBox
        With thePic
            .Image = Pic
            .Height = 75
            .Width = 75
            .SizeMode = PictureBoxSizeMode.CenterImage
        End With
        currentQuestion.AddPicture(thePic)
        Choices.Add(tblPokemon.Rows(x)("Total"))
        currentQuestion.SetAnswer(tblPokemon.Rows(x)("Total"))

        'Fill with RandomChoices and answer
        Dim Answers As New ArrayList
        Answers.Add(x)
        While Answers.Count <> 5
            Dim y As Integer = GetRandom(0, 385)
            Do Until Not Answers.Contains(y)
                y = GetRandom(0, 385)
            Loop
            If Not Choices.Contains(tblPokemon.Rows(y)("Total")) Then
                Choices.Add(tblPokemon.Rows(y)("Total"))
                Answers.Add(y)
            End If
        End While

        ' Draws a random remaining index and removes it, so every choice is added exactly once, in
        ' shuffled order.
        While Choices.Count <> 0
            Dim choiceIndex As Integer = GetRandom(0, Choices.Count - 1)
            currentQuestion.AddChoice(Choices(choiceIndex))
            Choices.RemoveAt(choiceIndex)
        End While
    End Sub
    ''' <summary>
    ''' Builds the answer as Type1 alone, or as Type1/Type2 when Type2 is not empty. Distractors
    ''' must produce a type string not already offered.
    ''' </summary>
    Private Sub Display4()
        Dim x As Integer
        Dim Choices As New ArrayList

        'Get Number
        x = GetRandom(0, 385)
        While answer4.Contains(x)
            x = GetRandom(0, 385)
        End While
        answer4.Add(x)

        currentQuestion = New Question(qnum & ". What is/are the type(s) of  " & tblPokemon.Rows(x)("Pokemon") & "?")
        Dim No As String = tblPokemon.Rows(x)("No")
        Dim Pic As New System.Drawing.Bitmap("Pics/RS/" & No & ".gif")
        Dim thePic As New PictureBox
        With thePic
            .Image = Pic
            .Height = 75
            .Width = 75
            .SizeMode = PictureBoxSizeMode.CenterImage
        End With
        currentQuestion.AddPicture(thePic)
        Dim type As String
        type = tblPokemon.Rows(x)("Type1")
        If Not tblPokemon.Rows(x)("Type2") = "" Then
            type &= "/" & tblPokemon.Rows(x)("Type2")
        End If
        Choices.Add(type)
        currentQuestion.SetAnswer(type)

        'Fill with RandomChoices and answer
        Dim Answers As New ArrayList
        Answers.Add(x)
        While Answers.Count <> 5
            Dim y As Integer = GetRandom(0, 385)
            Do Until Not Answers.Contains(y)
                y = GetRandom(0, 385)
            Loop
            type = tblPokemon.Rows(y)("Type1")
            If Not tblPokemon.Rows(y)("Type2") = "" Then
                type &= "/" & tblPokemon.Rows(y)("Type2")
            End If
            If Not Choices.Contains(type) Then
                Choices.Add(type)
                Answers.Add(y)
            End If
        End While

        While Choices.Count <> 0
            Dim choiceIndex As Integer = GetRandom(0, Choices.Count - 1)
            currentQuestion.AddChoice(Choices(choiceIndex))
            Choices.RemoveAt(choiceIndex)
        End While
    End Sub
    ''' <summary>
    ''' Retries until the row's Evolution text splits on spaces into exactly three parts, does not
    ''' start with N/A, and has not been asked before. The first part is taken as the answer.
    ''' </summary>
    Private Sub Display3()
        Dim x As Integer
        Dim Choices As New ArrayList

        'Get Number
        x = GetRandom(0, 385)
        Dim evolves As Array = Split(tblPokemon.Rows(x)("Evolution"), " ")
        Do Until evolves.Length = 3 AndAlso Not (answer3.Contains(x)) AndAlso Not (tblPokemon.Rows(x)("Evolution").StartsWith("N/A"))
            x = GetRandom(0, 385)
            evolves = Split(tblPokemon.Rows(x)("Evolution"), " ")
        Loop
        answer3.Add(x)

        currentQuestion = New Question(qnum & ". What is the immediate evolution of " & tblPokemon.Rows(x)("Pokemon") & "?")
        Dim No As String = tblPokemon.Rows(x)("No")
        Dim Pic As New System.Drawing.Bitmap("Pics/RS/" & No & ".gif")
        Dim thePic As New PictureBox
        With thePic
            .Image = Pic
            .Height = 75
            .Width = 75
            .SizeMode = PictureBoxSizeMode.CenterImage
        End With
        currentQuestion.AddPicture(thePic)
        Choices.Add(evolves(0))
        currentQuestion.SetAnswer(evolves(0))

        Dim Answers As New ArrayList
        ' Looks up the row of the evolution's name so that row cannot also be chosen as a
        ' distractor.
        Answers.Add(GetRow(tblPokemon, "Pokemon", evolves(0)))
        For counter As Integer = 1 To 4
            Dim y As Integer = GetRandom(0, 385)
            ' Also excludes x, so the asked Pokemon's own name is never offered. Distractors are
            ' checked only by row, not by name.
            Do Until Not Answers.Contains(y) AndAlso Not y = x
                y = GetRandom(0, 385)
            Loop
            Choices.Add(tblPokemon.Rows(y)("Pokemon"))
            Answers.Add(y)
        Next

        While Choices.Count <> 0
            Dim choiceIndex As Integer = GetRandom(0, Choices.Count - 1)
            currentQuestion.AddChoice(Choices(choiceIndex))
            Choices.RemoveAt(choiceIndex)
        End While
    End Sub
    ''' <summary>
    ''' Uses tblMoves rows 0 to 353 and skips any move whose AP starts with "-" or equals 0. The
    ''' five offered AP values are all distinct, and no picture is added.
    ''' </summary>
    Private Sub Display2()
        Dim x As Integer
        Dim Choices As New ArrayList

        'Get Number
        x = GetRandom(0, 353)
        Do Until Not answer2.Contains(x) AndAlso Not (tblMoves.Rows(x)("AP").StartsWith("-") OrElse tblMoves.Rows(x)("AP") = 0)
            x = GetRandom(0, 353)
        Loop
        answer2.Add(x)

        currentQuestion = New Question(qnum & ". What is the Attack Power of " & tblMoves.Rows(x)("Move") & "?")
        Choices.Add(tblMoves.Rows(x)("AP"))
        currentQuestion.SetAnswer(tblMoves.Rows(x)("AP"))

        Dim Answers As New ArrayList
        Answers.Add(x)
        While Answers.Count <> 5
            Dim y As Integer = GetRandom(0, 353)
            Do Until Not Answers.Contains(y)
                y = GetRandom(0, 353)
            Loop
            If Not Choices.Contains(tblMoves.Rows(y)("AP")) Then
                Choices.Add(tblMoves.Rows(y)("AP"))
                Answers.Add(y)
            End If
        End While

        While Choices.Count <> 0
            Dim choiceIndex As Integer = GetRandom(0, Choices.Count - 1)
            currentQuestion.AddChoice(Choices(choiceIndex))
            Choices.RemoveAt(choiceIndex)
        End While

    End Sub
    Private Sub DisplayEnd()
        Dim current As Integer
        Dim Found As Boolean = False
        ' Linear search by name; if found, current keeps the matching row index for the update
        ' below.
        For current = 0 To tblQuiz.Rows.Count - 1
            If tblQuiz.Rows(current)("Name") = txtName.Text Then
                Found = True
                Exit For
            End If
        Next
        If Found Then
            Dim Fields As New ArrayList
            Dim Values As New ArrayList
            Fields.Add("Score")
            Fields.Add("Quiz")
            ' Adds this run's points to the stored Score and counts one more quiz taken. For
            ' example, a stored Score of 40 with 3 quizzes plus 70 points becomes 110 with 4
            ' quizzes.
            Values.Add(tblQuiz.Rows(current)("Score") + score)
            Values.Add(tblQuiz.Rows(current)("Quiz") + 1)
            AccessDatabase.SetPath = AccessDatabase.thePath3
            AccessDatabase.UpdateData("Quiz", Fields, Values, "Where [Name] = '" & txtName.Text.Replace("'", "''") & "'")
            LoadTable(tblQuiz, AccessDatabase.thePath3, "Quiz", "Name,Score,Quiz", "")
        Else
            Dim Values As New ArrayList
            ' A new player gets a row with the quoted name, this run's score, and a quiz count of
            ' 1.
            Values.Add("'" & txtName.Text.Replace("'", "''") & "'")
            Values.Add(score)
            Values.Add(1)
            AccessDatabase.SetPath = AccessDatabase.thePath3
            AccessDatabase.InsertData("Quiz", Values)
            LoadTable(tblQuiz, AccessDatabase.thePath3, "Quiz", "Name,Score,Quiz", "")
        End If
        mainForm.miSearch.Enabled = True
        mainForm.miPokemon.Enabled = True
        mainForm.miCalculate.Enabled = True
        mainForm.miOther.Enabled = True
        ' For example, a score of 70 is reported as 7/10 correct.
        MsgBox("Your final score is " & score & ".  You got " & score / 10 & "/10 correct.", MsgBoxStyle.Exclamation)
        lblTime.Text = ""
        ' Disables Submit because no question remains to be answered.
        cmdSubmit.Enabled = False
    End Sub
    Private Sub Display1()
        ' Shows the Pokemon's silhouette from Pics/Shadow and asks for its name among five choices
        ' from distinct rows.
        currentQuestion = New Question(qnum & ". Who is that Pokemon?")

        'Get Number
        Dim x As Integer
        Dim Choices As New ArrayList
        x = GetRandom(0, 385)
        Do Until Not answer1.Contains(x)
            x = GetRandom(0, 385)
        Loop
        answer1.Add(x)

        'Get Picture
        Dim No As String = tblPokemon.Rows(x)("No")
        Dim Pic As New System.Drawing.Bitmap("Pics/Shadow/" & No & ".gif")
        Dim thePic As New PictureBox
        With thePic
            .Image = Pic
            .Height = 75
            .Width = 75
            .SizeMode = PictureBoxSizeMode.CenterImage
        End With
        currentQuestion.AddPicture(thePic)
        Choices.Add(tblPokemon.Rows(x)("Pokemon"))
        currentQuestion.SetAnswer(tblPokemon.Rows(x)("Pokemon"))

        'Fill with RandomChoices and answer
        Dim Answers As New ArrayList
        Answers.Add(x)
        Dim counter As Integer
        For counter = 1 To 4
            Dim y As Integer = GetRandom(0, 385)
            Do Until Not Answers.Contains(y)
                y = GetRandom(0, 385)
            Loop
            Choices.Add(tblPokemon.Rows(y)("Pokemon"))
            Answers.Add(y)
        Next

        While Choices.Count <> 0
            Dim choiceIndex As Integer = GetRandom(0, Choices.Count - 1)
            currentQuestion.AddChoice(Choices(choiceIndex))
            Choices.RemoveAt(choiceIndex)
        End While

    End Sub
#Region " Timer Stuff "
    Private Sub theTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles theTimer.Tick
        time -= 1
        Me.lblTime.Text = time
        ' At zero, stops the timer before TimeUp so the message box cannot trigger further ticks.
        If time = 0 Then
            Me.theTimer.Stop()
            TimeUp()
        End If
    End Sub
    Private Sub TimeUp()
        ' Advances qnum with no points, the same way a wrong answer does.
        qnum += 1
        MsgBox("Sorry, you ran out of time!", MsgBoxStyle.Information, "Sorry!")
        DisplayQuestion()
    End Sub
#End Region

    ' Enable menu's when form closes
    Private Sub TakeIt_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Restores the menus that cmdBegin_Click disabled when the form is closed partway through
        ' a quiz.
        mainForm.miSearch.Enabled = True
        mainForm.miPokemon.Enabled = True
        mainForm.miCalculate.Enabled = True
        mainForm.miOther.Enabled = True
    End Sub
End Class
