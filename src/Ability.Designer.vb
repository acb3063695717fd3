Partial Class Ability
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtMove As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstAbility As System.Windows.Forms.ListBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.txtMove = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstAbility = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(136, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(296, 23)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Description"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(136, 48)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.Size = New System.Drawing.Size(296, 136)
        Me.txtDesc.TabIndex = 86
        Me.txtDesc.Text = ""
        '
        'txtMove
        '
        Me.txtMove.Location = New System.Drawing.Point(8, 24)
        Me.txtMove.Name = "txtMove"
        Me.txtMove.Size = New System.Drawing.Size(120, 20)
        Me.txtMove.TabIndex = 83
        Me.txtMove.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Type Ability Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstAbility
        '
        Me.lstAbility.Location = New System.Drawing.Point(8, 48)
        Me.lstAbility.Name = "lstAbility"
        Me.lstAbility.Size = New System.Drawing.Size(120, 160)
        Me.lstAbility.Sorted = True
        Me.lstAbility.TabIndex = 84
        '
        'Ability
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 213)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.txtMove)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstAbility)
        Me.Name = "Ability"
        Me.Text = "Ability"
        Me.ResumeLayout(False)

    End Sub

End Class
