Partial Class CatchRate
    Inherits Pokemon2._0.BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents cmdCalc As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTurn As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCurrent As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboBall As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbostatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbDive As System.Windows.Forms.CheckBox
    Friend WithEvents cbCaught As System.Windows.Forms.CheckBox
    Friend WithEvents cbNet As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbLevel As System.Windows.Forms.TrackBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLevel = New System.Windows.Forms.TextBox
        Me.cmdCalc = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtMax = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTurn = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCurrent = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboBall = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cbostatus = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbDive = New System.Windows.Forms.CheckBox
        Me.cbCaught = New System.Windows.Forms.CheckBox
        Me.cbNet = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbLevel = New System.Windows.Forms.TrackBar
        CType(Me.tbLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtChooseName
        '
        Me.txtChooseName.Location = New System.Drawing.Point(8, 24)
        Me.txtChooseName.Name = "txtChooseName"
        Me.txtChooseName.Size = New System.Drawing.Size(144, 20)
        Me.txtChooseName.TabIndex = 16
        Me.txtChooseName.Text = ""
        '
        'lstPokemon
        '
        Me.lstPokemon.Location = New System.Drawing.Point(8, 48)
        Me.lstPokemon.Name = "lstPokemon"
        Me.lstPokemon.Size = New System.Drawing.Size(144, 173)
        Me.lstPokemon.TabIndex = 14
        '
        'lblTypeName
        '
        Me.lblTypeName.Location = New System.Drawing.Point(8, 0)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(144, 23)
        Me.lblTypeName.TabIndex = 15
        Me.lblTypeName.Text = "Type Pokemon Name Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 23)
        Me.Label9.TabIndex = 100
        Me.Label9.Text = "Level"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLevel
        '
        Me.txtLevel.Location = New System.Drawing.Point(104, 224)
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.ReadOnly = True
        Me.txtLevel.Size = New System.Drawing.Size(48, 20)
        Me.txtLevel.TabIndex = 0
        Me.txtLevel.Text = "1"
        Me.txtLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdCalc
        '
        Me.cmdCalc.Enabled = False
        Me.cmdCalc.Location = New System.Drawing.Point(232, 248)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.Size = New System.Drawing.Size(75, 24)
        Me.cmdCalc.TabIndex = 101
        Me.cmdCalc.Text = "&Calculate"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(232, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 23)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "~"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMax
        '
        Me.txtMax.Location = New System.Drawing.Point(248, 0)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.ReadOnly = True
        Me.txtMax.Size = New System.Drawing.Size(48, 20)
        Me.txtMax.TabIndex = 103
        Me.txtMax.Text = ""
        Me.txtMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(160, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "Max HP"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTurn
        '
        Me.txtTurn.Location = New System.Drawing.Point(248, 48)
        Me.txtTurn.Name = "txtTurn"
        Me.txtTurn.Size = New System.Drawing.Size(48, 20)
        Me.txtTurn.TabIndex = 2
        Me.txtTurn.Text = ""
        Me.txtTurn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(160, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 23)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = "Turn #"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCurrent
        '
        Me.txtCurrent.Location = New System.Drawing.Point(248, 24)
        Me.txtCurrent.Name = "txtCurrent"
        Me.txtCurrent.Size = New System.Drawing.Size(48, 20)
        Me.txtCurrent.TabIndex = 1
        Me.txtCurrent.Text = ""
        Me.txtCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(160, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Current HP"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboBall
        '
        Me.cboBall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBall.Items.AddRange(New Object() {"Dive Ball", "Gorgeous Ball", "Great Ball", "Nest Ball", "Net Ball", "Poke Ball", "Premium Ball", "Repeat Ball", "Safari Ball", "Timer Ball", "Ultra Ball"})
        Me.cboBall.Location = New System.Drawing.Point(248, 72)
        Me.cboBall.Name = "cboBall"
        Me.cboBall.Size = New System.Drawing.Size(121, 21)
        Me.cboBall.Sorted = True
        Me.cboBall.TabIndex = 110
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(160, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 23)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Pokeball"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbostatus
        '
        Me.cbostatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbostatus.Items.AddRange(New Object() {"Asleep", "Burned", "Frozen", "Normal", "Paralyzed", "Poisoned"})
        Me.cbostatus.Location = New System.Drawing.Point(248, 96)
        Me.cbostatus.Name = "cbostatus"
        Me.cbostatus.Size = New System.Drawing.Size(121, 21)
        Me.cbostatus.Sorted = True
        Me.cbostatus.TabIndex = 112
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 23)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Status"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbDive
        '
        Me.cbDive.Location = New System.Drawing.Point(160, 192)
        Me.cbDive.Name = "cbDive"
        Me.cbDive.Size = New System.Drawing.Size(160, 24)
        Me.cbDive.TabIndex = 116
        Me.cbDive.Text = "Underwater"
        '
        'cbCaught
        '
        Me.cbCaught.Location = New System.Drawing.Point(160, 144)
        Me.cbCaught.Name = "cbCaught"
        Me.cbCaught.Size = New System.Drawing.Size(160, 24)
        Me.cbCaught.TabIndex = 115
        Me.cbCaught.Text = "Was caught once before"
        '
        'cbNet
        '
        Me.cbNet.Location = New System.Drawing.Point(160, 168)
        Me.cbNet.Name = "cbNet"
        Me.cbNet.Size = New System.Drawing.Size(160, 24)
        Me.cbNet.TabIndex = 114
        Me.cbNet.Text = "Water and/or Bug Type"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(160, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 23)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "Opponent is..."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 288)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(368, 23)
        Me.Label12.TabIndex = 118
        Me.Label12.Text = "Note: Ditto takes the same % chance as the Pokemon it transforms into."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(168, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 23)
        Me.Label2.TabIndex = 117
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 312)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(368, 16)
        Me.Label13.TabIndex = 119
        Me.Label13.Text = "Note: The formula is probably incorrect."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbLevel
        '
        Me.tbLevel.AutoSize = False
        Me.tbLevel.LargeChange = 1
        Me.tbLevel.Location = New System.Drawing.Point(8, 248)
        Me.tbLevel.Maximum = 100
        Me.tbLevel.Minimum = 1
        Me.tbLevel.Name = "tbLevel"
        Me.tbLevel.Size = New System.Drawing.Size(144, 24)
        Me.tbLevel.TabIndex = 120
        Me.tbLevel.Value = 1
        '
        'CatchRate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 333)
        Me.Controls.Add(Me.tbLevel)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cbDive)
        Me.Controls.Add(Me.cbCaught)
        Me.Controls.Add(Me.cbNet)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbostatus)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboBall)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTurn)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCurrent)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtMax)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtLevel)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.Name = "CatchRate"
        Me.Text = "Catch Rate"
        CType(Me.tbLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
