<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SecretBaseAvatar
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboGender As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCompute As System.Windows.Forms.Button
    Friend WithEvents txtSecretBase As System.Windows.Forms.TextBox
    Friend WithEvents txtUnionRoom As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboGender = New System.Windows.Forms.ComboBox
        Me.cmdCompute = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSecretBase = New System.Windows.Forms.TextBox
        Me.txtUnionRoom = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(8, 24)
        Me.txtID.MaxLength = 6
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(120, 20)
        Me.txtID.TabIndex = 7
        Me.txtID.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 23)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Trainer ID"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(152, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Gender"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboGender
        '
        Me.cboGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cboGender.Location = New System.Drawing.Point(152, 24)
        Me.cboGender.Name = "cboGender"
        Me.cboGender.Size = New System.Drawing.Size(120, 21)
        Me.cboGender.TabIndex = 9
        '
        'cmdCompute
        '
        Me.cmdCompute.Location = New System.Drawing.Point(103, 120)
        Me.cmdCompute.Name = "cmdCompute"
        Me.cmdCompute.TabIndex = 13
        Me.cmdCompute.Text = "&Compute"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(152, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Union Room Avatar"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Secret Base Avatar"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSecretBase
        '
        Me.txtSecretBase.Location = New System.Drawing.Point(8, 80)
        Me.txtSecretBase.Name = "txtSecretBase"
        Me.txtSecretBase.ReadOnly = True
        Me.txtSecretBase.Size = New System.Drawing.Size(120, 20)
        Me.txtSecretBase.TabIndex = 14
        Me.txtSecretBase.Text = ""
        '
        'txtUnionRoom
        '
        Me.txtUnionRoom.Location = New System.Drawing.Point(152, 80)
        Me.txtUnionRoom.Name = "txtUnionRoom"
        Me.txtUnionRoom.ReadOnly = True
        Me.txtUnionRoom.Size = New System.Drawing.Size(120, 20)
        Me.txtUnionRoom.TabIndex = 15
        Me.txtUnionRoom.Text = ""
        '
        'SecretBaseAvatar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 157)
        Me.Controls.Add(Me.txtUnionRoom)
        Me.Controls.Add(Me.txtSecretBase)
        Me.Controls.Add(Me.cmdCompute)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboGender)
        Me.Name = "SecretBaseAvatar"
        Me.Text = "Secret Base/Union Avatar"
        Me.ResumeLayout(False)

    End Sub

End Class
