Partial Class Analyzer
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lvMoves As System.Windows.Forms.ListView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvData As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvSelected As System.Windows.Forms.ListView
    Friend WithEvents cmdDeselectAll As System.Windows.Forms.Button
    Friend WithEvents cmdDeselect As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents lst8xS As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstNormal As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstImmune As System.Windows.Forms.ListBox
    Friend WithEvents lst4xS As System.Windows.Forms.ListBox
    Friend WithEvents lst2xS As System.Windows.Forms.ListBox
    Friend WithEvents lst2xW As System.Windows.Forms.ListBox
    Friend WithEvents lst4xW As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbEffect As System.Windows.Forms.CheckBox
    Friend WithEvents cbMove As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAnalyze As System.Windows.Forms.Button
    Friend WithEvents cbComments As System.Windows.Forms.CheckBox
    Friend WithEvents cbTypeName As System.Windows.Forms.CheckBox
    Friend WithEvents cbEV As System.Windows.Forms.CheckBox
    Friend WithEvents txtAnalysis As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lvMoves = New System.Windows.Forms.ListView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lvData = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvSelected = New System.Windows.Forms.ListView()
        Me.cmdDeselectAll = New System.Windows.Forms.Button()
        Me.cmdDeselect = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.lst8xS = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstNormal = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstImmune = New System.Windows.Forms.ListBox()
        Me.lst4xS = New System.Windows.Forms.ListBox()
        Me.lst2xS = New System.Windows.Forms.ListBox()
        Me.lst2xW = New System.Windows.Forms.ListBox()
        Me.lst4xW = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAnalysis = New System.Windows.Forms.TextBox()
        Me.cbEffect = New System.Windows.Forms.CheckBox()
        Me.cbMove = New System.Windows.Forms.CheckBox()
        Me.cbComments = New System.Windows.Forms.CheckBox()
        Me.cmdAnalyze = New System.Windows.Forms.Button()
        Me.cbTypeName = New System.Windows.Forms.CheckBox()
        Me.cbEV = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(672, 23)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Selected Pokemon's Moves"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvMoves
        '
        Me.lvMoves.BackColor = System.Drawing.Color.Black
        Me.lvMoves.ForeColor = System.Drawing.Color.Yellow
        Me.lvMoves.Location = New System.Drawing.Point(8, 176)
        Me.lvMoves.MultiSelect = False
        Me.lvMoves.Name = "lvMoves"
        Me.lvMoves.Size = New System.Drawing.Size(672, 40)
        Me.lvMoves.TabIndex = 83
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 23)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Your Pokemon"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvData
        '
        Me.lvData.BackColor = System.Drawing.Color.Black
        Me.lvData.ForeColor = System.Drawing.Color.Yellow
        Me.lvData.Location = New System.Drawing.Point(8, 24)
        Me.lvData.MultiSelect = False
        Me.lvData.Name = "lvData"
        Me.lvData.Size = New System.Drawing.Size(312, 128)
        Me.lvData.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvData.TabIndex = 81
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(368, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 23)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Selected Pokemon"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvSelected
        '
        Me.lvSelected.BackColor = System.Drawing.Color.Black
        Me.lvSelected.ForeColor = System.Drawing.Color.Yellow
        Me.lvSelected.Location = New System.Drawing.Point(368, 24)
        Me.lvSelected.MultiSelect = False
        Me.lvSelected.Name = "lvSelected"
        Me.lvSelected.Size = New System.Drawing.Size(312, 128)
        Me.lvSelected.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvSelected.TabIndex = 85
        '
        'cmdDeselectAll
        '
        Me.cmdDeselectAll.Location = New System.Drawing.Point(328, 120)
        Me.cmdDeselectAll.Name = "cmdDeselectAll"
        Me.cmdDeselectAll.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselectAll.TabIndex = 89
        Me.cmdDeselectAll.Text = "<<<"
        '
        'cmdDeselect
        '
        Me.cmdDeselect.Location = New System.Drawing.Point(328, 76)
        Me.cmdDeselect.Name = "cmdDeselect"
        Me.cmdDeselect.Size = New System.Drawing.Size(32, 23)
        Me.cmdDeselect.TabIndex = 88
        Me.cmdDeselect.Text = "<"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(328, 32)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(32, 23)
        Me.cmdSelect.TabIndex = 87
        Me.cmdSelect.Text = ">"
        '
        'lst8xS
        '
        Me.lst8xS.Location = New System.Drawing.Point(488, 240)
        Me.lst8xS.Name = "lst8xS"
        Me.lst8xS.Size = New System.Drawing.Size(96, 69)
        Me.lst8xS.TabIndex = 103
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(488, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 23)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "8x Strong"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstNormal
        '
        Me.lstNormal.Location = New System.Drawing.Point(200, 240)
        Me.lstNormal.Name = "lstNormal"
        Me.lstNormal.Size = New System.Drawing.Size(96, 69)
        Me.lstNormal.TabIndex = 101
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(200, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 23)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Normal"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstImmune
        '
        Me.lstImmune.Location = New System.Drawing.Point(584, 240)
        Me.lstImmune.Name = "lstImmune"
        Me.lstImmune.Size = New System.Drawing.Size(96, 69)
        Me.lstImmune.TabIndex = 99
        '
        'lst4xS
        '
        Me.lst4xS.Location = New System.Drawing.Point(392, 240)
        Me.lst4xS.Name = "lst4xS"
        Me.lst4xS.Size = New System.Drawing.Size(96, 69)
        Me.lst4xS.TabIndex = 98
        '
        'lst2xS
        '
        Me.lst2xS.Location = New System.Drawing.Point(296, 240)
        Me.lst2xS.Name = "lst2xS"
        Me.lst2xS.Size = New System.Drawing.Size(96, 69)
        Me.lst2xS.TabIndex = 97
        '
        'lst2xW
        '
        Me.lst2xW.Location = New System.Drawing.Point(104, 240)
        Me.lst2xW.Name = "lst2xW"
        Me.lst2xW.Size = New System.Drawing.Size(96, 69)
        Me.lst2xW.TabIndex = 96
        '
        'lst4xW
        '
        Me.lst4xW.Location = New System.Drawing.Point(8, 240)
        Me.lst4xW.Name = "lst4xW"
        Me.lst4xW.Size = New System.Drawing.Size(96, 69)
        Me.lst4xW.TabIndex = 95
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(584, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 23)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "Immune"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(392, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 23)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "4x Strong"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(296, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 23)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "2x Strong"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(104, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 23)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "2x Weak"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 23)
        Me.Label10.TabIndex = 90
        Me.Label10.Text = "4x Weak"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 320)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 23)
        Me.Label12.TabIndex = 105
        Me.Label12.Text = "Do not include:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAnalysis
        '
        Me.txtAnalysis.Location = New System.Drawing.Point(8, 352)
        Me.txtAnalysis.Multiline = True
        Me.txtAnalysis.Name = "txtAnalysis"
        Me.txtAnalysis.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAnalysis.Size = New System.Drawing.Size(672, 224)
        Me.txtAnalysis.TabIndex = 104
        Me.txtAnalysis.Text = ""
        '
        'cbEffect
        '
        Me.cbEffect.Location = New System.Drawing.Point(200, 320)
        Me.cbEffect.Name = "cbEffect"
        Me.cbEffect.Size = New System.Drawing.Size(128, 24)
        Me.cbEffect.TabIndex = 107
        Me.cbEffect.Text = "Effective Vs Analysis"
        '
        'cbMove
        '
        Me.cbMove.Location = New System.Drawing.Point(96, 320)
        Me.cbMove.Name = "cbMove"
        Me.cbMove.TabIndex = 106
        Me.cbMove.Text = "Move Analysis"
        '
        'cbComments
        '
        Me.cbComments.Location = New System.Drawing.Point(336, 320)
        Me.cbComments.Name = "cbComments"
        Me.cbComments.Size = New System.Drawing.Size(80, 24)
        Me.cbComments.TabIndex = 108
        Me.cbComments.Text = "Comments"
        '
        'cmdAnalyze
        '
        Me.cmdAnalyze.Location = New System.Drawing.Point(600, 320)
        Me.cmdAnalyze.Name = "cmdAnalyze"
        Me.cmdAnalyze.TabIndex = 109
        Me.cmdAnalyze.Text = "&Analyze"
        '
        'cbTypeName
        '
        Me.cbTypeName.Location = New System.Drawing.Point(424, 320)
        Me.cbTypeName.Name = "cbTypeName"
        Me.cbTypeName.Size = New System.Drawing.Size(88, 24)
        Me.cbTypeName.TabIndex = 110
        Me.cbTypeName.Text = "Type/Name"
        '
        'cbEV
        '
        Me.cbEV.Location = New System.Drawing.Point(520, 320)
        Me.cbEV.Name = "cbEV"
        Me.cbEV.Size = New System.Drawing.Size(72, 24)
        Me.cbEV.TabIndex = 111
        Me.cbEV.Text = "EVs"
        '
        'Analyzer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(688, 581)
        Me.Controls.Add(Me.cbEV)
        Me.Controls.Add(Me.cbTypeName)
        Me.Controls.Add(Me.cmdAnalyze)
        Me.Controls.Add(Me.cbComments)
        Me.Controls.Add(Me.cbEffect)
        Me.Controls.Add(Me.cbMove)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtAnalysis)
        Me.Controls.Add(Me.lst8xS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstNormal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstImmune)
        Me.Controls.Add(Me.lst4xS)
        Me.Controls.Add(Me.lst2xS)
        Me.Controls.Add(Me.lst2xW)
        Me.Controls.Add(Me.lst4xW)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmdDeselectAll)
        Me.Controls.Add(Me.cmdDeselect)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lvSelected)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lvMoves)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvData)
        Me.Name = "Analyzer"
        Me.Text = "Pokemon Analyzer"
        Me.ResumeLayout(False)

    End Sub

End Class
