''' <summary>
''' Hosts the program's MDI main window: menu clicks build child forms and pass them to NewForm,
''' which styles them, records them in allForms and shows them inside this window. currentForm
''' tracks the child that the edit menus act on. The color menus find the first control of a given
''' kind on that child, let the user pick a color in cdColors, and hand the result to the child's
''' SetNewControlColor or SetNewColor; the save menus ask the child to store its colors under its
''' caption plus a suffix. Startup settings come from tblMisc rows 0 to 3, and the disable, start-on
''' and disclaimer paths write back to the Misc table through UpdateData. valid holds the No column
''' of tblPokemon, and RemoveEvolution prunes it by evolution relatives.
''' </summary>
Public Class ParentForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form Level Variables
    Private allForms As New ArrayList
    ''' <summary>
    ''' Filled in ParentForm_Load with the No value of every tblPokemon row, in table order;
    ''' RemoveEvolution tests membership in it and removes entries from it.
    ''' </summary>
    Private valid As New ArrayList

    ''' <summary>
    ''' Child form that the edit and color menus act on. NewForm writes this field directly, while
    ''' the CurrentTopForm setter also recomputes which control color menus are enabled. Every
    ''' handler below checks it for Nothing before using it.
    ''' </summary>
    Private WithEvents currentForm As BaseForm
    ''' <summary>
    ''' The setter walks only the form's top-level Controls collection, so controls placed inside a
    ''' container such as a panel are not seen. A ListView inside a panel therefore leaves
    ''' miListView disabled.
    ''' </summary>
    Friend Property CurrentTopForm() As BaseForm
        Get
            Return currentForm
        End Get
        Set(ByVal value As BaseForm)
            currentForm = value

            ' All five control menus are switched off on every assignment, so menu states left
            ' over from the previous form do not carry over.
            miListView.Enabled = False
            miLists.Enabled = False
            miButtons.Enabled = False
            miEText.Enabled = False
            miDText.Enabled = False
            ' When miDisable is checked, the menus stay disabled whatever controls the form has.
            If Not miDisable.Checked Then
                For i As Integer = 0 To currentForm.Controls.Count - 1
                    If TypeOf currentForm.Controls(i) Is ListView Then
                        miListView.Enabled = True
                    ElseIf TypeOf currentForm.Controls(i) Is ListBox Then
                        miLists.Enabled = True
                    ElseIf TypeOf currentForm.Controls(i) Is Button Then
                        miButtons.Enabled = True
                    ElseIf TypeOf currentForm.Controls(i) Is TextBox Then
                        If Not CType(currentForm.Controls(i), TextBox).ReadOnly Then
                            miEText.Enabled = True
                        Else
                            miDText.Enabled = True
                        End If
                    End If
                Next
            End If
        End Set
    End Property

    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes the first allForms entry whose GetID equals the given form's, then stops. Unlike
    ''' RemoveForm, it leaves miEdit and miCloseAll untouched even when the list becomes empty. The
    ''' entries are read from an ArrayList as Object, so GetID is resolved late-bound.
    ''' </summary>
    Friend Sub CloseForm(ByRef theForm As BaseForm)
        For c As Integer = 0 To allForms.Count - 1
            If allForms(c).GetID = theForm.GetID Then
                allForms.RemoveAt(c)
                ' Exit For is needed because RemoveAt shifts later items down while the loop's
                ' upper bound was fixed when the loop started.
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Makes the given form current and forces a fixed-border, non-maximizable window that is
    ''' centred and kept off the taskbar, then adds it to allForms before showing it. It writes the
    ''' currentForm field rather than CurrentTopForm, so the control color menus are not
    ''' recalculated here.
    ''' </summary>
    Friend Sub NewForm(ByVal theForm As BaseForm)
        miCloseAll.Enabled = True
        miEdit.Enabled = True
        currentForm = theForm
        currentForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        currentForm.MaximizeBox = False
        currentForm.ShowInTaskbar = False
        currentForm.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        allForms.Add(currentForm)
        currentForm.BringToFront()
        ' A form whose SetMode is "Edit" is styled and registered but is neither parented to this
        ' window nor shown here. Any other mode becomes an MDI child of this window and is shown
        ' at once.
        If currentForm.SetMode <> "Edit" Then
            currentForm.MdiParent = Me
            currentForm.Show()
        End If
        currentForm.BringToFront()
    End Sub

    ''' <summary>
    ''' Walks allForms from the last index down, so that if closing a form removes it from allForms,
    ''' the indexes still to be visited are unaffected.
    ''' </summary>
    Private Sub miCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCloseAll.Click
        For c As Integer = allForms.Count - 1 To 0 Step -1
            allForms(c).close()
        Next
        ' Both menus are disabled unconditionally afterwards, because every listed form has been
        ' asked to close.
        miCloseAll.Enabled = False
        miEdit.Enabled = False
    End Sub

    ''' <summary>
    ''' Preloads the dialog with the form's current back color and does not check the dialog result.
    ''' After Cancel the dialog still holds the preloaded color, so that color is applied again; the
    ''' fore color is passed through unchanged.
    ''' </summary>
    Private Sub miBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBack.Click
        If Not currentForm Is Nothing Then
            cdColors.Color = currentForm.BackColor
            cdColors.ShowDialog()

            currentForm.SetNewColor(currentForm.ForeColor, cdColors.Color)
        End If
    End Sub
    ''' <summary>
    ''' Mirror of miBack_Click for the fore color; here the back color is passed through unchanged.
    ''' </summary>
    Private Sub miFore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFore.Click
        If Not currentForm Is Nothing Then
            cdColors.Color = currentForm.ForeColor
            cdColors.ShowDialog()

            currentForm.SetNewColor(cdColors.Color, currentForm.BackColor)
        End If
    End Sub
    ''' <summary>
    ''' Asks the current child to store its colors; what is stored is decided by its SaveColor.
    ''' </summary>
    Private Sub miSaveColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSaveColors.Click
        If Not currentForm Is Nothing Then
            currentForm.SaveColor()
        End If
    End Sub
    ''' <summary>
    ''' The loop leaves lvIndex at the index of the first ListView among the top-level controls.
    ''' That control's fore color seeds the dialog and its back color is kept. Example: controls
    ''' [Label, ListView, Button] stop the loop at lvIndex 1.
    ''' </summary>
    Private Sub miLVForeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miLVForeColor.Click
        If Not currentForm Is Nothing Then
            Dim lvIndex As Integer
            For lvIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(lvIndex) Is ListView Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(lvIndex).ForeColor
            cdColors.ShowDialog()

            ' A fresh ListView instance is passed to SetNewControlColor rather than the control
            ' found above; the found control only supplies the unchanged back color. The last
            ' argument is False, and only the read-only text box handlers pass True.
            currentForm.SetNewControlColor(New ListView, cdColors.Color, currentForm.Controls(lvIndex).BackColor, False)
        End If
    End Sub
    ''' <summary>
    ''' Same search as miLVForeColor_Click, but here the dialog edits the back color and the fore
    ''' color is kept.
    ''' </summary>
    Private Sub miLVBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miLVBackColor.Click
        If Not currentForm Is Nothing Then
            Dim lvIndex As Integer
            For lvIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(lvIndex) Is ListView Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(lvIndex).BackColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New ListView, currentForm.Controls(lvIndex).ForeColor, cdColors.Color, False)
        End If
    End Sub
    ''' <summary>
    ''' Saves ListView colors under the form caption plus "LV"; for example, a form captioned Items
    ''' passes ItemsLV. The other save handlers follow the same pattern with the suffixes LB, BTN,
    ''' LL, TBE and TBD.
    ''' </summary>
    Private Sub miLVSaveColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miLVSaveColors.Click
        If Not currentForm Is Nothing Then
            currentForm.SaveControlColor(New ListView, currentForm.Text & "LV", False)
        End If
    End Sub
    ''' <summary>
    ''' Handlers of this kind build a new instance on every click, so repeated clicks open separate
    ''' windows, each added to allForms.
    ''' </summary>
    Private Sub miPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPlan.Click
        NewForm(New Plan)
    End Sub

    Private Sub miAllInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAllInfo.Click
        NewForm(New AllInfo)
    End Sub
    Private Sub miItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miItems.Click
        NewForm(New Items)
    End Sub
    Private Sub miMoves_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miMoves.Click
        NewForm(New Moves)
    End Sub
    Private Sub miPokemonEV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPokemonEV.Click
        NewForm(New PokemonEV)
    End Sub
    Private Sub miPokemonLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPokemonLocations.Click
        NewForm(New PokemonLocations)
    End Sub

    ''' <summary>
    ''' Adds a form to allForms without the window styling, parenting, showing or menu enabling that
    ''' NewForm applies.
    ''' </summary>
    Friend Sub AddNewForm(ByRef theform As BaseForm)
        allForms.Add(theform)
    End Sub
    Private Sub miHMTM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHMTM.Click
        NewForm(New HMTM)
    End Sub
    Private Sub miTrainer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miTrainer.Click
        NewForm(New Trainers)
    End Sub
    Private Sub miYourPokemon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miYourPokemon.Click
        NewForm(New YourPokemon)
    End Sub
    Private Sub miStrWeak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrWeak.Click
        NewForm(New StrWeakChart)
    End Sub
    Private Sub miGraphStrWeak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miGraphStrWeak.Click
        NewForm(New GraphStrWeakChart)
    End Sub
    Private Sub miExpChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExpChart.Click
        NewForm(New ExpChart)
    End Sub

    ''' <summary>
    ''' Same first-match removal by GetID as CloseForm, but with each entry cast to BaseForm. When
    ''' the list is left empty it also disables miEdit and miCloseAll, so those menus follow whether
    ''' any tracked child remains.
    ''' </summary>
    Friend Sub RemoveForm(ByRef theForm As BaseForm)
        For c As Integer = 0 To allForms.Count - 1
            If CType(allForms.Item(c), BaseForm).GetID = theForm.GetID Then
                allForms.RemoveAt(c)
                Exit For
            End If
        Next

        If allForms.Count = 0 Then
            miEdit.Enabled = False
            miCloseAll.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Closes every listed form whose GetID differs from theform's, walking backwards for the same
    ''' reason as miCloseAll_Click. currentForm and the menu states are not changed here.
    ''' </summary>
    Friend Sub CloseAllButMe(ByVal theform As BaseForm)
        For i As Integer = allForms.Count - 1 To 0 Step -1
            If Not allForms.Item(i).GetID = theform.GetID Then
                allForms.Item(i).close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Startup order: fill valid, set the player's repeat count, then apply the settings stored in
    ''' tblMisc, which is read by row position 0 to 3.
    ''' </summary>
    Private Sub ParentForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For i As Integer = 0 To tblPokemon.Rows.Count - 1
            valid.Add(tblPokemon.Rows(i).Item("No"))
        Next

        ' Sets the player's repeat count to 999, so the track loops that many times.
        music.settings.playCount = 999

        ' Rows are read by position while the updates target the [Index] column, so row n of
        ' tblMisc must hold Index n. Row 3 is the flag that miDisable_Click writes; "Y" starts
        ' with the menu checked.
        If tblMisc.Rows(3).Item("Value") = "Y" Then
            miDisable.Checked = True
        End If
        ' Row 2 records whether the disclaimer has been shown: on "N" the disclaimer is shown and
        ' the flag is written as 'Y', so later launches skip it. tblMisc is not reloaded here, so
        ' in memory row 2 still reads "N" until the next LoadTable.
        If tblMisc.Rows(2).Item("Value") = "N" Then
            miDisclaimer.PerformClick()

            Dim updateCol As New ArrayList
            Dim updateVal As New ArrayList
            ' Column names are bracketed and values carry their own single quotes, matching the
            ' SQL-style Where clause passed with them.
            updateCol.Add("[Value]")
            updateVal.Add("'Y'")
            ' SetPath is set to thePath4 before each UpdateData call in this class; this is the
            ' same path LoadTable reads Misc from.
            SetPath = thePath4
            UpdateData("Misc", updateCol, updateVal, "Where [Index] = 2")
        End If
        ' Row 0 supplies the music source. It is stored in MusicURL before row 1 is checked,
        ' because miOn_Click reads MusicURL when it is clicked.
        MusicURL = CType(tblMisc.Rows(0).Item("Value"), String)
        ' Row 1 is the start-on flag written by miStartOn_Click; on "Y" the music starts at once
        ' and the menu is shown checked.
        If tblMisc.Rows(1).Item("Value") = "Y" Then
            miOn.PerformClick()
            miStartOn.Checked = True
        End If
    End Sub

#Region "Menu Events"
    Private Sub miIV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miIV.Click
        NewForm(New IV)
    End Sub
    Private Sub miStats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStats.Click
        NewForm(New Stats)
    End Sub
    Private Sub miHiddenPower_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHiddenPower.Click
        NewForm(New HiddenPower)
    End Sub
    Private Sub miDamage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDamage.Click
        NewForm(New Damage)
    End Sub
    Private Sub miCatchRate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCatchRate.Click
        NewForm(New CatchRate)
    End Sub
    Private Sub miExperience_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExperience.Click
        NewForm(New Experience)
    End Sub
    Private Sub miTrackEV_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        NewForm(New TrackEVs)
    End Sub
    Private Sub miAnalyzer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAnalyzer.Click
        NewForm(New Analyzer)
    End Sub

    Private Sub miTakeIt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miTakeIt.Click
        NewForm(New TakeIt)
    End Sub
    Private Sub miScores_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miScores.Click
        NewForm(New Scores)
    End Sub

    Private Sub miFAQs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFAQs.Click
        NewForm(New FAQ)
    End Sub
    Private Sub miAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAbout.Click
        NewForm(New About)
    End Sub
    Private Sub miBored_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBored.Click
        NewForm(New Bored)
    End Sub
    ''' <summary>
    ''' Shows a fixed information box; ParentForm_Load also triggers it through PerformClick on the
    ''' first run.
    ''' </summary>
    Private Sub miDisclaimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDisclaimer.Click
        MsgBox("Disclaimer:  I am in no way affiliated with Nintendo. " & vbCrLf & "Pokémon and all its trademarks belong to Nintendo." & vbCrLf & "The information in this program may not be 100% accurate.", MsgBoxStyle.Information)
    End Sub

    Private Sub miBaseAvatar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBaseAvatar.Click
        NewForm(New SecretBaseAvatar)
    End Sub

    ''' <summary>
    ''' As in the ListView handlers, the loop stops at the first ListBox among the top-level
    ''' controls, and lbIndex then indexes that control.
    ''' </summary>
    Private Sub miListsFC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miListsFC.Click
        If Not currentForm Is Nothing Then
            Dim lbIndex As Integer
            For lbIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(lbIndex) Is ListBox Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(lbIndex).ForeColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New ListBox, cdColors.Color, currentForm.Controls(lbIndex).BackColor, False)
        End If
    End Sub
    Private Sub miButtonsFC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miButtonsFC.Click
        If Not currentForm Is Nothing Then
            Dim btnIndex As Integer
            For btnIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(btnIndex) Is Button Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(btnIndex).ForeColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New Button, cdColors.Color, currentForm.Controls(btnIndex).BackColor, False)
        End If
    End Sub
    Private Sub miLabelsFC_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not currentForm Is Nothing Then
            Dim labIndex As Integer
            For labIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(labIndex) Is Label Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(labIndex).ForeColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New Label, cdColors.Color, currentForm.Controls(labIndex).BackColor, False)
        End If
    End Sub
    ''' <summary>
    ''' Stops only at the first TextBox whose ReadOnly is False, skipping any read-only boxes before
    ''' it. Example: [TextBox read-only, Button, TextBox editable] ends with tbIndex 2.
    ''' </summary>
    Private Sub miETextFC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miETextFC.Click
        If Not currentForm Is Nothing Then
            Dim tbIndex As Integer
            For tbIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(tbIndex) Is TextBox Then
                    If Not CType(currentForm.Controls(tbIndex), TextBox).ReadOnly Then
                        Exit For
                    End If
                End If
            Next
            cdColors.Color = currentForm.Controls(tbIndex).ForeColor
            cdColors.ShowDialog()

            ' Both text box groups share the TextBox type, so the last argument tells them apart:
            ' False here, True in the miDText handlers.
            currentForm.SetNewControlColor(New TextBox, cdColors.Color, currentForm.Controls(tbIndex).BackColor, False)
        End If
    End Sub
    ''' <summary>
    ''' Opposite filter to miETextFC_Click: the loop stops at the first read-only TextBox.
    ''' </summary>
    Private Sub miDTextFC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDTextFC.Click
        If Not currentForm Is Nothing Then
            Dim tbIndex As Integer
            For tbIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(tbIndex) Is TextBox Then
                    If CType(currentForm.Controls(tbIndex), TextBox).ReadOnly Then
                        Exit For
                    End If
                End If
            Next
            cdColors.Color = currentForm.Controls(tbIndex).ForeColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New TextBox, cdColors.Color, currentForm.Controls(tbIndex).BackColor, True)
        End If
    End Sub

    'BC
    Private Sub miListsBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miListsBC.Click
        ' Back color counterparts of the handlers above: the dialog edits BackColor, and the found
        ' control's ForeColor is passed through unchanged.
        If Not currentForm Is Nothing Then
            Dim lbIndex As Integer
            For lbIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(lbIndex) Is ListBox Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(lbIndex).BackColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New ListBox, currentForm.Controls(lbIndex).ForeColor, cdColors.Color, False)
        End If
    End Sub
    Private Sub miButtonsBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miButtonsBC.Click
        If Not currentForm Is Nothing Then
            Dim btnIndex As Integer
            For btnIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(btnIndex) Is Button Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(btnIndex).BackColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New Button, currentForm.Controls(btnIndex).ForeColor, cdColors.Color, False)
        End If
    End Sub
    Private Sub miLabelsBC_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not currentForm Is Nothing Then
            Dim labIndex As Integer
            For labIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(labIndex) Is Label Then
                    Exit For
                End If
            Next
            cdColors.Color = currentForm.Controls(labIndex).BackColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New Label, currentForm.Controls(labIndex).ForeColor, cdColors.Color, False)
        End If
    End Sub
    Private Sub miETextBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miETextBC.Click
        If Not currentForm Is Nothing Then
            Dim tbIndex As Integer
            For tbIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(tbIndex) Is TextBox Then
                    If Not CType(currentForm.Controls(tbIndex), TextBox).ReadOnly Then
                        Exit For
                    End If
                End If
            Next
            cdColors.Color = currentForm.Controls(tbIndex).BackColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New TextBox, currentForm.Controls(tbIndex).ForeColor, cdColors.Color, False)
        End If
    End Sub
    ''' <summary>
    ''' The last argument True again marks the read-only text box group, matching miDTextFC_Click.
    ''' </summary>
    Private Sub miDTextBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDTextBC.Click
        If Not currentForm Is Nothing Then
            Dim tbIndex As Integer
            For tbIndex = 0 To currentForm.Controls.Count - 1
                If TypeOf currentForm.Controls(tbIndex) Is TextBox Then
                    If CType(currentForm.Controls(tbIndex), TextBox).ReadOnly Then
                        Exit For
                    End If
                End If
            Next
            cdColors.Color = currentForm.Controls(tbIndex).BackColor
            cdColors.ShowDialog()

            currentForm.SetNewControlColor(New TextBox, currentForm.Controls(tbIndex).ForeColor, cdColors.Color, True)
        End If
    End Sub

    'SAVE
    Private Sub miListsSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miListsSave.Click
        If Not currentForm Is Nothing Then
            currentForm.SaveControlColor(New ListBox, currentForm.Text & "LB", False)
        End If
    End Sub
    Private Sub miButtonsSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miButtonsSave.Click
        If Not currentForm Is Nothing Then
            currentForm.SaveControlColor(New Button, currentForm.Text & "BTN", False)
        End If
    End Sub
    Private Sub miLabelsSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not currentForm Is Nothing Then
            currentForm.SaveControlColor(New Label, currentForm.Text & "LL", False)
        End If
    End Sub
    Private Sub miETextSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miETextSave.Click
        If Not currentForm Is Nothing Then
            currentForm.SaveControlColor(New TextBox, currentForm.Text & "TBE", False)
        End If
    End Sub
    Private Sub miDTextSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDTextSave.Click
        If Not currentForm Is Nothing Then
            ' Read-only text box colors are saved under TBD with True and editable ones under TBE
            ' with False, so the two groups are stored separately.
            currentForm.SaveControlColor(New TextBox, currentForm.Text & "TBD", True)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the check, writes 'Y' or 'N' to Misc where [Index] = 3, then reloads tblMisc. The
    ''' control menus are not recomputed here; the new state takes effect the next time
    ''' CurrentTopForm is assigned.
    ''' </summary>
    Private Sub miDisable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDisable.Click
        If Not miDisable.Checked Then
            miDisable.Checked = True

            'Update database
            Dim updateVal As New ArrayList
            Dim updateCol As New ArrayList
            updateVal.Add("'Y'")
            updateCol.Add("[Value]")
            SetPath = thePath4
            UpdateData("Misc", updateCol, updateVal, "Where [Index] = 3")
        Else
            miDisable.Checked = False

            'Update database
            Dim updateVal As New ArrayList
            Dim updateCol As New ArrayList
            updateVal.Add("'N'")
            updateCol.Add("[Value]")
            SetPath = thePath4
            UpdateData("Misc", updateCol, updateVal, "Where [Index] = 3")
        End If
        ' The reload runs after either branch, so later reads of tblMisc row 3 see the value just
        ' written.
        LoadTable(tblMisc, thePath4, "Misc", "Index,Value", "")
    End Sub

    ''' <summary>
    ''' Toggles whether music starts at launch by writing 'N' or 'Y' to Misc where [Index] = 1 and
    ''' reloading tblMisc. It does not start or stop the music now.
    ''' </summary>
    Private Sub miStartOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miStartOn.Click
        If miStartOn.Checked Then
            miStartOn.Checked = False

            Dim updateCol As New ArrayList
            Dim updateVal As New ArrayList
            updateCol.Add("[Value]")
            updateVal.Add("'N'")
            SetPath = thePath4
            UpdateData("Misc", updateCol, updateVal, "Where [Index] = 1")
            LoadTable(tblMisc, thePath4, "Misc", "Index,Value", "")
        Else
            miStartOn.Checked = True

            Dim updateCol As New ArrayList
            Dim updateVal As New ArrayList
            updateCol.Add("[Value]")
            updateVal.Add("'Y'")
            SetPath = thePath4
            UpdateData("Misc", updateCol, updateVal, "Where [Index] = 1")
            LoadTable(tblMisc, thePath4, "Misc", "Index,Value", "")
        End If
    End Sub
    ''' <summary>
    ''' Marks On as the active choice and points the player at MusicURL. Any exception from the
    ''' player is shown in a message box, and the menu checks stay as already set.
    ''' </summary>
    Private Sub miOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miOn.Click
        miOff.Checked = False
        miOn.Checked = True

        Try
            music.URL = MusicURL
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Marks Off and closes the player; miOn_Click assigns the URL again to restart it.
    ''' </summary>
    Private Sub miOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miOff.Click
        miOff.Checked = True
        miOn.Checked = False

        music.close()
    End Sub
    Private Sub miChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChange.Click
        NewForm(New Change)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        NewForm(New Ability)
    End Sub

    ''' <summary>
    ''' Reports whether the row's No is in valid, deciding this before any removal, then removes the
    ''' row's evolution relatives from valid. If anything in the body throws, the message is shown
    ''' and the function ends without a Return, so it yields the Boolean default False.
    ''' </summary>
    Private Function RemoveEvolution(ByVal pokeint As Integer) As Boolean
        Dim isValid As Boolean
        If valid.Contains(tblPokemon.Rows(pokeint).Item("No") & "") Then
            isValid = True
        Else
            isValid = False
        End If

        Try
            Dim evolution As String = ""
            Dim pokeName As String = ""
            Dim counterC As Integer = 0
            evolution = tblPokemon.Rows(pokeint).Item("Evolution")

            Dim No As Integer = tblPokemon.Rows(pokeint).Item("No")
            ' Fixed groups of numbers are removed as whole sets whenever No belongs to a group;
            ' rows in these groups skip the Evolution text parsing below.
            If No = 14 Or No = 15 Or No = 16 Then
                valid.Remove(14)
                valid.Remove(15)
                valid.Remove(16)
            ElseIf No = 42 Or No = 43 Or No = 44 Then
                valid.Remove(42)
                valid.Remove(43)
                valid.Remove(44)
            ElseIf No = 89 Or No = 90 Or No = 91 Or No = 88 Then
                valid.Remove(88)
                valid.Remove(89)
                valid.Remove(90)
                valid.Remove(91)
            ElseIf No = 176 Or No = 177 Or No = 178 Then
                valid.Remove(176)
                valid.Remove(177)
                valid.Remove(178)
            ElseIf No = 247 Or No = 248 Or No = 249 Then
                valid.Remove(247)
                valid.Remove(248)
                valid.Remove(249)
            ElseIf No = 255 Or No = 256 Or No = 344 Then
                valid.Remove(344)
                valid.Remove(255)
                valid.Remove(256)
            ElseIf No = 288 Or No = 289 Or No = 290 Or No = 291 Or No = 341 Or No = 342 Then
                valid.Remove(288)
                valid.Remove(289)
                valid.Remove(290)
                valid.Remove(291)
                valid.Remove(341)
                valid.Remove(342)
            ElseIf No = 371 Or No = 372 Or No = 274 Or No = 275 Then
                valid.Remove(371)
                valid.Remove(372)
                valid.Remove(274)
                valid.Remove(275)
            ElseIf Not evolution = "N/A" Then
                If evolution.StartsWith("N/A") Then
                    Dim pokemonName As String = ""
                    ' The name is the last word before the closing parenthesis: the scan starts at
                    ' Length - 2, steps back to the nearest space, then copies characters up to
                    ' ")". Example: "N/A (from Abc)" has length 14, stops at the space at index 9,
                    ' and yields "Abc".
                    counterC = evolution.Length - 2
                    Do Until evolution.Chars(counterC) = " "
                        counterC -= 1
                    Loop
                    counterC += 1
                    Do Until evolution.Chars(counterC) = ")"
                        pokemonName += evolution.Chars(counterC)
                        counterC += 1
                    Loop
                    ' GetRow finds the row whose Pokemon column equals that name, and that row's
                    ' No is removed.
                    counterC = GetRow(tblPokemon, "Pokemon", pokemonName)
                    valid.Remove(tblPokemon.Rows(counterC).Item("No"))

                    ' Only the first row whose Evolution begins with pokemonName is removed; Exit
                    ' For ends the scan there.
                    For z As Integer = 0 To tblPokemon.Rows.Count - 1
                        If tblPokemon.Rows(z).Item("Evolution").StartsWith(pokemonName) Then
                            valid.Remove(tblPokemon.Rows(z).Item("No"))
                            Exit For
                        End If
                    Next
                Else
                    ' Otherwise refName is the text before the first space; for example, "Abc to
                    ' Def" gives "Abc".
                    Dim refName As String = ""
                    counterC = 0
                    Do Until evolution.Chars(counterC) = " "
                        refName += evolution.Chars(counterC)
                        counterC += 1
                    Loop
                    Dim foreName As String = ""
                    ' One pass removes three kinds of rows: those whose Evolution starts with
                    ' refName, remembering that row's Pokemon as foreName; those ending in refName
                    ' plus ")"; and those ending in foreName plus ")". foreName is set only by an
                    ' earlier row in the pass, so the third test catches only rows that come later
                    ' in table order.
                    For i As Integer = 0 To tblPokemon.Rows.Count - 1
                        If tblPokemon.Rows(i).Item("Evolution").StartsWith(refName) Then
                            valid.Remove(tblPokemon.Rows(i).Item("No"))
                            foreName = tblPokemon.Rows(i).Item("Pokemon")
                        ElseIf tblPokemon.Rows(i).Item("Evolution").EndsWith(refName & ")") Then
                            valid.Remove(tblPokemon.Rows(i).Item("No"))
                        ElseIf Not foreName = "" AndAlso tblPokemon.Rows(i).Item("Evolution").EndsWith(foreName & ")") Then
                            valid.Remove(tblPokemon.Rows(i).Item("No"))
                        End If
                    Next
                End If
            End If
            Return isValid
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Linear search that returns the index of the first row whose col value equals val. When no
    ''' row matches, the function ends without a Return, so the result is 0, the same as the first
    ''' row's index.
    ''' </summary>
    Friend Function GetRow(ByRef data As DataTable, ByVal col As String, ByVal val As String) As Integer
        For i As Integer = 0 To data.Rows.Count - 1
            If data.Rows(i).Item(col) = val Then
                Return i
            End If
        Next
    End Function

    Private Sub miBerries_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBerries.Click
        NewForm(New Berries)
    End Sub

#End Region

End Class
