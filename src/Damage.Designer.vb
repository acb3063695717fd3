<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Damage
    Inherits Pokemon2._0.BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtChooseOpp As System.Windows.Forms.TextBox
    Friend WithEvents lstOpponent As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEVSpA As System.Windows.Forms.TextBox
    Friend WithEvents txtEVAtt As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEVSpD As System.Windows.Forms.TextBox
    Friend WithEvents txtEVHP As System.Windows.Forms.TextBox
    Friend WithEvents txtEVDef As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboHP As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAP As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboHold As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboAttack As System.Windows.Forms.ComboBox
    Friend WithEvents gbPers1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboDefense As System.Windows.Forms.ComboBox
    Friend WithEvents gbPers2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLevel2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtAttack As System.Windows.Forms.TextBox
    Friend WithEvents txtSpecialA As System.Windows.Forms.TextBox
    Friend WithEvents txtSpecialD As System.Windows.Forms.TextBox
    Friend WithEvents txtDefense As System.Windows.Forms.TextBox
    Friend WithEvents txtHP As System.Windows.Forms.TextBox
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboMove As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lvCalc As System.Windows.Forms.ListView
    Friend WithEvents cbAbility As System.Windows.Forms.CheckBox
    Friend WithEvents cbAbilityOpp As System.Windows.Forms.CheckBox
    Friend WithEvents rbNeutral As System.Windows.Forms.RadioButton
    Friend WithEvents rbNeg As System.Windows.Forms.RadioButton
    Friend WithEvents rbPos As System.Windows.Forms.RadioButton
    Friend WithEvents rbNeutralO As System.Windows.Forms.RadioButton
    Friend WithEvents rbNegO As System.Windows.Forms.RadioButton
    Friend WithEvents rbPosO As System.Windows.Forms.RadioButton
    Friend WithEvents cbBurned As System.Windows.Forms.CheckBox
    Friend WithEvents cbCritical As System.Windows.Forms.CheckBox
    Friend WithEvents cbBelly As System.Windows.Forms.CheckBox
    Friend WithEvents rbNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbRain As System.Windows.Forms.RadioButton
    Friend WithEvents rbSunny As System.Windows.Forms.RadioButton
    Friend WithEvents lstStatusOpp As System.Windows.Forms.CheckedListBox
    Friend WithEvents rbHail As System.Windows.Forms.RadioButton
    Friend WithEvents rbSandstorm As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtChooseOpp = New System.Windows.Forms.TextBox
        Me.lstOpponent = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAttack = New System.Windows.Forms.TextBox
        Me.txtSpecialA = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtEVSpA = New System.Windows.Forms.TextBox
        Me.txtEVAtt = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSpecialD = New System.Windows.Forms.TextBox
        Me.txtDefense = New System.Windows.Forms.TextBox
        Me.txtHP = New System.Windows.Forms.TextBox
        Me.txtEVSpD = New System.Windows.Forms.TextBox
        Me.txtEVHP = New System.Windows.Forms.TextBox
        Me.txtEVDef = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboHP = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAP = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboHold = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cboAttack = New System.Windows.Forms.ComboBox
        Me.gbPers1 = New System.Windows.Forms.GroupBox
        Me.rbNeutral = New System.Windows.Forms.RadioButton
        Me.rbNeg = New System.Windows.Forms.RadioButton
        Me.rbPos = New System.Windows.Forms.RadioButton
        Me.txtLevel = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbSandstorm = New System.Windows.Forms.RadioButton
        Me.rbHail = New System.Windows.Forms.RadioButton
        Me.rbRain = New System.Windows.Forms.RadioButton
        Me.rbSunny = New System.Windows.Forms.RadioButton
        Me.rbNone = New System.Windows.Forms.RadioButton
        Me.Label32 = New System.Windows.Forms.Label
        Me.cboDefense = New System.Windows.Forms.ComboBox
        Me.gbPers2 = New System.Windows.Forms.GroupBox
        Me.rbNeutralO = New System.Windows.Forms.RadioButton
        Me.rbNegO = New System.Windows.Forms.RadioButton
        Me.rbPosO = New System.Windows.Forms.RadioButton
        Me.txtLevel2 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmdCalculate = New System.Windows.Forms.Button
        Me.cbBurned = New System.Windows.Forms.CheckBox
        Me.cbCritical = New System.Windows.Forms.CheckBox
        Me.lstStatusOpp = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboMove = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lvCalc = New System.Windows.Forms.ListView
        Me.cbAbility = New System.Windows.Forms.CheckBox
        Me.cbAbilityOpp = New System.Windows.Forms.CheckBox
        Me.cbBelly = New System.Windows.Forms.CheckBox
        Me.gbPers1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbPers2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtChooseOpp
        '
        Me.txtChooseOpp.Location = New System.Drawing.Point(560, 24)
        Me.txtChooseOpp.Name = "txtChooseOpp"
        Me.txtChooseOpp.Size = New System.Drawing.Size(144, 20)
        Me.txtChooseOpp.TabIndex = 20
        Me.txtChooseOpp.Text = ""
        '
        'lstOpponent
        '
        Me.lstOpponent.Location = New System.Drawing.Point(560, 48)
        Me.lstOpponent.Name = "lstOpponent"
        Me.lstOpponent.Size = New System.Drawing.Size(144, 160)
        Me.lstOpponent.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(560, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 23)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Opponent Pokemon Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtChooseName
        '
        Me.txtChooseName.Location = New System.Drawing.Point(8, 24)
        Me.txtChooseName.Name = "txtChooseName"
        Me.txtChooseName.Size = New System.Drawing.Size(144, 20)
        Me.txtChooseName.TabIndex = 17
        Me.txtChooseName.Text = ""
        '
        'lstPokemon
        '
        Me.lstPokemon.Location = New System.Drawing.Point(8, 48)
        Me.lstPokemon.Name = "lstPokemon"
        Me.lstPokemon.Size = New System.Drawing.Size(144, 160)
        Me.lstPokemon.TabIndex = 18
        '
        'lblTypeName
        '
        Me.lblTypeName.Location = New System.Drawing.Point(8, 0)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(144, 23)
        Me.lblTypeName.TabIndex = 19
        Me.lblTypeName.Text = "Your Pokemon Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(72, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 23)
        Me.Label7.TabIndex = 147
        Me.Label7.Text = "IV"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAttack
        '
        Me.txtAttack.Location = New System.Drawing.Point(72, 232)
        Me.txtAttack.Name = "txtAttack"
        Me.txtAttack.Size = New System.Drawing.Size(40, 20)
        Me.txtAttack.TabIndex = 0
        Me.txtAttack.TabStop = False
        Me.txtAttack.Text = "31"
        Me.txtAttack.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSpecialA
        '
        Me.txtSpecialA.Location = New System.Drawing.Point(72, 256)
        Me.txtSpecialA.Name = "txtSpecialA"
        Me.txtSpecialA.Size = New System.Drawing.Size(40, 20)
        Me.txtSpecialA.TabIndex = 1
        Me.txtSpecialA.TabStop = False
        Me.txtSpecialA.Text = "31"
        Me.txtSpecialA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 23)
        Me.Label12.TabIndex = 139
        Me.Label12.Text = "Special Att."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEVSpA
        '
        Me.txtEVSpA.Location = New System.Drawing.Point(112, 256)
        Me.txtEVSpA.Name = "txtEVSpA"
        Me.txtEVSpA.Size = New System.Drawing.Size(40, 20)
        Me.txtEVSpA.TabIndex = 3
        Me.txtEVSpA.Text = ""
        Me.txtEVSpA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEVAtt
        '
        Me.txtEVAtt.Location = New System.Drawing.Point(112, 232)
        Me.txtEVAtt.Name = "txtEVAtt"
        Me.txtEVAtt.Size = New System.Drawing.Size(40, 20)
        Me.txtEVAtt.TabIndex = 2
        Me.txtEVAtt.Text = ""
        Me.txtEVAtt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label29.Location = New System.Drawing.Point(112, 208)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 23)
        Me.Label29.TabIndex = 140
        Me.Label29.Text = "EV"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 232)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 23)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = "Attack"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(624, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 23)
        Me.Label8.TabIndex = 184
        Me.Label8.Text = "IV"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpecialD
        '
        Me.txtSpecialD.Location = New System.Drawing.Point(624, 280)
        Me.txtSpecialD.Name = "txtSpecialD"
        Me.txtSpecialD.Size = New System.Drawing.Size(40, 20)
        Me.txtSpecialD.TabIndex = 7
        Me.txtSpecialD.TabStop = False
        Me.txtSpecialD.Text = "31"
        Me.txtSpecialD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDefense
        '
        Me.txtDefense.Location = New System.Drawing.Point(624, 256)
        Me.txtDefense.Name = "txtDefense"
        Me.txtDefense.Size = New System.Drawing.Size(40, 20)
        Me.txtDefense.TabIndex = 6
        Me.txtDefense.TabStop = False
        Me.txtDefense.Text = "31"
        Me.txtDefense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHP
        '
        Me.txtHP.Location = New System.Drawing.Point(624, 232)
        Me.txtHP.Name = "txtHP"
        Me.txtHP.Size = New System.Drawing.Size(40, 20)
        Me.txtHP.TabIndex = 5
        Me.txtHP.TabStop = False
        Me.txtHP.Text = "31"
        Me.txtHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVSpD
        '
        Me.txtEVSpD.Location = New System.Drawing.Point(664, 280)
        Me.txtEVSpD.Name = "txtEVSpD"
        Me.txtEVSpD.Size = New System.Drawing.Size(40, 20)
        Me.txtEVSpD.TabIndex = 10
        Me.txtEVSpD.Text = ""
        Me.txtEVSpD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVHP
        '
        Me.txtEVHP.Location = New System.Drawing.Point(664, 232)
        Me.txtEVHP.Name = "txtEVHP"
        Me.txtEVHP.Size = New System.Drawing.Size(40, 20)
        Me.txtEVHP.TabIndex = 8
        Me.txtEVHP.Text = ""
        Me.txtEVHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEVDef
        '
        Me.txtEVDef.Location = New System.Drawing.Point(664, 256)
        Me.txtEVDef.Name = "txtEVDef"
        Me.txtEVDef.Size = New System.Drawing.Size(40, 20)
        Me.txtEVDef.TabIndex = 9
        Me.txtEVDef.Text = ""
        Me.txtEVDef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(552, 256)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 23)
        Me.Label17.TabIndex = 175
        Me.Label17.Text = "Defense"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label18.Location = New System.Drawing.Point(664, 208)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 23)
        Me.Label18.TabIndex = 177
        Me.Label18.Text = "EV"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(552, 232)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 23)
        Me.Label20.TabIndex = 174
        Me.Label20.Text = "HP"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(552, 280)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 23)
        Me.Label23.TabIndex = 176
        Me.Label23.Text = "Special Def."
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(160, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 23)
        Me.Label9.TabIndex = 230
        Me.Label9.Text = "Hidden Power Type"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboHP
        '
        Me.cboHP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHP.Enabled = False
        Me.cboHP.Items.AddRange(New Object() {"Bug", "Dark", "Dragon", "Electric", "Fighting", "Fire", "Flying", "Ghost", "Grass", "Ground", "Ice", "Poison", "Psychic", "Rock", "Steel", "Water"})
        Me.cboHP.Location = New System.Drawing.Point(160, 72)
        Me.cboHP.Name = "cboHP"
        Me.cboHP.Size = New System.Drawing.Size(136, 21)
        Me.cboHP.Sorted = True
        Me.cboHP.TabIndex = 229
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(160, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 23)
        Me.Label3.TabIndex = 231
        Me.Label3.Text = "Attack Power"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAP
        '
        Me.txtAP.Location = New System.Drawing.Point(240, 96)
        Me.txtAP.MaxLength = 3
        Me.txtAP.Name = "txtAP"
        Me.txtAP.Size = New System.Drawing.Size(56, 20)
        Me.txtAP.TabIndex = 232
        Me.txtAP.TabStop = False
        Me.txtAP.Text = ""
        Me.txtAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 23)
        Me.Label4.TabIndex = 234
        Me.Label4.Text = "Hold Item"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboHold
        '
        Me.cboHold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHold.Items.AddRange(New Object() {"Other", "10% AP Increase", "Choice Band", "Light Ball", "Soul Dew", "Thick Club"})
        Me.cboHold.Location = New System.Drawing.Point(8, 304)
        Me.cboHold.Name = "cboHold"
        Me.cboHold.Size = New System.Drawing.Size(144, 21)
        Me.cboHold.TabIndex = 233
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(64, 328)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 23)
        Me.Label31.TabIndex = 239
        Me.Label31.Text = "Attack Stage"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAttack
        '
        Me.cboAttack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAttack.Items.AddRange(New Object() {"6", "5", "4", "3", "2", "1", "0", "-1", "-2", "-3", "-4", "-5", "-6"})
        Me.cboAttack.Location = New System.Drawing.Point(64, 352)
        Me.cboAttack.Name = "cboAttack"
        Me.cboAttack.Size = New System.Drawing.Size(88, 21)
        Me.cboAttack.TabIndex = 238
        '
        'gbPers1
        '
        Me.gbPers1.Controls.Add(Me.rbNeutral)
        Me.gbPers1.Controls.Add(Me.rbNeg)
        Me.gbPers1.Controls.Add(Me.rbPos)
        Me.gbPers1.Location = New System.Drawing.Point(160, 224)
        Me.gbPers1.Name = "gbPers1"
        Me.gbPers1.Size = New System.Drawing.Size(96, 72)
        Me.gbPers1.TabIndex = 237
        Me.gbPers1.TabStop = False
        Me.gbPers1.Text = "Att. Personality"
        '
        'rbNeutral
        '
        Me.rbNeutral.Location = New System.Drawing.Point(8, 32)
        Me.rbNeutral.Name = "rbNeutral"
        Me.rbNeutral.Size = New System.Drawing.Size(72, 16)
        Me.rbNeutral.TabIndex = 2
        Me.rbNeutral.Text = "Neutral"
        '
        'rbNeg
        '
        Me.rbNeg.Location = New System.Drawing.Point(8, 48)
        Me.rbNeg.Name = "rbNeg"
        Me.rbNeg.Size = New System.Drawing.Size(72, 16)
        Me.rbNeg.TabIndex = 1
        Me.rbNeg.Text = "Negative"
        '
        'rbPos
        '
        Me.rbPos.Checked = True
        Me.rbPos.Location = New System.Drawing.Point(8, 16)
        Me.rbPos.Name = "rbPos"
        Me.rbPos.Size = New System.Drawing.Size(72, 16)
        Me.rbPos.TabIndex = 0
        Me.rbPos.TabStop = True
        Me.rbPos.Text = "Positive"
        '
        'txtLevel
        '
        Me.txtLevel.Location = New System.Drawing.Point(8, 352)
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.Size = New System.Drawing.Size(48, 20)
        Me.txtLevel.TabIndex = 4
        Me.txtLevel.Text = "100"
        Me.txtLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 328)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 24)
        Me.Label27.TabIndex = 235
        Me.Label27.Text = "Level"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbSandstorm)
        Me.GroupBox3.Controls.Add(Me.rbHail)
        Me.GroupBox3.Controls.Add(Me.rbRain)
        Me.GroupBox3.Controls.Add(Me.rbSunny)
        Me.GroupBox3.Controls.Add(Me.rbNone)
        Me.GroupBox3.Location = New System.Drawing.Point(312, 48)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(100, 104)
        Me.GroupBox3.TabIndex = 240
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Weather"
        '
        'rbSandstorm
        '
        Me.rbSandstorm.Location = New System.Drawing.Point(8, 64)
        Me.rbSandstorm.Name = "rbSandstorm"
        Me.rbSandstorm.Size = New System.Drawing.Size(88, 16)
        Me.rbSandstorm.TabIndex = 4
        Me.rbSandstorm.Text = "Sandstorm"
        '
        'rbHail
        '
        Me.rbHail.Location = New System.Drawing.Point(8, 48)
        Me.rbHail.Name = "rbHail"
        Me.rbHail.Size = New System.Drawing.Size(88, 16)
        Me.rbHail.TabIndex = 3
        Me.rbHail.Text = "Hail"
        '
        'rbRain
        '
        Me.rbRain.Location = New System.Drawing.Point(8, 32)
        Me.rbRain.Name = "rbRain"
        Me.rbRain.Size = New System.Drawing.Size(88, 16)
        Me.rbRain.TabIndex = 1
        Me.rbRain.Text = "Rain Dance"
        '
        'rbSunny
        '
        Me.rbSunny.Location = New System.Drawing.Point(8, 16)
        Me.rbSunny.Name = "rbSunny"
        Me.rbSunny.Size = New System.Drawing.Size(80, 16)
        Me.rbSunny.TabIndex = 0
        Me.rbSunny.Text = "Sunny Day"
        '
        'rbNone
        '
        Me.rbNone.Checked = True
        Me.rbNone.Location = New System.Drawing.Point(8, 80)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(88, 16)
        Me.rbNone.TabIndex = 2
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "None"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(568, 328)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 23)
        Me.Label32.TabIndex = 245
        Me.Label32.Text = "Defense Stage"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboDefense
        '
        Me.cboDefense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefense.Items.AddRange(New Object() {"6", "5", "4", "3", "2", "1", "0", "-1", "-2", "-3", "-4", "-5", "-6"})
        Me.cboDefense.Location = New System.Drawing.Point(568, 352)
        Me.cboDefense.Name = "cboDefense"
        Me.cboDefense.Size = New System.Drawing.Size(88, 21)
        Me.cboDefense.TabIndex = 244
        '
        'gbPers2
        '
        Me.gbPers2.Controls.Add(Me.rbNeutralO)
        Me.gbPers2.Controls.Add(Me.rbNegO)
        Me.gbPers2.Controls.Add(Me.rbPosO)
        Me.gbPers2.Location = New System.Drawing.Point(448, 224)
        Me.gbPers2.Name = "gbPers2"
        Me.gbPers2.Size = New System.Drawing.Size(104, 72)
        Me.gbPers2.TabIndex = 243
        Me.gbPers2.TabStop = False
        Me.gbPers2.Text = "Def. Personality"
        '
        'rbNeutralO
        '
        Me.rbNeutralO.Checked = True
        Me.rbNeutralO.Location = New System.Drawing.Point(8, 32)
        Me.rbNeutralO.Name = "rbNeutralO"
        Me.rbNeutralO.Size = New System.Drawing.Size(72, 16)
        Me.rbNeutralO.TabIndex = 2
        Me.rbNeutralO.TabStop = True
        Me.rbNeutralO.Text = "Neutral"
        '
        'rbNegO
        '
        Me.rbNegO.Location = New System.Drawing.Point(8, 48)
        Me.rbNegO.Name = "rbNegO"
        Me.rbNegO.Size = New System.Drawing.Size(72, 16)
        Me.rbNegO.TabIndex = 1
        Me.rbNegO.Text = "Negative"
        '
        'rbPosO
        '
        Me.rbPosO.Location = New System.Drawing.Point(8, 16)
        Me.rbPosO.Name = "rbPosO"
        Me.rbPosO.Size = New System.Drawing.Size(72, 16)
        Me.rbPosO.TabIndex = 0
        Me.rbPosO.Text = "Positive"
        '
        'txtLevel2
        '
        Me.txtLevel2.Location = New System.Drawing.Point(656, 352)
        Me.txtLevel2.Name = "txtLevel2"
        Me.txtLevel2.Size = New System.Drawing.Size(48, 20)
        Me.txtLevel2.TabIndex = 11
        Me.txtLevel2.Text = "100"
        Me.txtLevel2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(656, 328)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 24)
        Me.Label28.TabIndex = 241
        Me.Label28.Text = "Level"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(319, 264)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(75, 32)
        Me.cmdCalculate.TabIndex = 254
        Me.cmdCalculate.Text = "&Calculate"
        '
        'cbBurned
        '
        Me.cbBurned.Location = New System.Drawing.Point(160, 168)
        Me.cbBurned.Name = "cbBurned"
        Me.cbBurned.Size = New System.Drawing.Size(152, 24)
        Me.cbBurned.TabIndex = 256
        Me.cbBurned.Text = "Burned"
        '
        'cbCritical
        '
        Me.cbCritical.Location = New System.Drawing.Point(160, 144)
        Me.cbCritical.Name = "cbCritical"
        Me.cbCritical.Size = New System.Drawing.Size(152, 24)
        Me.cbCritical.TabIndex = 255
        Me.cbCritical.Text = "Critical Hit"
        '
        'lstStatusOpp
        '
        Me.lstStatusOpp.Items.AddRange(New Object() {"Digging", "Flying", "Light Screen", "Minimized", "Mud Sport", "Reflect", "Switching Out", "Water Sport"})
        Me.lstStatusOpp.Location = New System.Drawing.Point(432, 24)
        Me.lstStatusOpp.Name = "lstStatusOpp"
        Me.lstStatusOpp.Size = New System.Drawing.Size(120, 184)
        Me.lstStatusOpp.Sorted = True
        Me.lstStatusOpp.TabIndex = 257
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(432, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 258
        Me.Label2.Text = "Opponent Condition"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 23)
        Me.Label5.TabIndex = 260
        Me.Label5.Text = "Select Move"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboMove
        '
        Me.cboMove.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMove.Enabled = False
        Me.cboMove.Location = New System.Drawing.Point(160, 24)
        Me.cboMove.Name = "cboMove"
        Me.cboMove.Size = New System.Drawing.Size(136, 21)
        Me.cboMove.Sorted = True
        Me.cboMove.TabIndex = 259
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(204, 312)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(304, 23)
        Me.Label10.TabIndex = 262
        Me.Label10.Text = "Calculation"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvCalc
        '
        Me.lvCalc.BackColor = System.Drawing.Color.Black
        Me.lvCalc.ForeColor = System.Drawing.Color.Yellow
        Me.lvCalc.Location = New System.Drawing.Point(204, 336)
        Me.lvCalc.Name = "lvCalc"
        Me.lvCalc.Size = New System.Drawing.Size(304, 40)
        Me.lvCalc.TabIndex = 261
        '
        'cbAbility
        '
        Me.cbAbility.Location = New System.Drawing.Point(160, 120)
        Me.cbAbility.Name = "cbAbility"
        Me.cbAbility.Size = New System.Drawing.Size(152, 24)
        Me.cbAbility.TabIndex = 263
        Me.cbAbility.Text = "Ability Active"
        '
        'cbAbilityOpp
        '
        Me.cbAbilityOpp.Location = New System.Drawing.Point(616, 304)
        Me.cbAbilityOpp.Name = "cbAbilityOpp"
        Me.cbAbilityOpp.Size = New System.Drawing.Size(88, 24)
        Me.cbAbilityOpp.TabIndex = 264
        Me.cbAbilityOpp.Text = "Ability Active"
        '
        'cbBelly
        '
        Me.cbBelly.Location = New System.Drawing.Point(160, 192)
        Me.cbBelly.Name = "cbBelly"
        Me.cbBelly.Size = New System.Drawing.Size(152, 24)
        Me.cbBelly.TabIndex = 265
        Me.cbBelly.Text = "Belly Drum"
        '
        'Damage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(712, 381)
        Me.Controls.Add(Me.cbBelly)
        Me.Controls.Add(Me.cbAbilityOpp)
        Me.Controls.Add(Me.cbAbility)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lvCalc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboMove)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstStatusOpp)
        Me.Controls.Add(Me.cbBurned)
        Me.Controls.Add(Me.cbCritical)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.cboDefense)
        Me.Controls.Add(Me.gbPers2)
        Me.Controls.Add(Me.txtLevel2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cboAttack)
        Me.Controls.Add(Me.gbPers1)
        Me.Controls.Add(Me.txtLevel)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboHold)
        Me.Controls.Add(Me.txtAP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboHP)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtSpecialD)
        Me.Controls.Add(Me.txtDefense)
        Me.Controls.Add(Me.txtHP)
        Me.Controls.Add(Me.txtEVSpD)
        Me.Controls.Add(Me.txtEVHP)
        Me.Controls.Add(Me.txtEVDef)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAttack)
        Me.Controls.Add(Me.txtSpecialA)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtEVSpA)
        Me.Controls.Add(Me.txtEVAtt)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtChooseOpp)
        Me.Controls.Add(Me.lstOpponent)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.Name = "Damage"
        Me.Text = "Calculate Damage"
        Me.gbPers1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.gbPers2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
