<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PokemonEV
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

    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvStats As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSpeed As System.Windows.Forms.Button
    Friend WithEvents cmdSpD As System.Windows.Forms.Button
    Friend WithEvents cmdSpA As System.Windows.Forms.Button
    Friend WithEvents cmdDef As System.Windows.Forms.Button
    Friend WithEvents cmdAtt As System.Windows.Forms.Button
    Friend WithEvents cmdHP As System.Windows.Forms.Button
    Friend WithEvents txtBest As System.Windows.Forms.TextBox
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lvStats = New System.Windows.Forms.ListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSpeed = New System.Windows.Forms.Button
        Me.cmdSpD = New System.Windows.Forms.Button
        Me.cmdSpA = New System.Windows.Forms.Button
        Me.cmdDef = New System.Windows.Forms.Button
        Me.cmdAtt = New System.Windows.Forms.Button
        Me.cmdHP = New System.Windows.Forms.Button
        Me.txtBest = New System.Windows.Forms.TextBox
        Me.cmdFind = New System.Windows.Forms.Button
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
        Me.lblTypeName.Text = "Type Pokemon Name Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(160, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(313, 23)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Pokemon EV Worth"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvStats
        '
        Me.lvStats.BackColor = System.Drawing.Color.Black
        Me.lvStats.ForeColor = System.Drawing.Color.Yellow
        Me.lvStats.Location = New System.Drawing.Point(160, 24)
        Me.lvStats.Name = "lvStats"
        Me.lvStats.Size = New System.Drawing.Size(313, 40)
        Me.lvStats.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(480, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Best EV Locations for"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSpeed
        '
        Me.cmdSpeed.Location = New System.Drawing.Point(496, 136)
        Me.cmdSpeed.Name = "cmdSpeed"
        Me.cmdSpeed.TabIndex = 59
        Me.cmdSpeed.Text = "Speed"
        '
        'cmdSpD
        '
        Me.cmdSpD.Location = New System.Drawing.Point(496, 184)
        Me.cmdSpD.Name = "cmdSpD"
        Me.cmdSpD.TabIndex = 58
        Me.cmdSpD.Text = "Special D"
        '
        'cmdSpA
        '
        Me.cmdSpA.Location = New System.Drawing.Point(496, 160)
        Me.cmdSpA.Name = "cmdSpA"
        Me.cmdSpA.TabIndex = 57
        Me.cmdSpA.Text = "Special A"
        '
        'cmdDef
        '
        Me.cmdDef.Location = New System.Drawing.Point(496, 112)
        Me.cmdDef.Name = "cmdDef"
        Me.cmdDef.TabIndex = 56
        Me.cmdDef.Text = "Defense"
        '
        'cmdAtt
        '
        Me.cmdAtt.Location = New System.Drawing.Point(496, 88)
        Me.cmdAtt.Name = "cmdAtt"
        Me.cmdAtt.TabIndex = 55
        Me.cmdAtt.Text = "Attack"
        '
        'cmdHP
        '
        Me.cmdHP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHP.Location = New System.Drawing.Point(496, 64)
        Me.cmdHP.Name = "cmdHP"
        Me.cmdHP.TabIndex = 54
        Me.cmdHP.Text = "HP"
        '
        'txtBest
        '
        Me.txtBest.Location = New System.Drawing.Point(160, 72)
        Me.txtBest.Multiline = True
        Me.txtBest.Name = "txtBest"
        Me.txtBest.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBest.Size = New System.Drawing.Size(312, 136)
        Me.txtBest.TabIndex = 60
        Me.txtBest.Text = ""
        '
        'cmdFind
        '
        Me.cmdFind.Enabled = False
        Me.cmdFind.Location = New System.Drawing.Point(496, 8)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.TabIndex = 61
        Me.cmdFind.Text = "&Find"
        '
        'PokemonEV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(602, 215)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.txtBest)
        Me.Controls.Add(Me.cmdSpeed)
        Me.Controls.Add(Me.cmdSpD)
        Me.Controls.Add(Me.cmdSpA)
        Me.Controls.Add(Me.cmdDef)
        Me.Controls.Add(Me.cmdAtt)
        Me.Controls.Add(Me.cmdHP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lvStats)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PokemonEV"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pokemon EV"
        Me.ResumeLayout(False)

    End Sub

End Class
