<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Stats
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
    Friend WithEvents cmdHiddenPower As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdHiddenPower = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdCalculate = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.lvStats = New System.Windows.Forms.ListView
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtEVTotal = New System.Windows.Forms.TextBox
        Me.txtEVSpD = New System.Windows.Forms.TextBox
        Me.txtEVSpA = New System.Windows.Forms.TextBox
        Me.txtEVSpeed = New System.Windows.Forms.TextBox
        Me.txtEVHP = New System.Windows.Forms.TextBox
        Me.txtEVAtt = New System.Windows.Forms.TextBox
        Me.txtHP = New System.Windows.Forms.TextBox
        Me.txtEVDef = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAttack = New System.Windows.Forms.TextBox
        Me.txtSpecialD = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSpecialA = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDefense = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLevel = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvBaseStats = New System.Windows.Forms.ListView
        Me.txtPersonality = New System.Windows.Forms.TextBox
        Me.lstPersonality = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdHiddenPower
        '
        Me.cmdHiddenPower.Enabled = False
        Me.cmdHiddenPower.Location = New System.Drawing.Point(416, 359)
        Me.cmdHiddenPower.Name = "cmdHiddenPower"
        Me.cmdHiddenPower.Size = New System.Drawing.Size(88, 23)
        Me.cmdHiddenPower.TabIndex = 145
        Me.cmdHiddenPower.Text = "&Hidden Power"
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(176, 359)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.TabIndex = 144
        Me.cmdClear.Text = "&Clear"
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Enabled = False
        Me.cmdCalculate.Location = New System.Drawing.Point(256, 359)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.TabIndex = 143
        Me.cmdCalculate.Text = "&Calculate"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 287)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(504, 23)
        Me.Label6.TabIndex = 142
        Me.Label6.Text = "Pokemon Stats"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvStats
        '
        Me.lvStats.BackColor = System.Drawing.Color.Black
        Me.lvStats.ForeColor = System.Drawing.Color.Yellow
        Me.lvStats.Location = New System.Drawing.Point(8, 311)
        Me.lvStats.Name = "lvStats"
        Me.lvStats.Size = New System.Drawing.Size(504, 40)
        Me.lvStats.TabIndex = 141
        '
        'txtSpeed
        '
        Me.txtSpeed.Location = New System.Drawing.Point(232, 175)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(50, 20)
        Me.txtSpeed.TabIndex = 114
        Me.txtSpeed.Text = ""
        Me.txtSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(152, 127)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 23)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Special Att."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEVTotal
        '
        Me.txtEVTotal.Location = New System.Drawing.Point(304, 199)
        Me.txtEVTotal.Name = "txtEVTotal"
        Me.txtEVTotal.ReadOnly = True
        Me.txtEVTotal.Size = New System.Drawing.Size(50, 20)
        Me.txtEVTotal.TabIndex = 140
        Me.txtEVTotal.TabStop = False
        Me.txtEVTotal.Text = ""
        Me.txtEVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVSpD
        '
        Me.txtEVSpD.Location = New System.Drawing.Point(304, 151)
        Me.txtEVSpD.Name = "txtEVSpD"
        Me.txtEVSpD.Size = New System.Drawing.Size(50, 20)
        Me.txtEVSpD.TabIndex = 119
        Me.txtEVSpD.Text = ""
        Me.txtEVSpD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVSpA
        '
        Me.txtEVSpA.Location = New System.Drawing.Point(304, 127)
        Me.txtEVSpA.Name = "txtEVSpA"
        Me.txtEVSpA.Size = New System.Drawing.Size(50, 20)
        Me.txtEVSpA.TabIndex = 118
        Me.txtEVSpA.Text = ""
        Me.txtEVSpA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVSpeed
        '
        Me.txtEVSpeed.Location = New System.Drawing.Point(304, 175)
        Me.txtEVSpeed.Name = "txtEVSpeed"
        Me.txtEVSpeed.Size = New System.Drawing.Size(50, 20)
        Me.txtEVSpeed.TabIndex = 120
        Me.txtEVSpeed.Text = ""
        Me.txtEVSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVHP
        '
        Me.txtEVHP.Location = New System.Drawing.Point(304, 55)
        Me.txtEVHP.Name = "txtEVHP"
        Me.txtEVHP.Size = New System.Drawing.Size(50, 20)
        Me.txtEVHP.TabIndex = 115
        Me.txtEVHP.Text = ""
        Me.txtEVHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVAtt
        '
        Me.txtEVAtt.Location = New System.Drawing.Point(304, 79)
        Me.txtEVAtt.Name = "txtEVAtt"
        Me.txtEVAtt.Size = New System.Drawing.Size(50, 20)
        Me.txtEVAtt.TabIndex = 116
        Me.txtEVAtt.Text = ""
        Me.txtEVAtt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHP
        '
        Me.txtHP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtHP.Location = New System.Drawing.Point(232, 55)
        Me.txtHP.Name = "txtHP"
        Me.txtHP.Size = New System.Drawing.Size(50, 20)
        Me.txtHP.TabIndex = 109
        Me.txtHP.Text = ""
        Me.txtHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVDef
        '
        Me.txtEVDef.Location = New System.Drawing.Point(304, 103)
        Me.txtEVDef.Name = "txtEVDef"
        Me.txtEVDef.Size = New System.Drawing.Size(50, 20)
        Me.txtEVDef.TabIndex = 117
        Me.txtEVDef.Text = ""
        Me.txtEVDef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(152, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 23)
        Me.Label14.TabIndex = 134
        Me.Label14.Text = "Defense"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAttack
        '
        Me.txtAttack.Location = New System.Drawing.Point(232, 79)
        Me.txtAttack.Name = "txtAttack"
        Me.txtAttack.Size = New System.Drawing.Size(50, 20)
        Me.txtAttack.TabIndex = 110
        Me.txtAttack.Text = ""
        Me.txtAttack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpecialD
        '
        Me.txtSpecialD.Location = New System.Drawing.Point(232, 151)
        Me.txtSpecialD.Name = "txtSpecialD"
        Me.txtSpecialD.Size = New System.Drawing.Size(50, 20)
        Me.txtSpecialD.TabIndex = 113
        Me.txtSpecialD.Text = ""
        Me.txtSpecialD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(152, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 23)
        Me.Label15.TabIndex = 133
        Me.Label15.Text = "Attack"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpecialA
        '
        Me.txtSpecialA.Location = New System.Drawing.Point(232, 127)
        Me.txtSpecialA.Name = "txtSpecialA"
        Me.txtSpecialA.Size = New System.Drawing.Size(50, 20)
        Me.txtSpecialA.TabIndex = 112
        Me.txtSpecialA.Text = ""
        Me.txtSpecialA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(152, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 23)
        Me.Label16.TabIndex = 132
        Me.Label16.Text = "HP"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(152, 175)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 23)
        Me.Label13.TabIndex = 135
        Me.Label13.Text = "Speed"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDefense
        '
        Me.txtDefense.Location = New System.Drawing.Point(232, 103)
        Me.txtDefense.Name = "txtDefense"
        Me.txtDefense.Size = New System.Drawing.Size(50, 20)
        Me.txtDefense.TabIndex = 111
        Me.txtDefense.Text = ""
        Me.txtDefense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(152, 199)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 23)
        Me.Label10.TabIndex = 138
        Me.Label10.Text = "Total"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(152, 151)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 23)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "Special Def."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(304, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 23)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "EV"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(232, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 23)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "IV"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLevel
        '
        Me.txtLevel.Location = New System.Drawing.Point(304, -1)
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.Size = New System.Drawing.Size(52, 20)
        Me.txtLevel.TabIndex = 108
        Me.txtLevel.Text = ""
        Me.txtLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(232, -1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 23)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "Level:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(504, 23)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Pokemon Base Stats"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvBaseStats
        '
        Me.lvBaseStats.BackColor = System.Drawing.Color.Black
        Me.lvBaseStats.ForeColor = System.Drawing.Color.Yellow
        Me.lvBaseStats.Location = New System.Drawing.Point(8, 247)
        Me.lvBaseStats.Name = "lvBaseStats"
        Me.lvBaseStats.Size = New System.Drawing.Size(504, 40)
        Me.lvBaseStats.TabIndex = 127
        '
        'txtPersonality
        '
        Me.txtPersonality.Location = New System.Drawing.Point(368, 23)
        Me.txtPersonality.Name = "txtPersonality"
        Me.txtPersonality.Size = New System.Drawing.Size(144, 20)
        Me.txtPersonality.TabIndex = 124
        Me.txtPersonality.Text = ""
        '
        'lstPersonality
        '
        Me.lstPersonality.Location = New System.Drawing.Point(368, 47)
        Me.lstPersonality.Name = "lstPersonality"
        Me.lstPersonality.Size = New System.Drawing.Size(144, 173)
        Me.lstPersonality.TabIndex = 125
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(368, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 23)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "Type Personality Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtChooseName
        '
        Me.txtChooseName.Location = New System.Drawing.Point(8, 23)
        Me.txtChooseName.Name = "txtChooseName"
        Me.txtChooseName.Size = New System.Drawing.Size(144, 20)
        Me.txtChooseName.TabIndex = 122
        Me.txtChooseName.Text = ""
        '
        'lstPokemon
        '
        Me.lstPokemon.Location = New System.Drawing.Point(8, 47)
        Me.lstPokemon.Name = "lstPokemon"
        Me.lstPokemon.Size = New System.Drawing.Size(144, 173)
        Me.lstPokemon.TabIndex = 121
        '
        'lblTypeName
        '
        Me.lblTypeName.Location = New System.Drawing.Point(8, 0)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(144, 23)
        Me.lblTypeName.TabIndex = 123
        Me.lblTypeName.Text = "Type Pokemon Name Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Stats
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 389)
        Me.Controls.Add(Me.cmdHiddenPower)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lvStats)
        Me.Controls.Add(Me.txtSpeed)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtEVTotal)
        Me.Controls.Add(Me.txtEVSpD)
        Me.Controls.Add(Me.txtEVSpA)
        Me.Controls.Add(Me.txtEVSpeed)
        Me.Controls.Add(Me.txtEVHP)
        Me.Controls.Add(Me.txtEVAtt)
        Me.Controls.Add(Me.txtHP)
        Me.Controls.Add(Me.txtEVDef)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtAttack)
        Me.Controls.Add(Me.txtSpecialD)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtSpecialA)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDefense)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLevel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvBaseStats)
        Me.Controls.Add(Me.txtPersonality)
        Me.Controls.Add(Me.lstPersonality)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.Name = "Stats"
        Me.Text = "Calculate Stats"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEVTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtEVSpeed As System.Windows.Forms.TextBox
    Friend WithEvents txtEVHP As System.Windows.Forms.TextBox
    Friend WithEvents txtEVAtt As System.Windows.Forms.TextBox
    Friend WithEvents txtHP As System.Windows.Forms.TextBox
    Friend WithEvents txtEVDef As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAttack As System.Windows.Forms.TextBox
    Friend WithEvents txtSpecialD As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSpecialA As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDefense As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPersonality As System.Windows.Forms.TextBox
    Friend WithEvents lstPersonality As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents lvStats As System.Windows.Forms.ListView
    Friend WithEvents lvBaseStats As System.Windows.Forms.ListView
    Friend WithEvents txtEVSpD As System.Windows.Forms.TextBox
    Friend WithEvents txtEVSpA As System.Windows.Forms.TextBox
End Class
