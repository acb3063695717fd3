Partial Class YourPokemon
    Inherits BaseForm

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvData As System.Windows.Forms.ListView
    Friend WithEvents lvMoves As System.Windows.Forms.ListView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdTrack As System.Windows.Forms.Button
    Friend WithEvents cmdSetIV As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvStats As System.Windows.Forms.ListView
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lvData = New System.Windows.Forms.ListView()
        Me.lvMoves = New System.Windows.Forms.ListView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdTrack = New System.Windows.Forms.Button()
        Me.cmdSetIV = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvStats = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(544, 23)
        Me.Label3.TabIndex = 70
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
        Me.lvData.Size = New System.Drawing.Size(544, 128)
        Me.lvData.TabIndex = 69
        '
        'lvMoves
        '
        Me.lvMoves.BackColor = System.Drawing.Color.Black
        Me.lvMoves.ForeColor = System.Drawing.Color.Yellow
        Me.lvMoves.Location = New System.Drawing.Point(8, 176)
        Me.lvMoves.MultiSelect = False
        Me.lvMoves.Name = "lvMoves"
        Me.lvMoves.Size = New System.Drawing.Size(544, 40)
        Me.lvMoves.TabIndex = 79
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(546, 23)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Selected Pokemon's Moves"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEdit
        '
        Me.cmdEdit.Enabled = False
        Me.cmdEdit.Location = New System.Drawing.Point(316, 368)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.TabIndex = 81
        Me.cmdEdit.Text = "&Edit"
        '
        'cmdDelete
        '
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Location = New System.Drawing.Point(470, 368)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.TabIndex = 82
        Me.cmdDelete.Text = "&Delete"
        '
        'cmdTrack
        '
        Me.cmdTrack.Enabled = False
        Me.cmdTrack.Location = New System.Drawing.Point(162, 368)
        Me.cmdTrack.Name = "cmdTrack"
        Me.cmdTrack.TabIndex = 83
        Me.cmdTrack.Text = "&Track EVs"
        '
        'cmdSetIV
        '
        Me.cmdSetIV.Enabled = False
        Me.cmdSetIV.Location = New System.Drawing.Point(8, 368)
        Me.cmdSetIV.Name = "cmdSetIV"
        Me.cmdSetIV.TabIndex = 84
        Me.cmdSetIV.Text = "&Set IVs"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(544, 23)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "Comments"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(8, 304)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ReadOnly = True
        Me.txtComments.Size = New System.Drawing.Size(544, 56)
        Me.txtComments.TabIndex = 86
        Me.txtComments.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(546, 23)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Selected Pokemon's Stats"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvStats
        '
        Me.lvStats.BackColor = System.Drawing.Color.Black
        Me.lvStats.ForeColor = System.Drawing.Color.Yellow
        Me.lvStats.Location = New System.Drawing.Point(8, 240)
        Me.lvStats.MultiSelect = False
        Me.lvStats.Name = "lvStats"
        Me.lvStats.Size = New System.Drawing.Size(544, 40)
        Me.lvStats.TabIndex = 88
        '
        'YourPokemon
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 405)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lvStats)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.cmdSetIV)
        Me.Controls.Add(Me.cmdTrack)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lvMoves)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvData)
        Me.Name = "YourPokemon"
        Me.Text = "Your Pokemon"
        Me.ResumeLayout(False)

    End Sub

End Class
