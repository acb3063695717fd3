Partial Class HMTM
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtContestDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvBasicData As System.Windows.Forms.ListView
    Friend WithEvents txtMove As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstMoves As System.Windows.Forms.ListBox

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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtContestDesc = New System.Windows.Forms.TextBox
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvBasicData = New System.Windows.Forms.ListView
        Me.txtMove = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstMoves = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(136, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(432, 23)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "Contest Description"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(136, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(432, 23)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "Battle Description"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtContestDesc
        '
        Me.txtContestDesc.Location = New System.Drawing.Point(136, 160)
        Me.txtContestDesc.Multiline = True
        Me.txtContestDesc.Name = "txtContestDesc"
        Me.txtContestDesc.ReadOnly = True
        Me.txtContestDesc.Size = New System.Drawing.Size(432, 48)
        Me.txtContestDesc.TabIndex = 90
        Me.txtContestDesc.Text = ""
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(136, 88)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.Size = New System.Drawing.Size(432, 48)
        Me.txtDesc.TabIndex = 89
        Me.txtDesc.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(136, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(432, 23)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "General Move Information"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvBasicData
        '
        Me.lvBasicData.BackColor = System.Drawing.Color.Black
        Me.lvBasicData.ForeColor = System.Drawing.Color.Yellow
        Me.lvBasicData.Location = New System.Drawing.Point(136, 24)
        Me.lvBasicData.Name = "lvBasicData"
        Me.lvBasicData.Size = New System.Drawing.Size(432, 40)
        Me.lvBasicData.TabIndex = 87
        '
        'txtMove
        '
        Me.txtMove.Location = New System.Drawing.Point(8, 24)
        Me.txtMove.Name = "txtMove"
        Me.txtMove.Size = New System.Drawing.Size(120, 20)
        Me.txtMove.TabIndex = 84
        Me.txtMove.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 23)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Type HM/TM Name Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstMoves
        '
        Me.lstMoves.Location = New System.Drawing.Point(8, 48)
        Me.lstMoves.Name = "lstMoves"
        Me.lstMoves.Size = New System.Drawing.Size(120, 225)
        Me.lstMoves.Sorted = True
        Me.lstMoves.TabIndex = 85
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(136, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(432, 23)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "Location"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(136, 232)
        Me.txtLocation.Multiline = True
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(432, 40)
        Me.txtLocation.TabIndex = 93
        Me.txtLocation.Text = ""
        '
        'HMTM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 285)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtContestDesc)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvBasicData)
        Me.Controls.Add(Me.txtMove)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstMoves)
        Me.Name = "HMTM"
        Me.Text = "HMs/TMs"
        Me.ResumeLayout(False)

    End Sub
End Class
