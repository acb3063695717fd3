<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SelectMoves
    Inherits BaseForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEgg As System.Windows.Forms.RadioButton
    Friend WithEvents rbEvo As System.Windows.Forms.RadioButton
    Friend WithEvents rbEmerald As System.Windows.Forms.RadioButton
    Friend WithEvents rbFRLG As System.Windows.Forms.RadioButton
    Friend WithEvents rbTMHM As System.Windows.Forms.RadioButton
    Friend WithEvents rbLeraned As System.Windows.Forms.RadioButton
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbRS As System.Windows.Forms.RadioButton
    Friend WithEvents txtMove As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstMoves As System.Windows.Forms.ListBox
    Friend WithEvents lstSelected As System.Windows.Forms.ListBox
    Friend WithEvents cmdDeselectAll As System.Windows.Forms.Button
    Friend WithEvents cmdDeselect As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvBasicData As System.Windows.Forms.ListView
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtContestDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRGLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblDeoxys As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbEgg = New System.Windows.Forms.RadioButton
        Me.rbEvo = New System.Windows.Forms.RadioButton
        Me.rbEmerald = New System.Windows.Forms.RadioButton
        Me.rbFRLG = New System.Windows.Forms.RadioButton
        Me.rbTMHM = New System.Windows.Forms.RadioButton
        Me.rbLeraned = New System.Windows.Forms.RadioButton
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.rbRS = New System.Windows.Forms.RadioButton
        Me.txtMove = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstMoves = New System.Windows.Forms.ListBox
        Me.lstSelected = New System.Windows.Forms.ListBox
        Me.cmdDeselectAll = New System.Windows.Forms.Button
        Me.cmdDeselect = New System.Windows.Forms.Button
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvBasicData = New System.Windows.Forms.ListView
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.txtContestDesc = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtRGLevel = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLevel = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblDeoxys = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbEgg)
        Me.GroupBox1.Controls.Add(Me.rbEvo)
        Me.GroupBox1.Controls.Add(Me.rbEmerald)
        Me.GroupBox1.Controls.Add(Me.rbFRLG)
        Me.GroupBox1.Controls.Add(Me.rbTMHM)
        Me.GroupBox1.Controls.Add(Me.rbLeraned)
        Me.GroupBox1.Controls.Add(Me.rbAll)
        Me.GroupBox1.Controls.Add(Me.rbRS)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(432, 72)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Show Moves"
        '
        'rbEgg
        '
        Me.rbEgg.Location = New System.Drawing.Point(320, 16)
        Me.rbEgg.Name = "rbEgg"
        Me.rbEgg.Size = New System.Drawing.Size(101, 24)
        Me.rbEgg.TabIndex = 6
        Me.rbEgg.Text = "Egg Moves"
        '
        'rbEvo
        '
        Me.rbEvo.Location = New System.Drawing.Point(320, 40)
        Me.rbEvo.Name = "rbEvo"
        Me.rbEvo.Size = New System.Drawing.Size(101, 24)
        Me.rbEvo.TabIndex = 5
        Me.rbEvo.Text = "Evolution/Auto"
        '
        'rbEmerald
        '
        Me.rbEmerald.Location = New System.Drawing.Point(216, 40)
        Me.rbEmerald.Name = "rbEmerald"
        Me.rbEmerald.Size = New System.Drawing.Size(101, 24)
        Me.rbEmerald.TabIndex = 4
        Me.rbEmerald.Text = "Emerald Tutor"
        '
        'rbFRLG
        '
        Me.rbFRLG.Location = New System.Drawing.Point(112, 40)
        Me.rbFRLG.Name = "rbFRLG"
        Me.rbFRLG.Size = New System.Drawing.Size(101, 24)
        Me.rbFRLG.TabIndex = 3
        Me.rbFRLG.Text = "FR/LG Tutor"
        '
        'rbTMHM
        '
        Me.rbTMHM.Location = New System.Drawing.Point(216, 16)
        Me.rbTMHM.Name = "rbTMHM"
        Me.rbTMHM.Size = New System.Drawing.Size(101, 24)
        Me.rbTMHM.TabIndex = 2
        Me.rbTMHM.Text = "TMs/HMs"
        '
        'rbLeraned
        '
        Me.rbLeraned.Location = New System.Drawing.Point(112, 16)
        Me.rbLeraned.Name = "rbLeraned"
        Me.rbLeraned.Size = New System.Drawing.Size(101, 24)
        Me.rbLeraned.TabIndex = 1
        Me.rbLeraned.Text = "Learned"
        '
        'rbAll
        '
        Me.rbAll.Location = New System.Drawing.Point(8, 16)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(101, 24)
        Me.rbAll.TabIndex = 0
        Me.rbAll.Text = "All"
        '
        'rbRS
        '
        Me.rbRS.Location = New System.Drawing.Point(8, 40)
        Me.rbRS.Name = "rbRS"
        Me.rbRS.Size = New System.Drawing.Size(101, 24)
        Me.rbRS.TabIndex = 7
        Me.rbRS.Text = "R/S Tutor"
        '
        'txtMove
        '
        Me.txtMove.Location = New System.Drawing.Point(8, 104)
        Me.txtMove.Name = "txtMove"
        Me.txtMove.Size = New System.Drawing.Size(120, 20)
        Me.txtMove.TabIndex = 59
        Me.txtMove.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 23)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Type Move Name Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstMoves
        '
        Me.lstMoves.Location = New System.Drawing.Point(8, 128)
        Me.lstMoves.Name = "lstMoves"
        Me.lstMoves.Size = New System.Drawing.Size(120, 121)
        Me.lstMoves.Sorted = True
        Me.lstMoves.TabIndex = 60
        '
        'lstSelected
        '
        Me.lstSelected.Location = New System.Drawing.Point(320, 128)
        Me.lstSelected.Name = "lstSelected"
        Me.lstSelected.Size = New System.Drawing.Size(120, 121)
        Me.lstSelected.Sorted = True
        Me.lstSelected.TabIndex = 62
        '
        'cmdDeselectAll
        '
        Me.cmdDeselectAll.Location = New System.Drawing.Point(280, 152)
        Me.cmdDeselectAll.Name = "cmdDeselectAll"
        Me.cmdDeselectAll.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselectAll.TabIndex = 65
        Me.cmdDeselectAll.Text = "<<<"
        '
        'cmdDeselect
        '
        Me.cmdDeselect.Location = New System.Drawing.Point(280, 128)
        Me.cmdDeselect.Name = "cmdDeselect"
        Me.cmdDeselect.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselect.TabIndex = 64
        Me.cmdDeselect.Text = "<"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(136, 128)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(32, 23)
        Me.cmdSelect.TabIndex = 63
        Me.cmdSelect.Text = ">"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(320, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Selected Moves"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 320)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(432, 23)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "General Move Information"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvBasicData
        '
        Me.lvBasicData.BackColor = System.Drawing.Color.Black
        Me.lvBasicData.ForeColor = System.Drawing.Color.Yellow
        Me.lvBasicData.Location = New System.Drawing.Point(8, 344)
        Me.lvBasicData.Name = "lvBasicData"
        Me.lvBasicData.Size = New System.Drawing.Size(432, 40)
        Me.lvBasicData.TabIndex = 67
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(112, 536)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabIndex = 69
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Enabled = False
        Me.cmdOK.Location = New System.Drawing.Point(248, 536)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.TabIndex = 70
        Me.cmdOK.Text = "&OK"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(8, 408)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.Size = New System.Drawing.Size(432, 64)
        Me.txtDesc.TabIndex = 71
        Me.txtDesc.Text = ""
        '
        'txtContestDesc
        '
        Me.txtContestDesc.Location = New System.Drawing.Point(8, 496)
        Me.txtContestDesc.Multiline = True
        Me.txtContestDesc.Name = "txtContestDesc"
        Me.txtContestDesc.ReadOnly = True
        Me.txtContestDesc.Size = New System.Drawing.Size(432, 32)
        Me.txtContestDesc.TabIndex = 72
        Me.txtContestDesc.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(432, 23)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Battle Description"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 472)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(432, 23)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Contest Description"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Location = New System.Drawing.Point(176, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(96, 152)
        Me.GroupBox2.TabIndex = 75
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Key"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 23)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "* HM/TM"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 24)
        Me.Label13.TabIndex = 78
        Me.Label13.Text = "*** FR/LG Tutor"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 24)
        Me.Label16.TabIndex = 80
        Me.Label16.Text = "# Emerald Tutor"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 24)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "** Egg Move"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 23)
        Me.Label15.TabIndex = 79
        Me.Label15.Text = "! R/S Tutor"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRGLevel
        '
        Me.txtRGLevel.Location = New System.Drawing.Point(229, 280)
        Me.txtRGLevel.Name = "txtRGLevel"
        Me.txtRGLevel.ReadOnly = True
        Me.txtRGLevel.Size = New System.Drawing.Size(120, 20)
        Me.txtRGLevel.TabIndex = 79
        Me.txtRGLevel.Text = ""
        Me.txtRGLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(229, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 23)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "FR/LG Level"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLevel
        '
        Me.txtLevel.Location = New System.Drawing.Point(93, 280)
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.ReadOnly = True
        Me.txtLevel.Size = New System.Drawing.Size(120, 20)
        Me.txtLevel.TabIndex = 77
        Me.txtLevel.Text = ""
        Me.txtLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(93, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 23)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "R/S Level"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeoxys
        '
        Me.lblDeoxys.BackColor = System.Drawing.Color.Black
        Me.lblDeoxys.ForeColor = System.Drawing.Color.Red
        Me.lblDeoxys.Location = New System.Drawing.Point(73, 304)
        Me.lblDeoxys.Name = "lblDeoxys"
        Me.lblDeoxys.Size = New System.Drawing.Size(296, 16)
        Me.lblDeoxys.TabIndex = 80
        Me.lblDeoxys.Text = "Note: Deoxys learns its moves in its corresponding game."
        '
        'SelectMoves
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(442, 567)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDeoxys)
        Me.Controls.Add(Me.txtRGLevel)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLevel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtContestDesc)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvBasicData)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdDeselectAll)
        Me.Controls.Add(Me.cmdDeselect)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.lstSelected)
        Me.Controls.Add(Me.txtMove)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstMoves)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "SelectMoves"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Moves"
        Me.TransparencyKey = System.Drawing.Color.Empty
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
