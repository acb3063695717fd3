<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HiddenPower
    Inherits Pokemon2._0.BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtHP As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAttack As System.Windows.Forms.TextBox
    Friend WithEvents txtSpecialD As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSpecialA As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDefense As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents lvHP As System.Windows.Forms.ListView

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtSpeed = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtHP = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAttack = New System.Windows.Forms.TextBox()
        Me.txtSpecialD = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSpecialA = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDefense = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lvHP = New System.Windows.Forms.ListView()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtSpeed
        '
        Me.txtSpeed.Location = New System.Drawing.Point(88, 144)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(50, 20)
        Me.txtSpeed.TabIndex = 143
        Me.txtSpeed.Text = ""
        Me.txtSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 23)
        Me.Label12.TabIndex = 149
        Me.Label12.Text = "Special Att."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHP
        '
        Me.txtHP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtHP.Location = New System.Drawing.Point(88, 24)
        Me.txtHP.Name = "txtHP"
        Me.txtHP.Size = New System.Drawing.Size(50, 20)
        Me.txtHP.TabIndex = 138
        Me.txtHP.Text = ""
        Me.txtHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 23)
        Me.Label14.TabIndex = 147
        Me.Label14.Text = "Defense"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAttack
        '
        Me.txtAttack.Location = New System.Drawing.Point(88, 48)
        Me.txtAttack.Name = "txtAttack"
        Me.txtAttack.Size = New System.Drawing.Size(50, 20)
        Me.txtAttack.TabIndex = 139
        Me.txtAttack.Text = ""
        Me.txtAttack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpecialD
        '
        Me.txtSpecialD.Location = New System.Drawing.Point(88, 120)
        Me.txtSpecialD.Name = "txtSpecialD"
        Me.txtSpecialD.Size = New System.Drawing.Size(50, 20)
        Me.txtSpecialD.TabIndex = 142
        Me.txtSpecialD.Text = ""
        Me.txtSpecialD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 23)
        Me.Label15.TabIndex = 146
        Me.Label15.Text = "Attack"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpecialA
        '
        Me.txtSpecialA.Location = New System.Drawing.Point(88, 96)
        Me.txtSpecialA.Name = "txtSpecialA"
        Me.txtSpecialA.Size = New System.Drawing.Size(50, 20)
        Me.txtSpecialA.TabIndex = 141
        Me.txtSpecialA.Text = ""
        Me.txtSpecialA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 23)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "HP"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 23)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Speed"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDefense
        '
        Me.txtDefense.Location = New System.Drawing.Point(88, 72)
        Me.txtDefense.Name = "txtDefense"
        Me.txtDefense.Size = New System.Drawing.Size(50, 20)
        Me.txtDefense.TabIndex = 140
        Me.txtDefense.Text = ""
        Me.txtDefense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 23)
        Me.Label11.TabIndex = 150
        Me.Label11.Text = "Special Def."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(88, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 23)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "IV"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(144, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 23)
        Me.Label6.TabIndex = 152
        Me.Label6.Text = "Hidden Power"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvHP
        '
        Me.lvHP.BackColor = System.Drawing.Color.Black
        Me.lvHP.ForeColor = System.Drawing.Color.Yellow
        Me.lvHP.Location = New System.Drawing.Point(144, 63)
        Me.lvHP.Name = "lvHP"
        Me.lvHP.Size = New System.Drawing.Size(136, 40)
        Me.lvHP.TabIndex = 151
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(176, 111)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.TabIndex = 153
        Me.cmdCalculate.Text = "&Calculate"
        '
        'HiddenPower
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 173)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lvHP)
        Me.Controls.Add(Me.txtSpeed)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtHP)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtAttack)
        Me.Controls.Add(Me.txtSpecialD)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtSpecialA)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDefense)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Name = "HiddenPower"
        Me.Text = "Hidden Power"
        Me.ResumeLayout(False)

    End Sub

End Class
