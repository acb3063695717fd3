''' <summary>
''' Drives the shared mainForm's menus and checks their effect on open child windows and on the
''' tblColors, tblMisc and tblFile tables, each test running inside UI.Run. Colour tests pick a
''' colour through PickColor, which answers the modal colour dialog, then save it through a menu
''' item, close the window and open a new one, so the assertions only pass if the colour was stored
''' and reapplied. Tests that flip a stored toggle (disabled colours, music on start) click it again
''' in a Finally block and then check the table went back to "N", so later tests and later starts
''' see the default. Link tests raise the click through reflection and read the address from a log
''' file.
''' </summary>
Public Class MainWindowTests

    ''' <summary>Picks the colour in the colour dialog that the menu item opens.</summary>
    Private Sub PickColor(ByVal item As MenuItem, ByVal pick As Color)
        ' UI.WithModal gets a handler for the modal dialog and the action that opens it; the
        ' handler sets cdColors.Color before answering OK, so the menu item's click code reads the
        ' chosen colour as if the user had picked it.
        UI.WithModal(Function(f)
                         mainForm.cdColors.Color = pick
                         f.DialogResult = DialogResult.OK
                         Return True
                     End Function, AddressOf item.PerformClick)
    End Sub

    <Fact>
    Public Sub SavedFormAndButtonColoursComeBackWhenTheWindowOpensAgain()
        UI.Run(Sub()
                   Dim change = UI.Open(Of Change)()
                   ' Exactly two colour rows are stored under the 'Change Music' form key, and
                   ' with this window active the Buttons and Lists colour menus are on while the
                   ' ListView one stays off.
                   Assert.Equal(2, tblColors.Select("Form = 'Change Music'").Length)
                   Assert.True(mainForm.miButtons.Enabled)
                   Assert.True(mainForm.miLists.Enabled)
                   Assert.False(mainForm.miListView.Enabled)
                   PickColor(mainForm.miBack, Color.FromArgb(10, 20, 30))
                   ' Colours are compared by ToArgb because Color equality also compares the
                   ' colour's name, so a colour built with FromArgb would not equal a named colour
                   ' with the same value.
                   Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), change.BackColor.ToArgb())
                   ' Saving here is what makes the back colour come back in the second window;
                   ' only the live form would change without it.
                   mainForm.miSaveColors.PerformClick()
                   PickColor(mainForm.miButtonsBC, Color.FromArgb(200, 100, 50))
                   mainForm.miButtonsSave.PerformClick()
                   ' The window is closed before a new one is opened, so the checks below read
                   ' colours reapplied from the saved rows, not colours left on the old controls.
                   change.Close()

                   Dim again = UI.Open(Of Change)()
                   Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), again.BackColor.ToArgb())
                   Assert.Equal(Color.FromArgb(200, 100, 50).ToArgb(), again.cmdPlay.BackColor.ToArgb())
                   again.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DisableColorsIsStoredAndLaterWindowsKeepTheirControlColours()
        UI.Run(Sub()
                   Dim change = UI.Open(Of Change)()
                   ' A button colour is saved first, so there is a stored value that the disabled
                   ' setting must then ignore.
                   PickColor(mainForm.miButtonsBC, Color.FromArgb(1, 2, 3))
                   mainForm.miButtonsSave.PerformClick()
                   change.Close()

                   ' miDisable toggles; this first click must store "Y" in the fourth row of
                   ' tblMisc.
                   mainForm.miDisable.PerformClick()
                   Try
                       Assert.Equal("Y", tblMisc.Rows(3)("Value"))
                       Dim again = UI.Open(Of Change)()
                       ' While colours are disabled the saved (1, 2, 3) button colour is not
                       ' applied, and the Buttons colour menu stays off even with a window that
                       ' has buttons.
                       Assert.NotEqual(Color.FromArgb(1, 2, 3).ToArgb(), again.cmdPlay.BackColor.ToArgb())
                       Assert.False(mainForm.miButtons.Enabled)
                       again.Close()
                   Finally
                       ' The second click in Finally toggles back even if an assertion failed, and
                       ' the check after the block proves "N" was stored again.
                       mainForm.miDisable.PerformClick()
                   End Try
                   Assert.Equal("N", tblMisc.Rows(3)("Value"))
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseAllClosesEveryWindowAndExitClosesTheProgram()
        UI.Run(Sub()
                   Dim faq = UI.Open(Of FAQ)()
                   Dim berries = UI.Open(Of Berries)()
                   Dim about = UI.Open(Of About)()
                   ' Closing a calendar unregisters that calendar and no other window.
                   UI.Open(Of Berries)().Close()
                   ' miCloseAll must dispose every child opened above, and with no child left
                   ' miEdit is disabled.
                   mainForm.miCloseAll.PerformClick()
                   Assert.True(faq.IsDisposed)
                   Assert.True(berries.IsDisposed)
                   Assert.True(about.IsDisposed)
                   Assert.False(mainForm.miEdit.Enabled)

                   ' A separate ParentForm is shown so its miExit can be clicked without closing
                   ' the mainForm the other tests share.
                   Dim other As New ParentForm
                   other.Show()
                   other.miExit.PerformClick()
                   Assert.True(other.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub MusicOnOffAndStartOn()
        UI.Run(Sub()
                   ' miOn loads Darkness.mid with playCount 999 so the track repeats; miOff clears
                   ' the URL and unchecks miOn.
                   mainForm.miOn.PerformClick()
                   Assert.Equal("Darkness.mid", mainForm.music.URL)
                   Assert.Equal(999, mainForm.music.settings.playCount)
                   mainForm.miOff.PerformClick()
                   Assert.Equal("", mainForm.music.URL)
                   Assert.False(mainForm.miOn.Checked)

                   ' miStartOn toggles the second row of tblMisc, and a ParentForm shown
                   ' afterwards reads it at start, so it plays at once and shows the item checked.
                   mainForm.miStartOn.PerformClick()
                   Try
                       Assert.Equal("Y", tblMisc.Rows(1)("Value"))
                       Dim nextStart As New ParentForm
                       nextStart.Show()
                       Assert.Equal("Darkness.mid", nextStart.music.URL)
                       Assert.True(nextStart.miStartOn.Checked)
                       nextStart.Close()
                   Finally
                       mainForm.miStartOn.PerformClick()
                   End Try
                   Assert.Equal("N", tblMisc.Rows(1)("Value"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangePlaysABuiltInTrackOrAnOwnFileAndDeletesIt()
        UI.Run(Sub()
                   Dim change = UI.Open(Of Change)()
                   ' Choosing rbGolden and Play stores the track name in the first row of tblMisc,
                   ' plays it and checks miOn.
                   change.rbGolden.Checked = True
                   change.cmdPlay.PerformClick()
                   Assert.Equal("Goldenrod.mid", tblMisc.Rows(0)("Value"))
                   Assert.Equal("Goldenrod.mid", mainForm.music.URL)
                   Assert.True(mainForm.miOn.Checked)

                   ' The file dialog is answered the same way as the colour dialog; the chosen
                   ' path holds an apostrophe, and the stored tblFile row must keep it unchanged.
                   UI.WithModal(Function(f)
                                    change.openFile.FileName = "/music/Rock'n.mid"
                                    f.DialogResult = DialogResult.OK
                                    Return True
                                End Function, AddressOf change.cmdAdd.PerformClick)
                   Assert.Equal("/music/Rock'n.mid", tblFile.Rows(0)("File"))
                   change.rbOther.Checked = True
                   change.lstMusic.SelectedIndex = 0
                   change.cmdPlay.PerformClick()
                   Assert.Equal("/music/Rock'n.mid", mainForm.music.URL)
                   ' Delete removes the only file row, so Play with rbOther then has nothing
                   ' selected, shows exactly one message and leaves the URL empty.
                   change.cmdDelete.PerformClick()
                   Assert.Equal(0, tblFile.Rows.Count)
                   Assert.Equal({"No file selected!"}, UI.Answer(AddressOf change.cmdPlay.PerformClick))
                   Assert.Equal("", mainForm.music.URL)

                   ' Playing the main track and then switching music off leaves playback stopped
                   ' for the tests that follow.
                   change.rbMain.Checked = True
                   change.cmdPlay.PerformClick()
                   mainForm.miOff.PerformClick()
                   change.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryFaqQuestionHasAnAnswer()
        UI.Run(Sub()
                   Dim faq = UI.Open(Of FAQ)()
                   ' The loop starts at index 1 because entry 0 has an empty answer, as the check
                   ' after the loop confirms.
                   For i As Integer = 1 To faq.cboFAQ.Items.Count - 1
                       faq.cboFAQ.SelectedIndex = i
                       Assert.NotEqual("", faq.lblFAQ.Text)
                   Next
                   faq.cboFAQ.SelectedIndex = 0
                   Assert.Equal("", faq.lblFAQ.Text)
                   faq.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DisclaimerMenuShowsTheDisclaimer()
        UI.Run(Sub()
                   ' UI.Answer runs the click and collects the texts of the messages it raised;
                   ' the disclaimer must be the only one.
                   Dim texts = UI.Answer(AddressOf mainForm.miDisclaimer.PerformClick)
                   Assert.Single(texts)
                   Assert.Contains("not be 100% accurate", texts(0))
               End Sub)
    End Sub

    ''' <summary>Clicks the link as the user does and returns the address the browser got.</summary>
    Private Function ClickLink(ByVal link As LinkLabel) As String
        ' The line count before the click is kept so that only a line added by this click is
        ' returned; the loop polls up to 100 times at 50 ms, about five seconds, and returns
        ' Nothing if no new line arrives.
        Const log As String = "/tmp/IExplore.log"
        Dim before As Integer = If(IO.File.Exists(log), IO.File.ReadAllLines(log).Length, 0)
        Dim args As New LinkLabelLinkClickedEventArgs(link.Links(0))
        ' OnLinkClicked is protected, so reflection raises the LinkClicked event for the label's
        ' first link the same way a mouse click does.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {args})
        For wait As Integer = 1 To 100
            If IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Length > before Then Return IO.File.ReadAllLines(log)(before)
            Threading.Thread.Sleep(50)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub AboutAndBoredLinksStartTheBrowserWithTheirAddress()
        UI.Run(Sub()
                   ' Each label's handler must hand the browser its own address, read back as the
                   ' first line the click added to the log.
                   Dim about = UI.Open(Of About)()
                   Assert.Equal("www.homepage.example/", ClickLink(about.llGeocities))
                   about.Close()
                   Dim bored = UI.Open(Of Bored)()
                   Assert.Equal("www.metalknights.com", ClickLink(bored.llMetalKnights))
                   bored.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TextBoxAndListViewColoursAreSavedUnderTheirOwnKind()
        UI.Run(Sub()
                   ' An ExpChart window enables both the EText and DText colour menus, so it holds
                   ' text boxes of both kinds.
                   Dim chart = UI.Open(Of ExpChart)()
                   Assert.True(mainForm.miEText.Enabled)
                   Assert.True(mainForm.miDText.Enabled)
                   ' After reopening, txtChooseName takes the EText fore colour but not the DText
                   ' back colour and txtLvl100 the reverse, which proves each kind is saved and
                   ' applied under its own key.
                   PickColor(mainForm.miETextFC, Color.FromArgb(0, 0, 255))
                   mainForm.miETextSave.PerformClick()
                   PickColor(mainForm.miDTextBC, Color.FromArgb(0, 255, 0))
                   mainForm.miDTextSave.PerformClick()
                   chart.Close()
                   Dim scores = UI.Open(Of Scores)()
                   Assert.True(mainForm.miListView.Enabled)
                   ' Scores enables the ListView menu, and the saved back colour must come back on
                   ' lvScores in a new Scores window.
                   PickColor(mainForm.miLVBackColor, Color.FromArgb(9, 9, 9))
                   mainForm.miLVSaveColors.PerformClick()
                   scores.Close()

                   chart = UI.Open(Of ExpChart)()
                   Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb(), chart.txtChooseName.ForeColor.ToArgb())
                   Assert.NotEqual(Color.FromArgb(0, 255, 0).ToArgb(), chart.txtChooseName.BackColor.ToArgb())
                   Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), chart.txtLvl100.BackColor.ToArgb())
                   Assert.NotEqual(Color.FromArgb(0, 0, 255).ToArgb(), chart.txtLvl100.ForeColor.ToArgb())
                   chart.Close()
                   scores = UI.Open(Of Scores)()
                   Assert.Equal(Color.FromArgb(9, 9, 9).ToArgb(), scores.lvScores.BackColor.ToArgb())
                   scores.Close()
               End Sub)
    End Sub
End Class
