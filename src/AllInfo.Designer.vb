Partial Class AllInfo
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
    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents txtMove As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstMoves As System.Windows.Forms.ListBox
    Friend WithEvents lstPokemonSelected As System.Windows.Forms.ListBox
    Friend WithEvents cmdDeselectAll As System.Windows.Forms.Button
    Friend WithEvents cmdDeselect As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents cmdDeselectAll2 As System.Windows.Forms.Button
    Friend WithEvents cmdDeselect2 As System.Windows.Forms.Button
    Friend WithEvents cmdSelect2 As System.Windows.Forms.Button
    Friend WithEvents lstMovesSelected As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbEmerald As System.Windows.Forms.CheckBox
    Friend WithEvents cbMoveOnly As System.Windows.Forms.CheckBox
    Friend WithEvents cbFRLG As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.txtMove = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstMoves = New System.Windows.Forms.ListBox
        Me.lstPokemonSelected = New System.Windows.Forms.ListBox
        Me.cmdDeselectAll = New System.Windows.Forms.Button
        Me.cmdDeselect = New System.Windows.Forms.Button
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.cmdDeselectAll2 = New System.Windows.Forms.Button
        Me.cmdDeselect2 = New System.Windows.Forms.Button
        Me.cmdSelect2 = New System.Windows.Forms.Button
        Me.lstMovesSelected = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbEmerald = New System.Windows.Forms.CheckBox
        Me.cbMoveOnly = New System.Windows.Forms.CheckBox
        Me.cbFRLG = New System.Windows.Forms.CheckBox
        Me.cboType2 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboType1 = New System.Windows.Forms.ComboBox
        Me.cboBreedB = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboBreedA = New System.Windows.Forms.ComboBox
        Me.cboAbility = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboExp = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSpDef = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSpAtt = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDef = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAtt = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtHP = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdRefresh = New System.Windows.Forms.Button
        Me.lblCount = New System.Windows.Forms.Label
        Me.lvInfo = New System.Windows.Forms.ListView
        Me.cbGrid = New System.Windows.Forms.CheckBox
        Me.cmdPlan = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.lstStrong = New System.Windows.Forms.CheckedListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbfr4str = New System.Windows.Forms.RadioButton
        Me.rbfr2weak = New System.Windows.Forms.RadioButton
        Me.rbfrimm = New System.Windows.Forms.RadioButton
        Me.rbfr2str = New System.Windows.Forms.RadioButton
        Me.rbfrnml = New System.Windows.Forms.RadioButton
        Me.rbfr4weak = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbto4str = New System.Windows.Forms.RadioButton
        Me.rbto2weak = New System.Windows.Forms.RadioButton
        Me.rbtoimm = New System.Windows.Forms.RadioButton
        Me.rbto2str = New System.Windows.Forms.RadioButton
        Me.rbtonml = New System.Windows.Forms.RadioButton
        Me.rbto4weak = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cbAuto = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.lstPokemon.Size = New System.Drawing.Size(144, 121)
        Me.lstPokemon.TabIndex = 12
        '
        'lblTypeName
        '
        Me.lblTypeName.Location = New System.Drawing.Point(8, 0)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(144, 23)
        Me.lblTypeName.TabIndex = 13
        Me.lblTypeName.Text = "Type Pokemon Name Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMove
        '
        Me.txtMove.Location = New System.Drawing.Point(368, 24)
        Me.txtMove.Name = "txtMove"
        Me.txtMove.Size = New System.Drawing.Size(144, 20)
        Me.txtMove.TabIndex = 62
        Me.txtMove.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(368, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 23)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Type Move Name Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstMoves
        '
        Me.lstMoves.Location = New System.Drawing.Point(368, 48)
        Me.lstMoves.Name = "lstMoves"
        Me.lstMoves.Size = New System.Drawing.Size(144, 121)
        Me.lstMoves.Sorted = True
        Me.lstMoves.TabIndex = 63
        '
        'lstPokemonSelected
        '
        Me.lstPokemonSelected.Location = New System.Drawing.Point(200, 48)
        Me.lstPokemonSelected.Name = "lstPokemonSelected"
        Me.lstPokemonSelected.Size = New System.Drawing.Size(144, 121)
        Me.lstPokemonSelected.TabIndex = 65
        '
        'cmdDeselectAll
        '
        Me.cmdDeselectAll.Location = New System.Drawing.Point(160, 144)
        Me.cmdDeselectAll.Name = "cmdDeselectAll"
        Me.cmdDeselectAll.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselectAll.TabIndex = 68
        Me.cmdDeselectAll.Text = "<<<"
        '
        'cmdDeselect
        '
        Me.cmdDeselect.Location = New System.Drawing.Point(160, 100)
        Me.cmdDeselect.Name = "cmdDeselect"
        Me.cmdDeselect.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselect.TabIndex = 67
        Me.cmdDeselect.Text = "<"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(160, 56)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(32, 23)
        Me.cmdSelect.TabIndex = 66
        Me.cmdSelect.Text = ">"
        '
        'cmdDeselectAll2
        '
        Me.cmdDeselectAll2.Location = New System.Drawing.Point(520, 144)
        Me.cmdDeselectAll2.Name = "cmdDeselectAll2"
        Me.cmdDeselectAll2.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselectAll2.TabIndex = 71
        Me.cmdDeselectAll2.Text = "<<<"
        '
        'cmdDeselect2
        '
        Me.cmdDeselect2.Location = New System.Drawing.Point(520, 100)
        Me.cmdDeselect2.Name = "cmdDeselect2"
        Me.cmdDeselect2.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselect2.TabIndex = 70
        Me.cmdDeselect2.Text = "<"
        '
        'cmdSelect2
        '
        Me.cmdSelect2.Location = New System.Drawing.Point(520, 56)
        Me.cmdSelect2.Name = "cmdSelect2"
        Me.cmdSelect2.Size = New System.Drawing.Size(32, 23)
        Me.cmdSelect2.TabIndex = 69
        Me.cmdSelect2.Text = ">"
        '
        'lstMovesSelected
        '
        Me.lstMovesSelected.Location = New System.Drawing.Point(560, 48)
        Me.lstMovesSelected.Name = "lstMovesSelected"
        Me.lstMovesSelected.Size = New System.Drawing.Size(140, 121)
        Me.lstMovesSelected.Sorted = True
        Me.lstMovesSelected.TabIndex = 72
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(560, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 23)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Selected Moves"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(200, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 23)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Selected Pokemon"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbEmerald
        '
        Me.cbEmerald.Location = New System.Drawing.Point(568, 232)
        Me.cbEmerald.Name = "cbEmerald"
        Me.cbEmerald.Size = New System.Drawing.Size(128, 16)
        Me.cbEmerald.TabIndex = 77
        Me.cbEmerald.Text = "Emerald Move Tutor"
        '
        'cbMoveOnly
        '
        Me.cbMoveOnly.Location = New System.Drawing.Point(568, 184)
        Me.cbMoveOnly.Name = "cbMoveOnly"
        Me.cbMoveOnly.Size = New System.Drawing.Size(128, 16)
        Me.cbMoveOnly.TabIndex = 76
        Me.cbMoveOnly.Text = "Only Learned Moves"
        '
        'cbFRLG
        '
        Me.cbFRLG.Location = New System.Drawing.Point(568, 216)
        Me.cbFRLG.Name = "cbFRLG"
        Me.cbFRLG.Size = New System.Drawing.Size(128, 16)
        Me.cbFRLG.TabIndex = 75
        Me.cbFRLG.Text = "FR/LG Move Tutor"
        '
        'cboType2
        '
        Me.cboType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType2.Location = New System.Drawing.Point(136, 208)
        Me.cboType2.Name = "cboType2"
        Me.cboType2.Size = New System.Drawing.Size(120, 21)
        Me.cboType2.TabIndex = 81
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(136, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 23)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Type2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 23)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "Type1"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboType1
        '
        Me.cboType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType1.Location = New System.Drawing.Point(8, 208)
        Me.cboType1.Name = "cboType1"
        Me.cboType1.Size = New System.Drawing.Size(120, 21)
        Me.cboType1.TabIndex = 78
        '
        'cboBreedB
        '
        Me.cboBreedB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreedB.Items.AddRange(New Object() {"Any", "Bug", "Ditto", "Dragon", "Fairy", "Flying", "Ground", "Humanshape", "Indeterminate", "Mineral", "Monster", "None", "Plant", "Water 1", "Water 2", "Water 3"})
        Me.cboBreedB.Location = New System.Drawing.Point(392, 208)
        Me.cboBreedB.Name = "cboBreedB"
        Me.cboBreedB.Size = New System.Drawing.Size(120, 21)
        Me.cboBreedB.TabIndex = 85
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(392, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 23)
        Me.Label12.TabIndex = 84
        Me.Label12.Text = "Breeding B"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(264, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 23)
        Me.Label13.TabIndex = 83
        Me.Label13.Text = "Breeding A"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboBreedA
        '
        Me.cboBreedA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreedA.Items.AddRange(New Object() {"Any", "Bug", "Ditto", "Dragon", "Fairy", "Flying", "Ground", "Humanshape", "Indeterminate", "Mineral", "Monster", "None", "Plant", "Water 1", "Water 2", "Water 3"})
        Me.cboBreedA.Location = New System.Drawing.Point(264, 208)
        Me.cboBreedA.Name = "cboBreedA"
        Me.cboBreedA.Size = New System.Drawing.Size(120, 21)
        Me.cboBreedA.TabIndex = 82
        '
        'cboAbility
        '
        Me.cboAbility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAbility.Location = New System.Drawing.Point(136, 280)
        Me.cboAbility.Name = "cboAbility"
        Me.cboAbility.Size = New System.Drawing.Size(120, 21)
        Me.cboAbility.TabIndex = 89
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(136, 256)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 24)
        Me.Label16.TabIndex = 88
        Me.Label16.Text = "Ability"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboExp
        '
        Me.cboExp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExp.Items.AddRange(New Object() {"Any", "600,000", "800,000", "1,000,000", "1,059,860", "1,250,000", "1,640,000"})
        Me.cboExp.Location = New System.Drawing.Point(8, 280)
        Me.cboExp.Name = "cboExp"
        Me.cboExp.Size = New System.Drawing.Size(120, 21)
        Me.cboExp.TabIndex = 87
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(24, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 24)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "Experience (Level 100)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(264, 240)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(248, 23)
        Me.Label18.TabIndex = 102
        Me.Label18.Text = "Minimum Base Stat"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpDef
        '
        Me.txtSpDef.Location = New System.Drawing.Point(472, 280)
        Me.txtSpDef.Name = "txtSpDef"
        Me.txtSpDef.Size = New System.Drawing.Size(40, 20)
        Me.txtSpDef.TabIndex = 5
        Me.txtSpDef.Text = ""
        Me.txtSpDef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(472, 264)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "SpDef"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpAtt
        '
        Me.txtSpAtt.Location = New System.Drawing.Point(432, 280)
        Me.txtSpAtt.Name = "txtSpAtt"
        Me.txtSpAtt.Size = New System.Drawing.Size(40, 20)
        Me.txtSpAtt.TabIndex = 4
        Me.txtSpAtt.Text = ""
        Me.txtSpAtt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(432, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "SpAtt"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpeed
        '
        Me.txtSpeed.Location = New System.Drawing.Point(392, 280)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(40, 20)
        Me.txtSpeed.TabIndex = 3
        Me.txtSpeed.Text = ""
        Me.txtSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(392, 264)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "Speed"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDef
        '
        Me.txtDef.Location = New System.Drawing.Point(344, 280)
        Me.txtDef.Name = "txtDef"
        Me.txtDef.Size = New System.Drawing.Size(40, 20)
        Me.txtDef.TabIndex = 2
        Me.txtDef.Text = ""
        Me.txtDef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(344, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "Def"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAtt
        '
        Me.txtAtt.Location = New System.Drawing.Point(304, 280)
        Me.txtAtt.Name = "txtAtt"
        Me.txtAtt.Size = New System.Drawing.Size(40, 20)
        Me.txtAtt.TabIndex = 1
        Me.txtAtt.Text = ""
        Me.txtAtt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(304, 264)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "Att"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHP
        '
        Me.txtHP.Location = New System.Drawing.Point(264, 280)
        Me.txtHP.Name = "txtHP"
        Me.txtHP.Size = New System.Drawing.Size(40, 20)
        Me.txtHP.TabIndex = 10
        Me.txtHP.Text = ""
        Me.txtHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(264, 264)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "HP"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(592, 256)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.TabIndex = 104
        Me.cmdRefresh.Text = "&Refresh"
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(552, 280)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(144, 23)
        Me.lblCount.TabIndex = 103
        Me.lblCount.Text = "386 Rows Selected"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvInfo
        '
        Me.lvInfo.BackColor = System.Drawing.Color.Black
        Me.lvInfo.ForeColor = System.Drawing.Color.Yellow
        Me.lvInfo.Location = New System.Drawing.Point(8, 312)
        Me.lvInfo.Name = "lvInfo"
        Me.lvInfo.Size = New System.Drawing.Size(696, 206)
        Me.lvInfo.TabIndex = 105
        Me.lvInfo.View = System.Windows.Forms.View.Details
        '
        'cbGrid
        '
        Me.cbGrid.Location = New System.Drawing.Point(600, 520)
        Me.cbGrid.Name = "cbGrid"
        Me.cbGrid.TabIndex = 106
        Me.cbGrid.Text = "Show Gridlines"
        '
        'cmdPlan
        '
        Me.cmdPlan.Enabled = False
        Me.cmdPlan.Location = New System.Drawing.Point(504, 520)
        Me.cmdPlan.Name = "cmdPlan"
        Me.cmdPlan.TabIndex = 107
        Me.cmdPlan.Text = "&Plan"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(712, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 23)
        Me.Label15.TabIndex = 109
        Me.Label15.Text = "Show Pokemon Between"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstStrong
        '
        Me.lstStrong.CheckOnClick = True
        Me.lstStrong.Location = New System.Drawing.Point(712, 376)
        Me.lstStrong.Name = "lstStrong"
        Me.lstStrong.Size = New System.Drawing.Size(144, 124)
        Me.lstStrong.Sorted = True
        Me.lstStrong.TabIndex = 110
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(744, 512)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 111
        Me.Button1.Text = "&Clear Checks"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbfr4str)
        Me.GroupBox1.Controls.Add(Me.rbfr2weak)
        Me.GroupBox1.Controls.Add(Me.rbfrimm)
        Me.GroupBox1.Controls.Add(Me.rbfr2str)
        Me.GroupBox1.Controls.Add(Me.rbfrnml)
        Me.GroupBox1.Controls.Add(Me.rbfr4weak)
        Me.GroupBox1.Location = New System.Drawing.Point(712, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 120)
        Me.GroupBox1.TabIndex = 112
        Me.GroupBox1.TabStop = False
        '
        'rbfr4str
        '
        Me.rbfr4str.Location = New System.Drawing.Point(8, 80)
        Me.rbfr4str.Name = "rbfr4str"
        Me.rbfr4str.Size = New System.Drawing.Size(104, 16)
        Me.rbfr4str.TabIndex = 5
        Me.rbfr4str.Text = "4x+ Strong"
        '
        'rbfr2weak
        '
        Me.rbfr2weak.Location = New System.Drawing.Point(8, 32)
        Me.rbfr2weak.Name = "rbfr2weak"
        Me.rbfr2weak.Size = New System.Drawing.Size(104, 16)
        Me.rbfr2weak.TabIndex = 4
        Me.rbfr2weak.Text = "2x Weak"
        '
        'rbfrimm
        '
        Me.rbfrimm.Location = New System.Drawing.Point(8, 96)
        Me.rbfrimm.Name = "rbfrimm"
        Me.rbfrimm.Size = New System.Drawing.Size(104, 16)
        Me.rbfrimm.TabIndex = 3
        Me.rbfrimm.Text = "Immune"
        '
        'rbfr2str
        '
        Me.rbfr2str.Checked = True
        Me.rbfr2str.Location = New System.Drawing.Point(8, 64)
        Me.rbfr2str.Name = "rbfr2str"
        Me.rbfr2str.Size = New System.Drawing.Size(104, 16)
        Me.rbfr2str.TabIndex = 2
        Me.rbfr2str.TabStop = True
        Me.rbfr2str.Text = "2x Strong"
        '
        'rbfrnml
        '
        Me.rbfrnml.Location = New System.Drawing.Point(8, 48)
        Me.rbfrnml.Name = "rbfrnml"
        Me.rbfrnml.Size = New System.Drawing.Size(104, 18)
        Me.rbfrnml.TabIndex = 1
        Me.rbfrnml.Text = "Normal"
        '
        'rbfr4weak
        '
        Me.rbfr4weak.Location = New System.Drawing.Point(8, 16)
        Me.rbfr4weak.Name = "rbfr4weak"
        Me.rbfr4weak.Size = New System.Drawing.Size(104, 16)
        Me.rbfr4weak.TabIndex = 0
        Me.rbfr4weak.Text = "4x Weak"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbto4str)
        Me.GroupBox2.Controls.Add(Me.rbto2weak)
        Me.GroupBox2.Controls.Add(Me.rbtoimm)
        Me.GroupBox2.Controls.Add(Me.rbto2str)
        Me.GroupBox2.Controls.Add(Me.rbtonml)
        Me.GroupBox2.Controls.Add(Me.rbto4weak)
        Me.GroupBox2.Location = New System.Drawing.Point(712, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(144, 120)
        Me.GroupBox2.TabIndex = 113
        Me.GroupBox2.TabStop = False
        '
        'rbto4str
        '
        Me.rbto4str.Location = New System.Drawing.Point(8, 80)
        Me.rbto4str.Name = "rbto4str"
        Me.rbto4str.Size = New System.Drawing.Size(104, 16)
        Me.rbto4str.TabIndex = 5
        Me.rbto4str.Text = "4x+ Strong"
        '
        'rbto2weak
        '
        Me.rbto2weak.Location = New System.Drawing.Point(8, 32)
        Me.rbto2weak.Name = "rbto2weak"
        Me.rbto2weak.Size = New System.Drawing.Size(104, 16)
        Me.rbto2weak.TabIndex = 4
        Me.rbto2weak.Text = "2x Weak"
        '
        'rbtoimm
        '
        Me.rbtoimm.Checked = True
        Me.rbtoimm.Location = New System.Drawing.Point(8, 96)
        Me.rbtoimm.Name = "rbtoimm"
        Me.rbtoimm.Size = New System.Drawing.Size(104, 16)
        Me.rbtoimm.TabIndex = 3
        Me.rbtoimm.TabStop = True
        Me.rbtoimm.Text = "Immune"
        '
        'rbto2str
        '
        Me.rbto2str.Location = New System.Drawing.Point(8, 64)
        Me.rbto2str.Name = "rbto2str"
        Me.rbto2str.Size = New System.Drawing.Size(104, 16)
        Me.rbto2str.TabIndex = 2
        Me.rbto2str.Text = "2x Strong"
        '
        'rbtonml
        '
        Me.rbtonml.Location = New System.Drawing.Point(8, 48)
        Me.rbtonml.Name = "rbtonml"
        Me.rbtonml.Size = New System.Drawing.Size(104, 18)
        Me.rbtonml.TabIndex = 1
        Me.rbtonml.Text = "Normal"
        '
        'rbto4weak
        '
        Me.rbto4weak.Location = New System.Drawing.Point(8, 16)
        Me.rbto4weak.Name = "rbto4weak"
        Me.rbto4weak.Size = New System.Drawing.Size(104, 16)
        Me.rbto4weak.TabIndex = 0
        Me.rbto4weak.Text = "4x Weak"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(712, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 23)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = "And"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(712, 344)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 23)
        Me.Label19.TabIndex = 115
        Me.Label19.Text = "Choose Type(s)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbAuto
        '
        Me.cbAuto.Enabled = False
        Me.cbAuto.Location = New System.Drawing.Point(568, 200)
        Me.cbAuto.Name = "cbAuto"
        Me.cbAuto.Size = New System.Drawing.Size(136, 16)
        Me.cbAuto.TabIndex = 116
        Me.cbAuto.Text = "Include Auto/Evolution"
        '
        'AllInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(858, 551)
        Me.Controls.Add(Me.cbAuto)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lstStrong)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmdPlan)
        Me.Controls.Add(Me.cbGrid)
        Me.Controls.Add(Me.lvInfo)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtSpDef)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSpAtt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSpeed)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDef)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAtt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtHP)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cboAbility)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboExp)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboBreedB)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboBreedA)
        Me.Controls.Add(Me.cboType2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboType1)
        Me.Controls.Add(Me.cbEmerald)
        Me.Controls.Add(Me.cbMoveOnly)
        Me.Controls.Add(Me.cbFRLG)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstMovesSelected)
        Me.Controls.Add(Me.cmdDeselectAll2)
        Me.Controls.Add(Me.cmdDeselect2)
        Me.Controls.Add(Me.cmdSelect2)
        Me.Controls.Add(Me.cmdDeselectAll)
        Me.Controls.Add(Me.cmdDeselect)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.lstPokemonSelected)
        Me.Controls.Add(Me.txtMove)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstMoves)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "AllInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search All Info"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboType2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAtt As System.Windows.Forms.TextBox
    Friend WithEvents cboType1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreedB As System.Windows.Forms.ComboBox
    Friend WithEvents txtDef As System.Windows.Forms.TextBox
    Friend WithEvents txtHP As System.Windows.Forms.TextBox
    Friend WithEvents cboBreedA As System.Windows.Forms.ComboBox
    Friend WithEvents cboExp As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lvInfo As System.Windows.Forms.ListView
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents cmdPlan As System.Windows.Forms.Button
    Friend WithEvents txtSpAtt As System.Windows.Forms.TextBox
    Friend WithEvents txtSpDef As System.Windows.Forms.TextBox
    Friend WithEvents cbGrid As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstStrong As System.Windows.Forms.CheckedListBox
    Friend WithEvents rbfrimm As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbfrnml As System.Windows.Forms.RadioButton
    Friend WithEvents rbtoimm As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rbtonml As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboAbility As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbfr2str As System.Windows.Forms.RadioButton
    Friend WithEvents rbfr4weak As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbto2str As System.Windows.Forms.RadioButton
    Friend WithEvents rbto4weak As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbfr2weak As System.Windows.Forms.RadioButton
    Friend WithEvents rbfr4str As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbAuto As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbto4str As System.Windows.Forms.RadioButton
    Friend WithEvents rbto2weak As System.Windows.Forms.RadioButton
End Class
