Partial Public Class TakeIt
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdBegin As System.Windows.Forms.Button
    Friend WithEvents theTimer As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdBegin = New System.Windows.Forms.Button()
        Me.theTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Location = New System.Drawing.Point(0, 232)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.TabIndex = 3
        Me.cmdSubmit.Text = "&Submit"
        Me.cmdSubmit.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(288, 168)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "This is a 10-question quiz to test your Pokemon knowledge!  There are 5 differen" & _
        "t types of questions, but the choices and answers are completely random!  In ord" & _
        "er to make it more difficult, you will only be allowed 10 seconds to select your" & _
        " answer and hit Submit.  If you do not, it will be marked as incorrect.  Each q" & _
        "uestion is worth 10 points, for a maximum of 100.  Your results will be kept, an" & _
        "d you can look at them Under Quiz -> Scores.  Enjoy!"
        '
        'cmdBegin
        '
        Me.cmdBegin.Location = New System.Drawing.Point(112, 208)
        Me.cmdBegin.Name = "cmdBegin"
        Me.cmdBegin.TabIndex = 1
        Me.cmdBegin.Text = "&Begin!"
        '
        'theTimer
        '
        Me.theTimer.Interval = 1000
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(256, 0)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(40, 23)
        Me.lblTime.TabIndex = 3
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTime.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Your Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(104, 0)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(192, 20)
        Me.txtName.TabIndex = 0
        Me.txtName.Text = ""
        '
        'TakeIt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(304, 277)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdBegin)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSubmit)
        Me.Controls.Add(Me.lblTime)
        Me.Name = "TakeIt"
        Me.Text = "Take the Pokemon Quiz!"
        Me.ResumeLayout(False)

    End Sub

End Class
