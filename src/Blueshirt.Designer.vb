<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Blueshirt
    Inherits Pokemon2._0.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtBlue As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtBlue = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtBlue
        '
        Me.txtBlue.Location = New System.Drawing.Point(0, 0)
        Me.txtBlue.Multiline = True
        Me.txtBlue.Name = "txtBlue"
        Me.txtBlue.ReadOnly = True
        Me.txtBlue.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBlue.Size = New System.Drawing.Size(520, 256)
        Me.txtBlue.TabIndex = 31
        Me.txtBlue.Text = ""
        '
        'Blueshirt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 253)
        Me.Controls.Add(Me.txtBlue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Blueshirt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Blueshirt Suggests"
        Me.ResumeLayout(False)

    End Sub

End Class
