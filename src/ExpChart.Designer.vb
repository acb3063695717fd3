Partial Class ExpChart
    Inherits BaseForm

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtChooseName As System.Windows.Forms.TextBox
    Friend WithEvents lstPokemon As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLvl100 As System.Windows.Forms.TextBox
    Friend WithEvents txtDifference As System.Windows.Forms.TextBox
    Friend WithEvents txtLevel2 As System.Windows.Forms.TextBox
    Friend WithEvents cboLevel2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLevel1 As System.Windows.Forms.TextBox
    Friend WithEvents cbExpEgg As System.Windows.Forms.CheckBox
    Friend WithEvents cbTrade As System.Windows.Forms.CheckBox
    Friend WithEvents cbLuckyEgg As System.Windows.Forms.CheckBox
    Friend WithEvents txtcustr As System.Windows.Forms.TextBox
    Friend WithEvents txtvrr As System.Windows.Forms.TextBox
    Friend WithEvents txtelite4R As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCust As System.Windows.Forms.TextBox
    Friend WithEvents txtVR As System.Windows.Forms.TextBox
    Friend WithEvents txtElite4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtChooseName = New System.Windows.Forms.TextBox
        Me.lstPokemon = New System.Windows.Forms.ListBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDifference = New System.Windows.Forms.TextBox
        Me.txtLevel2 = New System.Windows.Forms.TextBox
        Me.cboLevel2 = New System.Windows.Forms.ComboBox
        Me.txtLvl100 = New System.Windows.Forms.TextBox
        Me.cboLevel1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLevel1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbExpEgg = New System.Windows.Forms.CheckBox
        Me.cbTrade = New System.Windows.Forms.CheckBox
        Me.cbLuckyEgg = New System.Windows.Forms.CheckBox
        Me.txtcustr = New System.Windows.Forms.TextBox
        Me.txtvrr = New System.Windows.Forms.TextBox
        Me.txtelite4R = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCust = New System.Windows.Forms.TextBox
        Me.txtVR = New System.Windows.Forms.TextBox
        Me.txtElite4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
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
        Me.lstPokemon.Size = New System.Drawing.Size(144, 121)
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
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(256, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Difference:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDifference
        '
        Me.txtDifference.Location = New System.Drawing.Point(336, 120)
        Me.txtDifference.Name = "txtDifference"
        Me.txtDifference.ReadOnly = True
        Me.txtDifference.TabIndex = 26
        Me.txtDifference.Text = ""
        Me.txtDifference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLevel2
        '
        Me.txtLevel2.Location = New System.Drawing.Point(336, 88)
        Me.txtLevel2.Name = "txtLevel2"
        Me.txtLevel2.ReadOnly = True
        Me.txtLevel2.TabIndex = 25
        Me.txtLevel2.Text = ""
        Me.txtLevel2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboLevel2
        '
        Me.cboLevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLevel2.ItemHeight = 13
        Me.cboLevel2.Location = New System.Drawing.Point(264, 88)
        Me.cboLevel2.Name = "cboLevel2"
        Me.cboLevel2.Size = New System.Drawing.Size(56, 21)
        Me.cboLevel2.TabIndex = 24
        '
        'txtLvl100
        '
        Me.txtLvl100.Location = New System.Drawing.Point(336, 0)
        Me.txtLvl100.Name = "txtLvl100"
        Me.txtLvl100.ReadOnly = True
        Me.txtLvl100.Size = New System.Drawing.Size(104, 20)
        Me.txtLvl100.TabIndex = 19
        Me.txtLvl100.Text = ""
        Me.txtLvl100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboLevel1
        '
        Me.cboLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLevel1.ItemHeight = 13
        Me.cboLevel1.Location = New System.Drawing.Point(264, 56)
        Me.cboLevel1.Name = "cboLevel1"
        Me.cboLevel1.Size = New System.Drawing.Size(56, 21)
        Me.cboLevel1.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(264, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 23)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Level"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(336, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Experience"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLevel1
        '
        Me.txtLevel1.Location = New System.Drawing.Point(336, 56)
        Me.txtLevel1.Name = "txtLevel1"
        Me.txtLevel1.ReadOnly = True
        Me.txtLevel1.TabIndex = 23
        Me.txtLevel1.Text = ""
        Me.txtLevel1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Level 100 Exp:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbExpEgg
        '
        Me.cbExpEgg.Location = New System.Drawing.Point(8, 200)
        Me.cbExpEgg.Name = "cbExpEgg"
        Me.cbExpEgg.Size = New System.Drawing.Size(112, 24)
        Me.cbExpEgg.TabIndex = 35
        Me.cbExpEgg.Text = "Using Exp. Share"
        '
        'cbTrade
        '
        Me.cbTrade.Location = New System.Drawing.Point(8, 176)
        Me.cbTrade.Name = "cbTrade"
        Me.cbTrade.Size = New System.Drawing.Size(112, 24)
        Me.cbTrade.TabIndex = 34
        Me.cbTrade.Text = "Pokemon Traded"
        '
        'cbLuckyEgg
        '
        Me.cbLuckyEgg.Location = New System.Drawing.Point(8, 224)
        Me.cbLuckyEgg.Name = "cbLuckyEgg"
        Me.cbLuckyEgg.Size = New System.Drawing.Size(112, 24)
        Me.cbLuckyEgg.TabIndex = 36
        Me.cbLuckyEgg.Text = "Using Lucky Egg"
        '
        'txtcustr
        '
        Me.txtcustr.Location = New System.Drawing.Point(336, 224)
        Me.txtcustr.Name = "txtcustr"
        Me.txtcustr.ReadOnly = True
        Me.txtcustr.TabIndex = 47
        Me.txtcustr.Text = ""
        '
        'txtvrr
        '
        Me.txtvrr.Location = New System.Drawing.Point(336, 200)
        Me.txtvrr.Name = "txtvrr"
        Me.txtvrr.ReadOnly = True
        Me.txtvrr.TabIndex = 46
        Me.txtvrr.Text = ""
        '
        'txtelite4R
        '
        Me.txtelite4R.Location = New System.Drawing.Point(336, 176)
        Me.txtelite4R.Name = "txtelite4R"
        Me.txtelite4R.ReadOnly = True
        Me.txtelite4R.TabIndex = 45
        Me.txtelite4R.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(336, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 23)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Estimated Time"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCust
        '
        Me.txtCust.Location = New System.Drawing.Point(272, 224)
        Me.txtCust.Name = "txtCust"
        Me.txtCust.Size = New System.Drawing.Size(40, 20)
        Me.txtCust.TabIndex = 43
        Me.txtCust.Text = ""
        Me.txtCust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVR
        '
        Me.txtVR.Location = New System.Drawing.Point(272, 200)
        Me.txtVR.Name = "txtVR"
        Me.txtVR.ReadOnly = True
        Me.txtVR.Size = New System.Drawing.Size(40, 20)
        Me.txtVR.TabIndex = 42
        Me.txtVR.Text = "43"
        Me.txtVR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtElite4
        '
        Me.txtElite4.Location = New System.Drawing.Point(272, 176)
        Me.txtElite4.Name = "txtElite4"
        Me.txtElite4.ReadOnly = True
        Me.txtElite4.Size = New System.Drawing.Size(40, 20)
        Me.txtElite4.TabIndex = 41
        Me.txtElite4.Text = "79"
        Me.txtElite4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(264, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 23)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "XP/Sec"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(144, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Your own estimate"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(128, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 23)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Time via Victory Road"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(144, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Time via Elite 4"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 304)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(432, 56)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Note: The use of rare candies is the best way to level.  If you fight via Elite 4" & _
        ", you will get 5 chances to pick up rare candies.  However, you get 27 chances o" & _
        "n Victory Road.  On average, you will get 25 rare candies by the time you get to" & _
        " level 75 on Victory Road."
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(432, 40)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Elite 4 estimate came from fighting with an Alakazam that 1 Hit KOed everything a" & _
        "nd went first every time.  Victory Road estimate came from the same Alakazam. (T" & _
        "his was only tested for R/S)"
        '
        'ExpChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 365)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtcustr)
        Me.Controls.Add(Me.txtvrr)
        Me.Controls.Add(Me.txtelite4R)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCust)
        Me.Controls.Add(Me.txtVR)
        Me.Controls.Add(Me.txtElite4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbLuckyEgg)
        Me.Controls.Add(Me.cbExpEgg)
        Me.Controls.Add(Me.cbTrade)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDifference)
        Me.Controls.Add(Me.txtLevel2)
        Me.Controls.Add(Me.cboLevel2)
        Me.Controls.Add(Me.txtLvl100)
        Me.Controls.Add(Me.cboLevel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLevel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtChooseName)
        Me.Controls.Add(Me.lstPokemon)
        Me.Controls.Add(Me.lblTypeName)
        Me.Name = "ExpChart"
        Me.Text = "Experience Chart/Time Estimator"
        Me.ResumeLayout(False)

    End Sub

End Class
