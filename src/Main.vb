''' <summary>
''' Starts the program by showing a splash form, filling the shared DataTables from several Access
''' database paths, hiding the splash, then running the parent form modally until it closes. The
''' tables are module-level fields that other windows read, so LoadTables must finish before
''' mainForm is shown. LoadTable sets the shared AccessDatabase path just before each query, so the
''' loads run one after another. Any exception raised inside Main's Try is reported in a message
''' box, and then Main returns.
''' </summary>
Module Main

    ''' <summary>
    ''' LoadTables fills these through LoadTable's ByRef parameter; until then they are Nothing.
    ''' </summary>
    Friend tblMyPokemon, tblColors, tblQuiz, tblFile, _
    tblAbilities, tblExpChart, tblHMs, _
    tblHoldItems, tblItems, tblMisc, tblMoves, _
    tblPersonality, tblPokemon, tblPokemonEV, _
    tblPokeMoves, tblStrWeakChart, tblTMs, tblTrainers, _
    tblBerryInfo, tblBerryRoutes, tblMyBerries As DataTable
    ''' <summary>
    ''' Both forms are constructed during module initialization, before Main's Try block is entered.
    ''' </summary>
    Friend mainForm As New ParentForm
    Friend loadForm As New Loading
    Friend uniqueID As Integer = 0
    Friend MusicURL As String = ""

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        Try
            ' Show is non-modal, so execution continues straight into the blocking table loads on
            ' the same thread.
            loadForm.Show()
            LoadTables()
            loadForm.Hide()
            ' ShowDialog runs a message loop and returns only when the parent form closes, which
            ' ends Main.
            mainForm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every table the windows read.
    ''' </summary>
    Friend Sub LoadTables()
        ' The last argument is passed to SelectData as its where text; here it holds an Order By
        ' clause, and an empty string is passed when no ordering is wanted.
        LoadTable(tblMyPokemon, AccessDatabase.thePath2, "MyPokemon", "Pokemon,Type,Named,Move1,Move2,Move3,Move4,Comments,Ability,Personality,HoldItem,Level,HP,Att,Def,Spd,Sp A,Sp D,EVHP,EVAtt,EVDef,EVSpd,EVSp A,EVSp D,HPType", _
        "Order By Pokemon,Type,Named")
        LoadTable(tblColors, AccessDatabase.thePath3, "Color", "Form,Red,Blue,Green,Ground", _
        "Order By Form, Ground")
        LoadTable(tblQuiz, AccessDatabase.thePath3, "Quiz", "Name,Score,Quiz", _
        "")
        LoadTable(tblFile, AccessDatabase.thePath3, "File", "File", _
        "Order By File")
        LoadTable(tblAbilities, AccessDatabase.thePath4, "Abilities", "Ability,Description", _
        "Order By Ability")
        ' These column names are numeric strings and are passed exactly as written.
        LoadTable(tblExpChart, AccessDatabase.thePath4, "ExperienceChart", "Lvl,600000,800000,1000000,1059860,1250000,1640000", _
        "")
        LoadTable(tblHMs, AccessDatabase.thePath4, "HMs", "No,Move,Location", _
        "")
        LoadTable(tblHoldItems, AccessDatabase.thePath4, "HoldItems", "Item,Description,Location", _
        "")
        LoadTable(tblItems, AccessDatabase.thePath4, "Items", "Item,Description,RSLoc,FLLoc", _
        "Order By Item")
        LoadTable(tblMisc, AccessDatabase.thePath4, "Misc", "Index,Value", _
        "")
        LoadTable(tblMoves, AccessDatabase.thePath4, "Moves", "Move,Type,AP,Acc,PP,Info,ContestType,Jam,Appeal,ContestInfo", _
        "")
        LoadTable(tblPersonality, AccessDatabase.thePath4, "Personality", "Trait,Att,Def,Spd,Sp A,Sp D,Likes,Dislikes", _
        "")
        LoadTable(tblPokemon, AccessDatabase.thePath4, "Pokemon", "No,Pokemon,HP,Att,Def,Spd,Sp A,Sp D,Total,Evolution,BreedingA,BreedingB,Exp,Location,Type1,Type2,Height,Weight,Ability,Species,Baby,Steps,Item,Rareness,BaseXP,Blueshirt", _
        "Order By Pokemon")
        LoadTable(tblPokemonEV, AccessDatabase.thePath4, "PokemonEV", "No,HP,Att,Def,Spd,Sp A,Sp D", _
        "")
        LoadTable(tblPokeMoves, AccessDatabase.thePath4, "PokeMoves", "No,Move,Level,RGLevel", _
        "")
        LoadTable(tblStrWeakChart, AccessDatabase.thePath4, "StrWeakChart", "Type,Normal,Fire,Water,Electric,Grass,Ice,Fighting,Poison,Ground,Flying,Psychic,Bug,Rock,Ghost,Dragon,Dark,Steel", _
        "")
        LoadTable(tblTMs, AccessDatabase.thePath4, "TMs", "No,Move,Location", _
        "")
        LoadTable(tblTrainers, AccessDatabase.thePath4, "Trainers", "Location,Type,Name,Game,Pokemon", _
        "")
        LoadTable(tblBerryInfo, AccessDatabase.thePath5, "BerryInfo", "No,Berry,Sprout,Grow,Bloom,Complete,Amount", _
        "")
        LoadTable(tblBerryRoutes, AccessDatabase.thePath5, "BerryRoutes", "Route,Amount", _
        "")
    End Sub

    Friend Sub LoadingBarStep()
        ' Advances the splash progress bar by its configured step value.
        loadForm.pbLoad.PerformStep()
    End Sub

    ''' <summary>
    ''' ByRef lets the caller's module field be replaced with the DataTable that SelectData returns.
    ''' </summary>
    Friend Sub LoadTable(ByRef data As DataTable, _
                            ByVal path As String, _
                            ByVal table As String, _
                            ByVal cols As String, _
                            ByVal where As String)
        Dim i As Integer
        Dim colArray As New ArrayList
        ' The split does no trimming, so "Sp A" stays one name, but a space after a comma would
        ' become part of the next name.
        Dim colNames As Array = cols.Split(",")

        For i = 0 To colNames.Length - 1
            colArray.Add(colNames(i))
        Next
        ' SetPath is shared state and must be set before SelectData, which queries whichever path
        ' is current.
        AccessDatabase.SetPath = path
        data = AccessDatabase.SelectData(table, colArray, where)
    End Sub

    Friend Sub SetCurrentForm(ByRef theForm As BaseForm)
        ' GetCurrentForm reads back this same property.
        mainForm.CurrentTopForm = theForm
    End Sub
    Friend Function GetCurrentForm() As BaseForm
        Return mainForm.CurrentTopForm
    End Function
    Friend Sub CloseCurrentForm(ByRef theForm As BaseForm)
        mainForm.CloseForm(theForm)
    End Sub

End Module
