''' <summary>
''' Question is a form-designer control that shows one question with an optional picture and a stack
''' of radio-button choices, and can report on the user's selection. Callers set the answer, picture
''' and choices first and then call Display, because Display reads them once to lay out the child
''' controls. CheckCheck and CheckAnswer inspect only those laid-out radio buttons.
''' </summary>
Public Class Question

    Dim questionText As String
    Dim answer As String
    Dim pic As PictureBox
    Dim choices As New ArrayList
    Dim myHeight As Int32
    Public ReadOnly Property GetHeight
        Get
            Return myHeight
        End Get
    End Property

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    Public Sub New(ByVal q As String)

        MyBase.New()

        questionText = q

    End Sub
    Public Sub Display()
        Dim q As New Label()
        ' Width is estimated at 7 pixels per character, so a 20-character question gets a
        ' 140-pixel label, and the whole control takes that width.
        q.Width = questionText.Length * 7
        q.Text = questionText
        Me.Width = q.Width
        Me.Controls.Add(q)

        ' totalHeight is the next free vertical position, starting 10 pixels below the label.
        Dim totalHeight As Int32 = q.Height + q.Top + 10

        If Not pic Is Nothing Then
            pic.Top = q.Top + q.Height + 10
            Me.Controls.Add(pic)
            ' After a picture, the next position is the picture's bottom edge, so the first choice
            ' sits directly beneath it.
            totalHeight = pic.Top + pic.Height
        End If
        Dim index As Int32
        With choices
            For index = 0 To choices.Count - 1
                ' Each choice's Top is set to the running position, stacking the choices with no
                ' gap between them.
                choices(index).Top = totalHeight
                totalHeight = totalHeight + choices(index).Height
                Me.Controls.Add(CType(choices.Item(index), Control))

            Next
        End With
        Me.Height = totalHeight
        ' GetHeight returns this value, which stays zero until Display has run.
        myHeight = totalHeight
    End Sub

    Public Sub AddPicture(ByVal p As PictureBox)
        pic = p
    End Sub
    Public Sub AddChoice(ByVal choice As String)
        Dim cho As New RadioButton()
        cho.Width = 120
        cho.Text = choice
        choices.Add(cho)
    End Sub
    Public Sub SetAnswer(ByVal a As String)
        answer = a
    End Sub
    ''' <summary>
    ''' Returns True when any radio button is checked, showing whether the user has picked a choice.
    ''' </summary>
    Public Function CheckCheck() As Boolean
        Dim index As Int32
        For index = 0 To Me.Controls.Count - 1
            If TypeOf (Me.Controls(index)) Is System.Windows.Forms.RadioButton Then
                If CType(Me.Controls(index), RadioButton).Checked Then
                    Return True
                End If
            End If
        Next index
        Return False
    End Function
    ''' <summary>
    ''' Returns True only when the checked button's text equals the stored answer.
    ''' </summary>
    Public Function CheckAnswer() As Boolean
        Dim index As Int32
        For index = 0 To Me.Controls.Count - 1
            If TypeOf (Me.Controls(index)) Is System.Windows.Forms.RadioButton Then
                If CType(Me.Controls(index), RadioButton).Checked Then
                    If CType(Me.Controls(index), RadioButton).Text = answer Then
                        Return True
                    End If
                End If
            End If
        Next index
        Return False
    End Function
    Public Function GetAnswer() As String
        Return answer
    End Function

    Private Sub Question_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
