Partial Class StrWeakChart
    Inherits BaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents lstNormal As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstImmune As System.Windows.Forms.ListBox
    Friend WithEvents lst4xS As System.Windows.Forms.ListBox
    Friend WithEvents lst2xS As System.Windows.Forms.ListBox
    Friend WithEvents lst2xW As System.Windows.Forms.ListBox
    Friend WithEvents lst4xW As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lst8xS As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtChooseName = New System.Windows.Forms.TextBox()
        Me.lstPokemon = New System.Windows.Forms.ListBox()
        Me.lblTypeName = New System.Windows.Forms.Label()
        Me.lstNormal = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstImmune = New System.Windows.Forms.ListBox()
        Me.lst4xS = New System.Windows.Forms.ListBox()
        Me.lst2xS = New System.Windows.Forms.ListBox()
        Me.lst2xW = New System.Windows.Forms.ListBox()
        Me.lst4xW = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lst8xS = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtChooseName
        '
        Me.txtChooseName.Location = New System.Drawing.Point(8, 24)
        Me.txtChooseName.Name = "txtChooseName"
        Me.txtChooseName.Size = New System.Drawing.Size(144, 20)
        Me.txtChooseName.TabIndex = 14
        Me.txtChooseName.Text = ""
        '
        'lstPokemon
        '
        Me.lstPokemon.Location = New System.Drawing.Point(8, 48)
        Me.lstPokemon.Name = "lstPokemon"
        Me.lstPokemon.Size = New System.Drawing.Size(144, 147)
        Me.lstPokemon.TabIndex = 15
        '
        'lblTypeName
        '
        Me.lblTypeName.Location = New System.Drawing.Point(8, 0)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(144, 23)
        Me.lblTypeName.TabIndex = 16
        Me.lblTypeName.Text = "Type Pokemon Name Here"
        Me.lblTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstNormal
        '
        Me.lstNormal.Location = New System.Drawing.Point(368, 24)
        Me.lstNormal.Name = "lstNormal"
        Me.lstNormal.Size = New System.Drawing.Size(96, 69)
        Me.lstNormal.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(368, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 23)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Normal"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstImmune
        '
        Me.lstImmune.Location = New System.Drawing.Point(472, 84)
        Me.lstImmune.Name = "lstImmune"
        Me.lstImmune.Size = New System.Drawing.Size(96, 69)
        Me.lstImmune.TabIndex = 39
        '
        'lst4xS
        '
        Me.lst4xS.Location = New System.Drawing.Point(264, 128)
        Me.lst4xS.Name = "lst4xS"
        Me.lst4xS.Size = New System.Drawing.Size(96, 69)
        Me.lst4xS.TabIndex = 38
        '
        'lst2xS
        '
        Me.lst2xS.Location = New System.Drawing.Point(160, 128)
        Me.lst2xS.Name = "lst2xS"
        Me.lst2xS.Size = New System.Drawing.Size(96, 69)
        Me.lst2xS.TabIndex = 37
        '
        'lst2xW
        '
        Me.lst2xW.Location = New System.Drawing.Point(264, 24)
        Me.lst2xW.Name = "lst2xW"
        Me.lst2xW.Size = New System.Drawing.Size(96, 69)
        Me.lst2xW.TabIndex = 36
        '
        'lst4xW
        '
        Me.lst4xW.Location = New System.Drawing.Point(160, 24)
        Me.lst4xW.Name = "lst4xW"
        Me.lst4xW.Size = New System.Drawing.Size(96, 69)
        Me.lst4xW.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(472, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 23)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Immune"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(264, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 23)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "4x Strong"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 23)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "2x Strong"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(272, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 23)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "2x Weak"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(160, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 23)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "4x Weak"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lst8xS
        '
        Me.lst8xS.Location = New System.Drawing.Point(368, 128)
        Me.lst8xS.Name = "lst8xS"
        Me.lst8xS.Size = New System.Drawing.Size(96, 69)
        Me.lst8xS.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(368, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 23)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "8x Strong"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StrWeakChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(578, 213)
        Me.Controls.Add(Me.lst8xS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstNormal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstImmune)
        Me.Controls.Add(Me.lst4xS)
        Me.Controls.Add(Me.lst2xS)
        Me.Controls.Add(Me.lst2xW)
        Me.Controls.Add(Me.lst4xW)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "StrWeakChart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Strength/Weakness Chart"
        Me.ResumeLayout(False)

    End Sub

End Class
