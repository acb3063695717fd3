Partial Class Plan
    Inherits Pokemon2._0.BaseForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lvBasicData As System.Windows.Forms.ListView
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents cmdViewStrWeak As System.Windows.Forms.Button
    Friend WithEvents cboAbility As System.Windows.Forms.ComboBox
    Friend WithEvents lblAbility As System.Windows.Forms.Label
    Friend WithEvents lblPersonality As System.Windows.Forms.Label
    Friend WithEvents cboPersonality As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboHoldItem As System.Windows.Forms.ComboBox
    Friend WithEvents lvStats As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvBasicData2 As System.Windows.Forms.ListView
    Friend WithEvents lvBasicData3 As System.Windows.Forms.ListView
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtAbility As System.Windows.Forms.TextBox
    Friend WithEvents txtHoldItem As System.Windows.Forms.TextBox
    Friend WithEvents txtPersonality As System.Windows.Forms.TextBox
    Friend WithEvents cmdBlueshirt As System.Windows.Forms.Button
    Friend WithEvents cmdMoveSuggest As System.Windows.Forms.Button
    Friend WithEvents cmdFindChain As System.Windows.Forms.Button
    Friend WithEvents txtMove1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMove2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMove3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMove4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbMove1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbMove2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbMove3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbMove4 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdChoose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboHiddenPower As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.lvBasicData = New System.Windows.Forms.ListView
        Me.cmdViewStrWeak = New System.Windows.Forms.Button
        Me.cboAbility = New System.Windows.Forms.ComboBox
        Me.lblAbility = New System.Windows.Forms.Label
        Me.lblPersonality = New System.Windows.Forms.Label
        Me.cboPersonality = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboHoldItem = New System.Windows.Forms.ComboBox
        Me.lvStats = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvBasicData2 = New System.Windows.Forms.ListView
        Me.lvBasicData3 = New System.Windows.Forms.ListView
        Me.cmdFind = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.txtAbility = New System.Windows.Forms.TextBox
        Me.txtHoldItem = New System.Windows.Forms.TextBox
        Me.txtPersonality = New System.Windows.Forms.TextBox
        Me.cmdBlueshirt = New System.Windows.Forms.Button
        Me.cmdMoveSuggest = New System.Windows.Forms.Button
        Me.cmdFindChain = New System.Windows.Forms.Button
        Me.txtMove1 = New System.Windows.Forms.TextBox
        Me.txtMove2 = New System.Windows.Forms.TextBox
        Me.txtMove3 = New System.Windows.Forms.TextBox
        Me.txtMove4 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbMove1 = New System.Windows.Forms.CheckBox
        Me.cbMove2 = New System.Windows.Forms.CheckBox
        Me.cbMove3 = New System.Windows.Forms.CheckBox
        Me.cbMove4 = New System.Windows.Forms.CheckBox
        Me.cmdChoose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboHiddenPower = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'txtChooseName
        '
        Me.txtChooseName.Location = New System.Drawing.Point(8, 24)
        Me.txtChooseName.Name = "txtChooseName"
        Me.txtChooseName.Size = New System.Drawing.Size(144, 20)
        Me.txtChooseName.TabIndex = 8
        Me.txtChooseName.Text = ""
        '
        'lstPokemon
        '
        Me.lstPokemon.Location = New System.Drawing.Point(8, 48)
        Me.lstPokemon.Name = "lstPokemon"
        Me.lstPokemon.Size = New System.Drawing.Size(144, 160)
        Me.lstPokemon.TabIndex = 9
        '
        'lblTypeName
        '
        Me.lblTypeName.Location = New System.Drawing.Point(8, 0)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(144, 23)
        Me.lblTypeName.TabIndex = 10
        Me.lblTypeName.Text = "Type Pokemon Name Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvBasicData
        '
        Me.lvBasicData.BackColor = System.Drawing.Color.Black
        Me.lvBasicData.ForeColor = System.Drawing.Color.Yellow
        Me.lvBasicData.Location = New System.Drawing.Point(240, 24)
        Me.lvBasicData.Name = "lvBasicData"
        Me.lvBasicData.Size = New System.Drawing.Size(504, 40)
        Me.lvBasicData.TabIndex = 11
        '
        'cmdViewStrWeak
        '
        Me.cmdViewStrWeak.Enabled = False
        Me.cmdViewStrWeak.Location = New System.Drawing.Point(744, 208)
        Me.cmdViewStrWeak.Name = "cmdViewStrWeak"
        Me.cmdViewStrWeak.Size = New System.Drawing.Size(75, 32)
        Me.cmdViewStrWeak.TabIndex = 12
        Me.cmdViewStrWeak.Text = "&View Str/Weak"
        '
        'cboAbility
        '
        Me.cboAbility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAbility.Location = New System.Drawing.Point(536, 232)
        Me.cboAbility.Name = "cboAbility"
        Me.cboAbility.Size = New System.Drawing.Size(200, 21)
        Me.cboAbility.TabIndex = 13
        '
        'lblAbility
        '
        Me.lblAbility.Location = New System.Drawing.Point(536, 208)
        Me.lblAbility.Name = "lblAbility"
        Me.lblAbility.Size = New System.Drawing.Size(200, 23)
        Me.lblAbility.TabIndex = 14
        Me.lblAbility.Text = "Ability"
        Me.lblAbility.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPersonality
        '
        Me.lblPersonality.Location = New System.Drawing.Point(272, 208)
        Me.lblPersonality.Name = "lblPersonality"
        Me.lblPersonality.Size = New System.Drawing.Size(200, 23)
        Me.lblPersonality.TabIndex = 16
        Me.lblPersonality.Text = "Personality"
        Me.lblPersonality.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboPersonality
        '
        Me.cboPersonality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPersonality.Location = New System.Drawing.Point(272, 232)
        Me.cboPersonality.Name = "cboPersonality"
        Me.cboPersonality.Size = New System.Drawing.Size(200, 21)
        Me.cboPersonality.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 23)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Hold Item"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboHoldItem
        '
        Me.cboHoldItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHoldItem.Location = New System.Drawing.Point(8, 232)
        Me.cboHoldItem.Name = "cboHoldItem"
        Me.cboHoldItem.Size = New System.Drawing.Size(200, 21)
        Me.cboHoldItem.TabIndex = 17
        '
        'lvStats
        '
        Me.lvStats.BackColor = System.Drawing.Color.Black
        Me.lvStats.ForeColor = System.Drawing.Color.Yellow
        Me.lvStats.Location = New System.Drawing.Point(240, 168)
        Me.lvStats.Name = "lvStats"
        Me.lvStats.Size = New System.Drawing.Size(504, 40)
        Me.lvStats.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(504, 23)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "General Pokemon Information"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(504, 23)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Pokemon Base Stats"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvBasicData2
        '
        Me.lvBasicData2.BackColor = System.Drawing.Color.Black
        Me.lvBasicData2.ForeColor = System.Drawing.Color.Yellow
        Me.lvBasicData2.Location = New System.Drawing.Point(240, 64)
        Me.lvBasicData2.Name = "lvBasicData2"
        Me.lvBasicData2.Size = New System.Drawing.Size(504, 40)
        Me.lvBasicData2.TabIndex = 22
        '
        'lvBasicData3
        '
        Me.lvBasicData3.BackColor = System.Drawing.Color.Black
        Me.lvBasicData3.ForeColor = System.Drawing.Color.Yellow
        Me.lvBasicData3.Location = New System.Drawing.Point(240, 104)
        Me.lvBasicData3.Name = "lvBasicData3"
        Me.lvBasicData3.Size = New System.Drawing.Size(504, 40)
        Me.lvBasicData3.TabIndex = 23
        '
        'cmdFind
        '
        Me.cmdFind.Enabled = False
        Me.cmdFind.Location = New System.Drawing.Point(744, 240)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(75, 32)
        Me.cmdFind.TabIndex = 24
        Me.cmdFind.Text = "&Find Pokemon"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(160, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 253
        Me.PictureBox1.TabStop = False
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(744, 104)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(75, 23)
        Me.Label35.TabIndex = 252
        Me.Label35.Text = "FR/LG Shiny"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(744, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(75, 23)
        Me.Label34.TabIndex = 251
        Me.Label34.Text = "FR/LG"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(160, 104)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(75, 23)
        Me.Label33.TabIndex = 250
        Me.Label33.Text = "R/S Shiny"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(160, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(75, 23)
        Me.Label32.TabIndex = 249
        Me.Label32.Text = "R/S"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(744, 128)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 248
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(744, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 247
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(160, 128)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 246
        Me.PictureBox2.TabStop = False
        '
        'txtAbility
        '
        Me.txtAbility.Location = New System.Drawing.Point(536, 256)
        Me.txtAbility.Multiline = True
        Me.txtAbility.Name = "txtAbility"
        Me.txtAbility.ReadOnly = True
        Me.txtAbility.Size = New System.Drawing.Size(200, 56)
        Me.txtAbility.TabIndex = 254
        Me.txtAbility.Text = ""
        '
        'txtHoldItem
        '
        Me.txtHoldItem.Location = New System.Drawing.Point(8, 256)
        Me.txtHoldItem.Multiline = True
        Me.txtHoldItem.Name = "txtHoldItem"
        Me.txtHoldItem.ReadOnly = True
        Me.txtHoldItem.Size = New System.Drawing.Size(200, 56)
        Me.txtHoldItem.TabIndex = 256
        Me.txtHoldItem.Text = ""
        '
        'txtPersonality
        '
        Me.txtPersonality.Location = New System.Drawing.Point(272, 256)
        Me.txtPersonality.Multiline = True
        Me.txtPersonality.Name = "txtPersonality"
        Me.txtPersonality.ReadOnly = True
        Me.txtPersonality.Size = New System.Drawing.Size(200, 56)
        Me.txtPersonality.TabIndex = 257
        Me.txtPersonality.Text = ""
        '
        'cmdBlueshirt
        '
        Me.cmdBlueshirt.Enabled = False
        Me.cmdBlueshirt.Location = New System.Drawing.Point(744, 272)
        Me.cmdBlueshirt.Name = "cmdBlueshirt"
        Me.cmdBlueshirt.Size = New System.Drawing.Size(75, 32)
        Me.cmdBlueshirt.TabIndex = 258
        Me.cmdBlueshirt.Text = "&Blueshirt Suggests"
        '
        'cmdMoveSuggest
        '
        Me.cmdMoveSuggest.Enabled = False
        Me.cmdMoveSuggest.Location = New System.Drawing.Point(744, 304)
        Me.cmdMoveSuggest.Name = "cmdMoveSuggest"
        Me.cmdMoveSuggest.Size = New System.Drawing.Size(75, 32)
        Me.cmdMoveSuggest.TabIndex = 259
        Me.cmdMoveSuggest.Text = "&Move Suggestion"
        '
        'cmdFindChain
        '
        Me.cmdFindChain.Enabled = False
        Me.cmdFindChain.Location = New System.Drawing.Point(744, 336)
        Me.cmdFindChain.Name = "cmdFindChain"
        Me.cmdFindChain.Size = New System.Drawing.Size(75, 32)
        Me.cmdFindChain.TabIndex = 260
        Me.cmdFindChain.Text = "&Find Chain"
        '
        'txtMove1
        '
        Me.txtMove1.Location = New System.Drawing.Point(8, 336)
        Me.txtMove1.Name = "txtMove1"
        Me.txtMove1.ReadOnly = True
        Me.txtMove1.Size = New System.Drawing.Size(144, 20)
        Me.txtMove1.TabIndex = 261
        Me.txtMove1.Text = ""
        '
        'txtMove2
        '
        Me.txtMove2.Location = New System.Drawing.Point(160, 336)
        Me.txtMove2.Name = "txtMove2"
        Me.txtMove2.ReadOnly = True
        Me.txtMove2.Size = New System.Drawing.Size(144, 20)
        Me.txtMove2.TabIndex = 262
        Me.txtMove2.Text = ""
        '
        'txtMove3
        '
        Me.txtMove3.Location = New System.Drawing.Point(312, 336)
        Me.txtMove3.Name = "txtMove3"
        Me.txtMove3.ReadOnly = True
        Me.txtMove3.Size = New System.Drawing.Size(144, 20)
        Me.txtMove3.TabIndex = 263
        Me.txtMove3.Text = ""
        '
        'txtMove4
        '
        Me.txtMove4.Location = New System.Drawing.Point(464, 336)
        Me.txtMove4.Name = "txtMove4"
        Me.txtMove4.ReadOnly = True
        Me.txtMove4.Size = New System.Drawing.Size(144, 20)
        Me.txtMove4.TabIndex = 264
        Me.txtMove4.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 23)
        Me.Label4.TabIndex = 265
        Me.Label4.Text = "Move 1"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 23)
        Me.Label5.TabIndex = 266
        Me.Label5.Text = "Move 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(312, 312)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 23)
        Me.Label6.TabIndex = 267
        Me.Label6.Text = "Move 3"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(464, 312)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 23)
        Me.Label7.TabIndex = 268
        Me.Label7.Text = "Move 4"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbMove1
        '
        Me.cbMove1.Location = New System.Drawing.Point(8, 360)
        Me.cbMove1.Name = "cbMove1"
        Me.cbMove1.Size = New System.Drawing.Size(144, 24)
        Me.cbMove1.TabIndex = 269
        Me.cbMove1.Text = "Include in Chain"
        Me.cbMove1.Visible = False
        '
        'cbMove2
        '
        Me.cbMove2.Location = New System.Drawing.Point(160, 360)
        Me.cbMove2.Name = "cbMove2"
        Me.cbMove2.Size = New System.Drawing.Size(144, 24)
        Me.cbMove2.TabIndex = 270
        Me.cbMove2.Text = "Include in Chain"
        Me.cbMove2.Visible = False
        '
        'cbMove3
        '
        Me.cbMove3.Location = New System.Drawing.Point(312, 360)
        Me.cbMove3.Name = "cbMove3"
        Me.cbMove3.Size = New System.Drawing.Size(144, 24)
        Me.cbMove3.TabIndex = 271
        Me.cbMove3.Text = "Include in Chain"
        Me.cbMove3.Visible = False
        '
        'cbMove4
        '
        Me.cbMove4.Location = New System.Drawing.Point(464, 360)
        Me.cbMove4.Name = "cbMove4"
        Me.cbMove4.Size = New System.Drawing.Size(144, 24)
        Me.cbMove4.TabIndex = 272
        Me.cbMove4.Text = "Include in Chain"
        Me.cbMove4.Visible = False
        '
        'cmdChoose
        '
        Me.cmdChoose.Enabled = False
        Me.cmdChoose.Location = New System.Drawing.Point(272, 392)
        Me.cmdChoose.Name = "cmdChoose"
        Me.cmdChoose.Size = New System.Drawing.Size(75, 32)
        Me.cmdChoose.TabIndex = 273
        Me.cmdChoose.Text = "&Choose Moves"
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(744, 368)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 32)
        Me.cmdSave.TabIndex = 274
        Me.cmdSave.Text = "&Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(744, 400)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 24)
        Me.cmdCancel.TabIndex = 275
        Me.cmdCancel.Text = "C&ancel"
        Me.cmdCancel.Visible = False
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(616, 312)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 23)
        Me.Label29.TabIndex = 277
        Me.Label29.Text = "Hidden Power Type"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboHiddenPower
        '
        Me.cboHiddenPower.Enabled = False
        Me.cboHiddenPower.Items.AddRange(New Object() {"Bug", "Dark", "Dragon", "Electric", "Fighting", "Fire", "Flying", "Ghost", "Grass", "Ground", "Ice", "Poison", "Psychic", "Rock", "Steel", "Water"})
        Me.cboHiddenPower.Location = New System.Drawing.Point(616, 336)
        Me.cboHiddenPower.Name = "cboHiddenPower"
        Me.cboHiddenPower.Size = New System.Drawing.Size(121, 21)
        Me.cboHiddenPower.Sorted = True
        Me.cboHiddenPower.TabIndex = 276
        '
        'Plan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(832, 429)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.cboHiddenPower)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdChoose)
        Me.Controls.Add(Me.cbMove4)
        Me.Controls.Add(Me.cbMove3)
        Me.Controls.Add(Me.cbMove2)
        Me.Controls.Add(Me.cbMove1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMove4)
        Me.Controls.Add(Me.txtMove3)
        Me.Controls.Add(Me.txtMove2)
        Me.Controls.Add(Me.txtMove1)
        Me.Controls.Add(Me.cmdFindChain)
        Me.Controls.Add(Me.cmdMoveSuggest)
        Me.Controls.Add(Me.cmdBlueshirt)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.lvBasicData3)
        Me.Controls.Add(Me.lvBasicData2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lvStats)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboHoldItem)
        Me.Controls.Add(Me.lblPersonality)
        Me.Controls.Add(Me.cboPersonality)
        Me.Controls.Add(Me.lblAbility)
        Me.Controls.Add(Me.cboAbility)
        Me.Controls.Add(Me.cmdViewStrWeak)
        Me.Controls.Add(Me.lvBasicData)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.Controls.Add(Me.txtPersonality)
        Me.Controls.Add(Me.txtHoldItem)
        Me.Controls.Add(Me.txtAbility)
        Me.Name = "Plan"
        Me.Text = "Plan"
        Me.ResumeLayout(False)

    End Sub
End Class
