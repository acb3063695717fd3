Partial Public Class Change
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents rbGolden As System.Windows.Forms.RadioButton
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents rbAquaMagma As System.Windows.Forms.RadioButton
    Friend WithEvents cmdPlay As System.Windows.Forms.Button
    Friend WithEvents rbRival As System.Windows.Forms.RadioButton
    Friend WithEvents rbPokeMain As System.Windows.Forms.RadioButton
    Friend WithEvents rbMain As System.Windows.Forms.RadioButton
    Friend WithEvents rbOther As System.Windows.Forms.RadioButton
    Friend WithEvents lstMusic As System.Windows.Forms.ListBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents openFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cbPlayer As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rbGolden = New System.Windows.Forms.RadioButton
        Me.cmdClose = New System.Windows.Forms.Button
        Me.rbAquaMagma = New System.Windows.Forms.RadioButton
        Me.cmdPlay = New System.Windows.Forms.Button
        Me.rbRival = New System.Windows.Forms.RadioButton
        Me.rbPokeMain = New System.Windows.Forms.RadioButton
        Me.rbMain = New System.Windows.Forms.RadioButton
        Me.rbOther = New System.Windows.Forms.RadioButton
        Me.lstMusic = New System.Windows.Forms.ListBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.openFile = New System.Windows.Forms.OpenFileDialog
        Me.lblCount = New System.Windows.Forms.Label
        Me.cbPlayer = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'rbGolden
        '
        Me.rbGolden.Location = New System.Drawing.Point(8, 96)
        Me.rbGolden.Name = "rbGolden"
        Me.rbGolden.TabIndex = 13
        Me.rbGolden.Text = "Goldenrod"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(360, 56)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "&Close"
        '
        'rbAquaMagma
        '
        Me.rbAquaMagma.Location = New System.Drawing.Point(8, 48)
        Me.rbAquaMagma.Name = "rbAquaMagma"
        Me.rbAquaMagma.Size = New System.Drawing.Size(160, 24)
        Me.rbAquaMagma.TabIndex = 11
        Me.rbAquaMagma.Text = "Team Aqua/Magma Battle"
        '
        'cmdPlay
        '
        Me.cmdPlay.Location = New System.Drawing.Point(360, 16)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.TabIndex = 10
        Me.cmdPlay.Text = "&Play"
        '
        'rbRival
        '
        Me.rbRival.Location = New System.Drawing.Point(8, 72)
        Me.rbRival.Name = "rbRival"
        Me.rbRival.TabIndex = 9
        Me.rbRival.Text = "Rival Battle"
        '
        'rbPokeMain
        '
        Me.rbPokeMain.Location = New System.Drawing.Point(8, 24)
        Me.rbPokeMain.Name = "rbPokeMain"
        Me.rbPokeMain.TabIndex = 8
        Me.rbPokeMain.Text = "Pokemon Main"
        '
        'rbMain
        '
        Me.rbMain.Location = New System.Drawing.Point(8, 0)
        Me.rbMain.Name = "rbMain"
        Me.rbMain.TabIndex = 7
        Me.rbMain.Text = "Main"
        '
        'rbOther
        '
        Me.rbOther.Location = New System.Drawing.Point(8, 120)
        Me.rbOther.Name = "rbOther"
        Me.rbOther.TabIndex = 14
        '
        'lstMusic
        '
        Me.lstMusic.Location = New System.Drawing.Point(24, 120)
        Me.lstMusic.Name = "lstMusic"
        Me.lstMusic.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstMusic.Size = New System.Drawing.Size(416, 134)
        Me.lstMusic.Sorted = True
        Me.lstMusic.TabIndex = 15
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(196, 256)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(24, 23)
        Me.cmdAdd.TabIndex = 16
        Me.cmdAdd.Text = "+"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(228, 256)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(24, 23)
        Me.cmdDelete.TabIndex = 17
        Me.cmdDelete.Text = "-"
        '
        'openFile
        '
        Me.openFile.Multiselect = True
        Me.openFile.Title = "Select Music Files..."
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(336, 256)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.TabIndex = 18
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbPlayer
        '
        Me.cbPlayer.Location = New System.Drawing.Point(176, 16)
        Me.cbPlayer.Name = "cbPlayer"
        Me.cbPlayer.TabIndex = 19
        Me.cbPlayer.Text = "&Show Player"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(176, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 64)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "NOTE: The player is actually on the main form.  If you show it, it will go over " & _
        "the top of any forms you open.  I don't know how to fix this problem right now."
        '
        'Change
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 285)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbPlayer)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lstMusic)
        Me.Controls.Add(Me.rbOther)
        Me.Controls.Add(Me.rbGolden)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.rbAquaMagma)
        Me.Controls.Add(Me.cmdPlay)
        Me.Controls.Add(Me.rbRival)
        Me.Controls.Add(Me.rbPokeMain)
        Me.Controls.Add(Me.rbMain)
        Me.Name = "Change"
        Me.Text = "Change Music"
        Me.ResumeLayout(False)

    End Sub

End Class
