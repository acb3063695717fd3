Partial Public Class Experience
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents cbegg As System.Windows.Forms.CheckBox
    Friend WithEvents cbpoke As System.Windows.Forms.CheckBox
    Friend WithEvents cbtrain As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents cmdCalc As System.Windows.Forms.Button
    Friend WithEvents lblCalc As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtChooseName = New System.Windows.Forms.TextBox()
        Me.lstPokemon = New System.Windows.Forms.ListBox()
        Me.lblTypeName = New System.Windows.Forms.Label()
        Me.cbegg = New System.Windows.Forms.CheckBox()
        Me.cbpoke = New System.Windows.Forms.CheckBox()
        Me.cbtrain = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtLevel = New System.Windows.Forms.TextBox()
        Me.cmdCalc = New System.Windows.Forms.Button()
        Me.lblCalc = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtChooseName
        '
        Me.txtChooseName.Location = New System.Drawing.Point(8, 24)
        Me.txtChooseName.Name = "txtChooseName"
        Me.txtChooseName.Size = New System.Drawing.Size(144, 20)
        Me.txtChooseName.TabIndex = 11
        Me.txtChooseName.Text = ""
        '
        'lstPokemon
        '
        Me.lstPokemon.Location = New System.Drawing.Point(8, 48)
        Me.lstPokemon.Name = "lstPokemon"
        Me.lstPokemon.Size = New System.Drawing.Size(144, 160)
        Me.lstPokemon.TabIndex = 12
        '
        'lblTypeName
        '
        Me.lblTypeName.Location = New System.Drawing.Point(8, 0)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(144, 23)
        Me.lblTypeName.TabIndex = 13
        Me.lblTypeName.Text = "Type Opponent Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbegg
        '
        Me.cbegg.Location = New System.Drawing.Point(160, 104)
        Me.cbegg.Name = "cbegg"
        Me.cbegg.Size = New System.Drawing.Size(184, 24)
        Me.cbegg.TabIndex = 97
        Me.cbegg.Text = "Pokemon holding a Lucky Egg"
        '
        'cbpoke
        '
        Me.cbpoke.Location = New System.Drawing.Point(160, 80)
        Me.cbpoke.Name = "cbpoke"
        Me.cbpoke.Size = New System.Drawing.Size(184, 24)
        Me.cbpoke.TabIndex = 96
        Me.cbpoke.Text = "Your Pokemon is traded"
        '
        'cbtrain
        '
        Me.cbtrain.Location = New System.Drawing.Point(160, 56)
        Me.cbtrain.Name = "cbtrain"
        Me.cbtrain.Size = New System.Drawing.Size(160, 24)
        Me.cbtrain.TabIndex = 95
        Me.cbtrain.Text = "Battling Trainer"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 23)
        Me.Label9.TabIndex = 98
        Me.Label9.Text = "Level"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLevel
        '
        Me.txtLevel.Location = New System.Drawing.Point(104, 216)
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.Size = New System.Drawing.Size(48, 20)
        Me.txtLevel.TabIndex = 0
        Me.txtLevel.Text = ""
        Me.txtLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdCalc
        '
        Me.cmdCalc.Enabled = False
        Me.cmdCalc.Location = New System.Drawing.Point(224, 184)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.Size = New System.Drawing.Size(75, 24)
        Me.cmdCalc.TabIndex = 100
        Me.cmdCalc.Text = "&Calculate"
        '
        'lblCalc
        '
        Me.lblCalc.Location = New System.Drawing.Point(160, 216)
        Me.lblCalc.Name = "lblCalc"
        Me.lblCalc.Size = New System.Drawing.Size(200, 23)
        Me.lblCalc.TabIndex = 99
        Me.lblCalc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Experience
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(368, 245)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.lblCalc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtLevel)
        Me.Controls.Add(Me.cbegg)
        Me.Controls.Add(Me.cbpoke)
        Me.Controls.Add(Me.cbtrain)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.Name = "Experience"
        Me.Text = "Calculate Experience"
        Me.ResumeLayout(False)

    End Sub

End Class
