Partial Class Readme
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents txtReadme As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtReadme = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtReadme
        '
        Me.txtReadme.Location = New System.Drawing.Point(8, 0)
        Me.txtReadme.Multiline = True
        Me.txtReadme.Name = "txtReadme"
        Me.txtReadme.ReadOnly = True
        Me.txtReadme.Size = New System.Drawing.Size(576, 352)
        Me.txtReadme.TabIndex = 0
        Me.txtReadme.Text = ""
        '
        'Readme
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 357)
        Me.Controls.Add(Me.txtReadme)
        Me.Name = "Readme"
        Me.Text = "Readme"
        Me.ResumeLayout(False)

    End Sub

End Class
