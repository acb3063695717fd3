<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Scores
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvScores As System.Windows.Forms.ListView

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvScores = New System.Windows.Forms.ListView
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(391, 23)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "All Scores"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvScores
        '
        Me.lvScores.BackColor = System.Drawing.Color.Black
        Me.lvScores.ForeColor = System.Drawing.Color.Yellow
        Me.lvScores.Location = New System.Drawing.Point(8, 24)
        Me.lvScores.Name = "lvScores"
        Me.lvScores.Size = New System.Drawing.Size(391, 192)
        Me.lvScores.TabIndex = 22
        '
        'Scores
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 221)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvScores)
        Me.Name = "Scores"
        Me.Text = "Scores"
        Me.ResumeLayout(False)

    End Sub

End Class
