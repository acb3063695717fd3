<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParentForm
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
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miEdit As System.Windows.Forms.MenuItem
    Friend WithEvents miBack As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents miBar As System.Windows.Forms.MenuItem
    Friend WithEvents miExperience As System.Windows.Forms.MenuItem
    Friend WithEvents miOff As System.Windows.Forms.MenuItem
    Friend WithEvents miOn As System.Windows.Forms.MenuItem
    Friend WithEvents miStartOn As System.Windows.Forms.MenuItem
    Friend WithEvents miChange As System.Windows.Forms.MenuItem
    Friend WithEvents miDisable As System.Windows.Forms.MenuItem
    Friend WithEvents miDTextSave As System.Windows.Forms.MenuItem
    Friend WithEvents miDTextBC As System.Windows.Forms.MenuItem
    Friend WithEvents miDTextFC As System.Windows.Forms.MenuItem
    Friend WithEvents miDText As System.Windows.Forms.MenuItem
    Friend WithEvents miETextSave As System.Windows.Forms.MenuItem
    Friend WithEvents miETextBC As System.Windows.Forms.MenuItem
    Friend WithEvents miETextFC As System.Windows.Forms.MenuItem
    Friend WithEvents miEText As System.Windows.Forms.MenuItem
    Friend WithEvents miButtonsSave As System.Windows.Forms.MenuItem
    Friend WithEvents miButtonsBC As System.Windows.Forms.MenuItem
    Friend WithEvents miButtonsFC As System.Windows.Forms.MenuItem
    Friend WithEvents miButtons As System.Windows.Forms.MenuItem
    Friend WithEvents miListsSave As System.Windows.Forms.MenuItem
    Friend WithEvents miFore As System.Windows.Forms.MenuItem
    Friend WithEvents miSaveColors As System.Windows.Forms.MenuItem
    Friend WithEvents miCloseAll As System.Windows.Forms.MenuItem
    Friend WithEvents miCalculate As System.Windows.Forms.MenuItem
    Friend WithEvents miListsBC As System.Windows.Forms.MenuItem
    Friend WithEvents miCatchRate As System.Windows.Forms.MenuItem
    Friend WithEvents miListsFC As System.Windows.Forms.MenuItem
    Friend WithEvents miLists As System.Windows.Forms.MenuItem
    Friend WithEvents miBaseAvatar As System.Windows.Forms.MenuItem
    Friend WithEvents miPlan As System.Windows.Forms.MenuItem
    Friend WithEvents miPokemon As System.Windows.Forms.MenuItem
    Friend WithEvents miTrainer As System.Windows.Forms.MenuItem
    Friend WithEvents miExpChart As System.Windows.Forms.MenuItem
    Friend WithEvents miGraphStrWeak As System.Windows.Forms.MenuItem
    Friend WithEvents miStrWeak As System.Windows.Forms.MenuItem
    Friend WithEvents miOther As System.Windows.Forms.MenuItem
    Friend WithEvents miDamage As System.Windows.Forms.MenuItem
    Friend WithEvents miAnalyzer As System.Windows.Forms.MenuItem
    Friend WithEvents miHiddenPower As System.Windows.Forms.MenuItem
    Friend WithEvents miDisclaimer As System.Windows.Forms.MenuItem
    Friend WithEvents miStats As System.Windows.Forms.MenuItem
    Friend WithEvents miBored As System.Windows.Forms.MenuItem
    Friend WithEvents miIV As System.Windows.Forms.MenuItem
    Friend WithEvents miLVSaveColors As System.Windows.Forms.MenuItem
    Friend WithEvents miLVBackColor As System.Windows.Forms.MenuItem
    Friend WithEvents miLVForeColor As System.Windows.Forms.MenuItem
    Friend WithEvents miListView As System.Windows.Forms.MenuItem
    Friend WithEvents miForm As System.Windows.Forms.MenuItem
    Friend WithEvents miAllInfo As System.Windows.Forms.MenuItem
    Friend WithEvents miMoves As System.Windows.Forms.MenuItem
    Friend WithEvents miQuiz As System.Windows.Forms.MenuItem
    Friend WithEvents cdColors As System.Windows.Forms.ColorDialog
    Friend WithEvents miSearch As System.Windows.Forms.MenuItem
    Friend WithEvents miPokemonEV As System.Windows.Forms.MenuItem
    Friend WithEvents miItems As System.Windows.Forms.MenuItem
    Friend WithEvents miAbout As System.Windows.Forms.MenuItem
    Friend WithEvents miPokemonLocations As System.Windows.Forms.MenuItem
    Friend WithEvents miHMTM As System.Windows.Forms.MenuItem
    Friend WithEvents miTakeIt As System.Windows.Forms.MenuItem
    Friend WithEvents miScores As System.Windows.Forms.MenuItem
    Friend WithEvents miYourPokemon As System.Windows.Forms.MenuItem
    Friend WithEvents miMusic As System.Windows.Forms.MenuItem
    Friend WithEvents miMisc As System.Windows.Forms.MenuItem
    Friend WithEvents miFAQs As System.Windows.Forms.MenuItem
    Friend WithEvents miBerries As System.Windows.Forms.MenuItem
    Friend WithEvents music As AxWMPLib.AxWindowsMediaPlayer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ParentForm))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.miFile = New System.Windows.Forms.MenuItem()
        Me.miDisable = New System.Windows.Forms.MenuItem()
        Me.miCloseAll = New System.Windows.Forms.MenuItem()
        Me.miExit = New System.Windows.Forms.MenuItem()
        Me.miEdit = New System.Windows.Forms.MenuItem()
        Me.miForm = New System.Windows.Forms.MenuItem()
        Me.miFore = New System.Windows.Forms.MenuItem()
        Me.miBack = New System.Windows.Forms.MenuItem()
        Me.miSaveColors = New System.Windows.Forms.MenuItem()
        Me.miListView = New System.Windows.Forms.MenuItem()
        Me.miLVForeColor = New System.Windows.Forms.MenuItem()
        Me.miLVBackColor = New System.Windows.Forms.MenuItem()
        Me.miLVSaveColors = New System.Windows.Forms.MenuItem()
        Me.miLists = New System.Windows.Forms.MenuItem()
        Me.miListsFC = New System.Windows.Forms.MenuItem()
        Me.miListsBC = New System.Windows.Forms.MenuItem()
        Me.miListsSave = New System.Windows.Forms.MenuItem()
        Me.miButtons = New System.Windows.Forms.MenuItem()
        Me.miButtonsFC = New System.Windows.Forms.MenuItem()
        Me.miButtonsBC = New System.Windows.Forms.MenuItem()
        Me.miButtonsSave = New System.Windows.Forms.MenuItem()
        Me.miEText = New System.Windows.Forms.MenuItem()
        Me.miETextFC = New System.Windows.Forms.MenuItem()
        Me.miETextBC = New System.Windows.Forms.MenuItem()
        Me.miETextSave = New System.Windows.Forms.MenuItem()
        Me.miDText = New System.Windows.Forms.MenuItem()
        Me.miDTextFC = New System.Windows.Forms.MenuItem()
        Me.miDTextBC = New System.Windows.Forms.MenuItem()
        Me.miDTextSave = New System.Windows.Forms.MenuItem()
        Me.miCalculate = New System.Windows.Forms.MenuItem()
        Me.miIV = New System.Windows.Forms.MenuItem()
        Me.miStats = New System.Windows.Forms.MenuItem()
        Me.miHiddenPower = New System.Windows.Forms.MenuItem()
        Me.miDamage = New System.Windows.Forms.MenuItem()
        Me.miCatchRate = New System.Windows.Forms.MenuItem()
        Me.miExperience = New System.Windows.Forms.MenuItem()
        Me.miBaseAvatar = New System.Windows.Forms.MenuItem()
        Me.miPokemon = New System.Windows.Forms.MenuItem()
        Me.miPlan = New System.Windows.Forms.MenuItem()
        Me.miYourPokemon = New System.Windows.Forms.MenuItem()
        Me.miAnalyzer = New System.Windows.Forms.MenuItem()
        Me.miSearch = New System.Windows.Forms.MenuItem()
        Me.miAllInfo = New System.Windows.Forms.MenuItem()
        Me.miMoves = New System.Windows.Forms.MenuItem()
        Me.miItems = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.miPokemonEV = New System.Windows.Forms.MenuItem()
        Me.miPokemonLocations = New System.Windows.Forms.MenuItem()
        Me.miHMTM = New System.Windows.Forms.MenuItem()
        Me.miTrainer = New System.Windows.Forms.MenuItem()
        Me.miOther = New System.Windows.Forms.MenuItem()
        Me.miBerries = New System.Windows.Forms.MenuItem()
        Me.miStrWeak = New System.Windows.Forms.MenuItem()
        Me.miGraphStrWeak = New System.Windows.Forms.MenuItem()
        Me.miExpChart = New System.Windows.Forms.MenuItem()
        Me.miQuiz = New System.Windows.Forms.MenuItem()
        Me.miTakeIt = New System.Windows.Forms.MenuItem()
        Me.miScores = New System.Windows.Forms.MenuItem()
        Me.miMusic = New System.Windows.Forms.MenuItem()
        Me.miOn = New System.Windows.Forms.MenuItem()
        Me.miOff = New System.Windows.Forms.MenuItem()
        Me.miChange = New System.Windows.Forms.MenuItem()
        Me.miStartOn = New System.Windows.Forms.MenuItem()
        Me.miMisc = New System.Windows.Forms.MenuItem()
        Me.miFAQs = New System.Windows.Forms.MenuItem()
        Me.miBar = New System.Windows.Forms.MenuItem()
        Me.miAbout = New System.Windows.Forms.MenuItem()
        Me.miBored = New System.Windows.Forms.MenuItem()
        Me.miDisclaimer = New System.Windows.Forms.MenuItem()
        Me.cdColors = New System.Windows.Forms.ColorDialog()
        Me.music = New AxWMPLib.AxWindowsMediaPlayer()
        CType(Me.music, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miEdit, Me.miCalculate, Me.miPokemon, Me.miSearch, Me.miOther, Me.miQuiz, Me.miMusic, Me.miMisc})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miDisable, Me.miCloseAll, Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miDisable
        '
        Me.miDisable.Index = 0
        Me.miDisable.Text = "&Disable Colors"
        '
        'miCloseAll
        '
        Me.miCloseAll.Enabled = False
        Me.miCloseAll.Index = 1
        Me.miCloseAll.Text = "&Close All"
        '
        'miExit
        '
        Me.miExit.Index = 2
        Me.miExit.Text = "E&xit"
        '
        'miEdit
        '
        Me.miEdit.Enabled = False
        Me.miEdit.Index = 1
        Me.miEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miForm, Me.miListView, Me.miLists, Me.miButtons, Me.miEText, Me.miDText})
        Me.miEdit.Text = "&Edit Colors"
        '
        'miForm
        '
        Me.miForm.Index = 0
        Me.miForm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFore, Me.miBack, Me.miSaveColors})
        Me.miForm.Text = "&Form"
        '
        'miFore
        '
        Me.miFore.Index = 0
        Me.miFore.Text = "&ForeColor"
        '
        'miBack
        '
        Me.miBack.Index = 1
        Me.miBack.Text = "&BackColor"
        '
        'miSaveColors
        '
        Me.miSaveColors.Index = 2
        Me.miSaveColors.Text = "&Save Colors"
        '
        'miListView
        '
        Me.miListView.Index = 1
        Me.miListView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miLVForeColor, Me.miLVBackColor, Me.miLVSaveColors})
        Me.miListView.Text = "List&Views"
        '
        'miLVForeColor
        '
        Me.miLVForeColor.Index = 0
        Me.miLVForeColor.Text = "&ForeColor"
        '
        'miLVBackColor
        '
        Me.miLVBackColor.Index = 1
        Me.miLVBackColor.Text = "&BackColor"
        '
        'miLVSaveColors
        '
        Me.miLVSaveColors.Index = 2
        Me.miLVSaveColors.Text = "&Save Colors"
        '
        'miLists
        '
        Me.miLists.Index = 2
        Me.miLists.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miListsFC, Me.miListsBC, Me.miListsSave})
        Me.miLists.Text = "&ListBoxes"
        '
        'miListsFC
        '
        Me.miListsFC.Index = 0
        Me.miListsFC.Text = "&ForeColor"
        '
        'miListsBC
        '
        Me.miListsBC.Index = 1
        Me.miListsBC.Text = "&BackColor"
        '
        'miListsSave
        '
        Me.miListsSave.Index = 2
        Me.miListsSave.Text = "&Save Colors"
        '
        'miButtons
        '
        Me.miButtons.Index = 3
        Me.miButtons.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miButtonsFC, Me.miButtonsBC, Me.miButtonsSave})
        Me.miButtons.Text = "&Buttons"
        '
        'miButtonsFC
        '
        Me.miButtonsFC.Index = 0
        Me.miButtonsFC.Text = "&ForeColor"
        '
        'miButtonsBC
        '
        Me.miButtonsBC.Index = 1
        Me.miButtonsBC.Text = "&BackColor"
        '
        'miButtonsSave
        '
        Me.miButtonsSave.Index = 2
        Me.miButtonsSave.Text = "&Save Colors"
        '
        'miEText
        '
        Me.miEText.Index = 4
        Me.miEText.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miETextFC, Me.miETextBC, Me.miETextSave})
        Me.miEText.Text = "&Enabled Textboxes"
        '
        'miETextFC
        '
        Me.miETextFC.Index = 0
        Me.miETextFC.Text = "&ForeColor"
        '
        'miETextBC
        '
        Me.miETextBC.Index = 1
        Me.miETextBC.Text = "&BackColor"
        '
        'miETextSave
        '
        Me.miETextSave.Index = 2
        Me.miETextSave.Text = "&Save Colors"
        '
        'miDText
        '
        Me.miDText.Index = 5
        Me.miDText.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miDTextFC, Me.miDTextBC, Me.miDTextSave})
        Me.miDText.Text = "&Disabled Textboxes"
        '
        'miDTextFC
        '
        Me.miDTextFC.Index = 0
        Me.miDTextFC.Text = "&ForeColor"
        '
        'miDTextBC
        '
        Me.miDTextBC.Index = 1
        Me.miDTextBC.Text = "&BackColor"
        '
        'miDTextSave
        '
        Me.miDTextSave.Index = 2
        Me.miDTextSave.Text = "&Save Colors"
        '
        'miCalculate
        '
        Me.miCalculate.Index = 2
        Me.miCalculate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miIV, Me.miStats, Me.miHiddenPower, Me.miDamage, Me.miCatchRate, Me.miExperience, Me.miBaseAvatar})
        Me.miCalculate.Text = "&Calculate"
        '
        'miIV
        '
        Me.miIV.Index = 0
        Me.miIV.Text = "&IVs"
        '
        'miStats
        '
        Me.miStats.Index = 1
        Me.miStats.Text = "&Stats"
        '
        'miHiddenPower
        '
        Me.miHiddenPower.Index = 2
        Me.miHiddenPower.Text = "&Hidden Power"
        '
        'miDamage
        '
        Me.miDamage.Index = 3
        Me.miDamage.Text = "&Damage"
        '
        'miCatchRate
        '
        Me.miCatchRate.Index = 4
        Me.miCatchRate.Text = "&Catch Rate"
        '
        'miExperience
        '
        Me.miExperience.Index = 5
        Me.miExperience.Text = "&Experience"
        '
        'miBaseAvatar
        '
        Me.miBaseAvatar.Index = 6
        Me.miBaseAvatar.Text = "Secret Base/&Union Room Avatar"
        '
        'miPokemon
        '
        Me.miPokemon.Index = 3
        Me.miPokemon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miPlan, Me.miYourPokemon, Me.miAnalyzer})
        Me.miPokemon.Text = "&Pokemon"
        '
        'miPlan
        '
        Me.miPlan.Index = 0
        Me.miPlan.Text = "&Plan"
        '
        'miYourPokemon
        '
        Me.miYourPokemon.Index = 1
        Me.miYourPokemon.Text = "&Your Pokemon"
        '
        'miAnalyzer
        '
        Me.miAnalyzer.Index = 2
        Me.miAnalyzer.Text = "&Analyzer"
        '
        'miSearch
        '
        Me.miSearch.Index = 4
        Me.miSearch.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miAllInfo, Me.miMoves, Me.miItems, Me.MenuItem1, Me.miPokemonEV, Me.miPokemonLocations, Me.miHMTM, Me.miTrainer})
        Me.miSearch.Text = "&Search"
        '
        'miAllInfo
        '
        Me.miAllInfo.Index = 0
        Me.miAllInfo.Text = "&All Info"
        '
        'miMoves
        '
        Me.miMoves.Index = 1
        Me.miMoves.Text = "&Moves"
        '
        'miItems
        '
        Me.miItems.Index = 2
        Me.miItems.Text = "&Items"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "&Abilities"
        '
        'miPokemonEV
        '
        Me.miPokemonEV.Index = 4
        Me.miPokemonEV.Text = "&Pokemon EVs"
        '
        'miPokemonLocations
        '
        Me.miPokemonLocations.Index = 5
        Me.miPokemonLocations.Text = "Pokemon &Locations"
        '
        'miHMTM
        '
        Me.miHMTM.Index = 6
        Me.miHMTM.Text = "&HMs/TMs"
        '
        'miTrainer
        '
        Me.miTrainer.Index = 7
        Me.miTrainer.Text = "&Trainer Battle Info"
        '
        'miOther
        '
        Me.miOther.Index = 5
        Me.miOther.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miBerries, Me.miStrWeak, Me.miGraphStrWeak, Me.miExpChart})
        Me.miOther.Text = "&Other"
        '
        'miBerries
        '
        Me.miBerries.Index = 0
        Me.miBerries.Text = "&Berry Calendar"
        '
        'miStrWeak
        '
        Me.miStrWeak.Index = 1
        Me.miStrWeak.Text = "&Strength/Weakness Chart"
        '
        'miGraphStrWeak
        '
        Me.miGraphStrWeak.Index = 2
        Me.miGraphStrWeak.Text = "&Graphical Str/Weak Chart"
        '
        'miExpChart
        '
        Me.miExpChart.Index = 3
        Me.miExpChart.Text = "E&xperience Chart/Time Estimator"
        '
        'miQuiz
        '
        Me.miQuiz.Index = 6
        Me.miQuiz.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miTakeIt, Me.miScores})
        Me.miQuiz.Text = "&Quiz"
        '
        'miTakeIt
        '
        Me.miTakeIt.Index = 0
        Me.miTakeIt.Text = "&Take It!"
        '
        'miScores
        '
        Me.miScores.Index = 1
        Me.miScores.Text = "&Scores"
        '
        'miMusic
        '
        Me.miMusic.Index = 7
        Me.miMusic.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miOn, Me.miOff, Me.miChange, Me.miStartOn})
        Me.miMusic.Text = "&Music"
        '
        'miOn
        '
        Me.miOn.Index = 0
        Me.miOn.Text = "&On"
        '
        'miOff
        '
        Me.miOff.Checked = True
        Me.miOff.Index = 1
        Me.miOff.Text = "O&ff"
        '
        'miChange
        '
        Me.miChange.Index = 2
        Me.miChange.Text = "&Change"
        '
        'miStartOn
        '
        Me.miStartOn.Index = 3
        Me.miStartOn.Text = "Start &On"
        '
        'miMisc
        '
        Me.miMisc.Index = 8
        Me.miMisc.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFAQs, Me.miBar, Me.miAbout, Me.miBored, Me.miDisclaimer})
        Me.miMisc.Text = "&Misc"
        '
        'miFAQs
        '
        Me.miFAQs.Index = 0
        Me.miFAQs.Text = "&FAQs"
        '
        'miBar
        '
        Me.miBar.Index = 1
        Me.miBar.Text = "-"
        '
        'miAbout
        '
        Me.miAbout.Index = 2
        Me.miAbout.Text = "&About"
        '
        'miBored
        '
        Me.miBored.Index = 3
        Me.miBored.Text = "&Bored?"
        '
        'miDisclaimer
        '
        Me.miDisclaimer.Index = 4
        Me.miDisclaimer.Text = "&Disclaimer"
        '
        'music
        '
        Me.music.AllowDrop = True
        Me.music.Enabled = True
        Me.music.Location = New System.Drawing.Point(8, 8)
        Me.music.Name = "music"
        Me.music.OcxState = CType(resources.GetObject("music.OcxState"), System.Windows.Forms.AxHost.State)
        Me.music.Size = New System.Drawing.Size(216, 48)
        Me.music.TabIndex = 1
        Me.music.Visible = False
        '
        'ParentForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(584, 365)
        Me.Controls.Add(Me.music)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "ParentForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DralaRo's Pokemon Program (v2.03)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.music, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
