Partial Public Class Items
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRS As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
#Region " Windows Form Designer generated code "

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstItems = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFL = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRS = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(8, 24)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(120, 20)
        Me.txtItem.TabIndex = 62
        Me.txtItem.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Type Item Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstItems
        '
        Me.lstItems.Location = New System.Drawing.Point(8, 48)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(120, 160)
        Me.lstItems.Sorted = True
        Me.lstItems.TabIndex = 63
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(136, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(376, 23)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "FR/LG Location"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFL
        '
        Me.txtFL.Location = New System.Drawing.Point(136, 168)
        Me.txtFL.Multiline = True
        Me.txtFL.Name = "txtFL"
        Me.txtFL.ReadOnly = True
        Me.txtFL.Size = New System.Drawing.Size(376, 40)
        Me.txtFL.TabIndex = 69
        Me.txtFL.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(136, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(376, 23)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "R/S Location"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRS
        '
        Me.txtRS.Location = New System.Drawing.Point(136, 104)
        Me.txtRS.Multiline = True
        Me.txtRS.Name = "txtRS"
        Me.txtRS.ReadOnly = True
        Me.txtRS.Size = New System.Drawing.Size(376, 40)
        Me.txtRS.TabIndex = 67
        Me.txtRS.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(136, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(376, 23)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Description"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(136, 24)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.Size = New System.Drawing.Size(376, 56)
        Me.txtDesc.TabIndex = 65
        Me.txtDesc.Text = ""
        '
        'Items
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 221)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstItems)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Items"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Items"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
