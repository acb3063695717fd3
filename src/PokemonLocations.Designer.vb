Partial Public Class PokemonLocations
    Inherits BaseForm
    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents cmdFRLG As System.Windows.Forms.Button
    Friend WithEvents cmdRS As System.Windows.Forms.Button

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
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.cmdFRLG = New System.Windows.Forms.Button
        Me.cmdRS = New System.Windows.Forms.Button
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
        Me.lstPokemon.Size = New System.Drawing.Size(144, 160)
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
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(160, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(432, 23)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Location(s)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(160, 24)
        Me.txtLocation.Multiline = True
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(432, 152)
        Me.txtLocation.TabIndex = 18
        Me.txtLocation.Text = ""
        '
        'cmdFRLG
        '
        Me.cmdFRLG.Location = New System.Drawing.Point(400, 184)
        Me.cmdFRLG.Name = "cmdFRLG"
        Me.cmdFRLG.Size = New System.Drawing.Size(104, 23)
        Me.cmdFRLG.TabIndex = 20
        Me.cmdFRLG.Text = "&Show FR/LG Map"
        '
        'cmdRS
        '
        Me.cmdRS.Location = New System.Drawing.Point(240, 184)
        Me.cmdRS.Name = "cmdRS"
        Me.cmdRS.Size = New System.Drawing.Size(104, 23)
        Me.cmdRS.TabIndex = 19
        Me.cmdRS.Text = "&Show R/S Map"
        '
        'PokemonLocations
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(594, 215)
        Me.Controls.Add(Me.cmdFRLG)
        Me.Controls.Add(Me.cmdRS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PokemonLocations"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pokemon Locations"
        Me.ResumeLayout(False)

    End Sub
End Class
