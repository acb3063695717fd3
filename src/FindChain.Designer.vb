<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindChain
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
    Friend WithEvents txtChain As System.Windows.Forms.TextBox
    Friend WithEvents cbSmeargle As System.Windows.Forms.CheckBox
    Friend WithEvents cmdFind As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtChain = New System.Windows.Forms.TextBox
        Me.cbSmeargle = New System.Windows.Forms.CheckBox
        Me.cmdFind = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtChain
        '
        Me.txtChain.Location = New System.Drawing.Point(0, 0)
        Me.txtChain.Multiline = True
        Me.txtChain.Name = "txtChain"
        Me.txtChain.ReadOnly = True
        Me.txtChain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChain.Size = New System.Drawing.Size(555, 256)
        Me.txtChain.TabIndex = 32
        Me.txtChain.Text = ""
        '
        'cbSmeargle
        '
        Me.cbSmeargle.Checked = True
        Me.cbSmeargle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSmeargle.Location = New System.Drawing.Point(320, 264)
        Me.cbSmeargle.Name = "cbSmeargle"
        Me.cbSmeargle.Size = New System.Drawing.Size(144, 24)
        Me.cbSmeargle.TabIndex = 33
        Me.cbSmeargle.Text = "Include Smeargle"
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(472, 264)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.TabIndex = 34
        Me.cmdFind.Text = "&Find Chain"
        '
        'FindChain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(554, 295)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.cbSmeargle)
        Me.Controls.Add(Me.txtChain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FindChain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find Chain"
        Me.ResumeLayout(False)

    End Sub

End Class
