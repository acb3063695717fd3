Partial Class GraphStrWeakChart
    Inherits Pokemon2._0.BaseForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbGrid As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lstGraph As System.Windows.Forms.ListView
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstGraph = New System.Windows.Forms.ListView
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbGrid = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lstGraph
        '
        Me.lstGraph.AllowColumnReorder = True
        Me.lstGraph.BackColor = System.Drawing.Color.Black
        Me.lstGraph.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGraph.ForeColor = System.Drawing.Color.Yellow
        Me.lstGraph.FullRowSelect = True
        Me.lstGraph.GridLines = True
        Me.lstGraph.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstGraph.Location = New System.Drawing.Point(8, 0)
        Me.lstGraph.Name = "lstGraph"
        Me.lstGraph.Size = New System.Drawing.Size(904, 279)
        Me.lstGraph.TabIndex = 18
        Me.lstGraph.View = System.Windows.Forms.View.Details
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(68, 304)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(784, 23)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Table is read as Left is attacking Top.  For example, Bug is at the left and Dark" & _
            " is on the top.   Their intersection has an O, so Bug is super effective vs Dark" & _
            "."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(540, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 24)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "# = No Damage"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(420, 280)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 24)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "X = Not Very Effective"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(300, 280)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 24)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "O = Super Effective"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbGrid
        '
        Me.cbGrid.Checked = True
        Me.cbGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbGrid.Location = New System.Drawing.Point(808, 280)
        Me.cbGrid.Name = "cbGrid"
        Me.cbGrid.TabIndex = 26
        Me.cbGrid.Text = "Show Gridlines"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(296, 328)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(328, 24)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "( * ) denotes a physical attack, as opposed to a special attack."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GraphStrWeakChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(920, 359)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbGrid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstGraph)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GraphStrWeakChart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Graphical Strength/Weakness Chart"
        Me.ResumeLayout(False)

    End Sub

End Class
