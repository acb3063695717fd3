''' <summary>
''' Checks the program's start through UI.Run, which starts the program once on a shared UI thread
''' before any test body runs, so both tests see the same loaded tables and start messages.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ProgramStartsWithAllTablesAndTheDisclaimerOnce()
        UI.Run(Sub()
                   For Each table As DataTable In {tblMyPokemon, tblColors, tblQuiz, tblFile, tblAbilities, tblExpChart, tblHMs,
                       tblHoldItems, tblItems, tblMisc, tblMoves, tblPersonality, tblPokemon, tblPokemonEV, tblPokeMoves,
                       tblStrWeakChart, tblTMs, tblTrainers, tblBerryInfo, tblBerryRoutes}
                       Assert.NotNull(table)
                   Next
                   Assert.Equal(5, tblMisc.Rows.Count)
                   Assert.True(mainForm.Visible)
                   ' StartMessages holds the message box texts that Answer collected during that
                   ' one shared start, so exactly one box came up.
                   Assert.Single(UI.StartMessages)
                   Assert.StartsWith("Disclaimer", UI.StartMessages(0))

                   ' The next start reads the stored flag and shows no disclaimer.
                   LoadTables()
                   Dim again As New ParentForm
                   ' Answer closes each message box that Show raises and returns their texts, so
                   ' an empty list means Show raised none.
                   Assert.Empty(UI.Answer(AddressOf again.Show))
                   again.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MissingDatabaseStopsTheStartWithJetsMessage()
        UI.Run(Sub()
                   Dim table As DataTable = Nothing
                   ' LoadTable must throw for a database file that does not exist, and the message
                   ' must name the file.
                   Dim ex = Assert.Throws(Of IO.FileNotFoundException)(Sub() LoadTable(table, "Nowhere.mdb", "Misc", "Index,Value", ""))
                   Assert.Contains("Nowhere.mdb", ex.Message)
               End Sub)
    End Sub
End Class
