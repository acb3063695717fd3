''' <summary>
''' Shows, for the Pokemon picked in lstPokemon, which type column of tblStrWeakChart falls into
''' each multiplier ListBox. The result SortedList maps each column name to an integer score.
''' Picking a Pokemon zeroes every score, then SetStrWeak (once per type) and SetAbility adjust the
''' scores, and ShowResults files each key into one ListBox by its score. LoadResultHeaders must
''' fill the keys before any selection is handled.
''' </summary>
Public Class StrWeakChart
    Inherits BaseForm
    ''' <summary>
    ''' Kept sorted by key, so each result ListBox fills in key order.
    ''' </summary>
    Private result As New SortedList

    Private Sub StrWeakChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()

        'Load Pokemons
        LoadListData(lstPokemon, tblPokemon, "Pokemon")

        'Load Resutls Headers
        LoadResultHeaders()
        ' Setting SelectedIndex raises SelectedIndexChanged, which reads result, so the headers
        ' must already be loaded.
        If num <> -1 Then
            lstPokemon.SelectedIndex = num
        End If
    End Sub

    Private Sub LoadResultHeaders()
        Dim count As Integer

        ' Starts at 1 to skip column 0; Add throws if two columns share a name.
        For count = 1 To tblStrWeakChart.Columns.Count - 1
            result.Add(tblStrWeakChart.Columns(count).ToString, 0)
        Next
    End Sub

    Private Sub txtChooseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChooseName.TextChanged
        TypeFind(lstPokemon, txtChooseName.Text)
    End Sub

    Private Sub lstPokemon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPokemon.SelectedIndexChanged
        Dim type1, type2 As String

        If lstPokemon.SelectedIndex >= 0 Then
            '1. Reset values
            ResetValues()

            '2. Get Type1 and Type2 of the pokemon
            type1 = tblPokemon.Rows(lstPokemon.SelectedIndex)("Type1")
            type2 = tblPokemon.Rows(lstPokemon.SelectedIndex)("Type2")

            '3. Get Strength/Weakness of the Type
            '3.1 Type1
            SetStrWeak(type1, result)
            '3.2 Type2
            SetStrWeak(type2, result)

            '4. Get Abilities' Modifications
            SetAbility(lstPokemon.SelectedIndex, result)

            '5. Show Results
            ShowResults()
        End If
    End Sub

    Private Sub ShowResults()
        Dim index As Integer
        Dim key As String

        For index = 0 To result.Count - 1
            key = result.GetKey(index)
            ' Case Else catches every score outside -3 to 2, for example 3 or -4, and lists it as
            ' immune.
            Select Case CType(result(key), Integer)
                Case -3
                    lst8xS.Items.Add(key)
                Case -2
                    lst4xS.Items.Add(key)
                Case -1
                    lst2xS.Items.Add(key)
                Case 0
                    lstNormal.Items.Add(key)
                Case 1
                    lst2xW.Items.Add(key)
                Case 2
                    lst4xW.Items.Add(key)
                Case Else
                    lstImmune.Items.Add(key)
            End Select
        Next
    End Sub

    Private Sub ResetValues()
        Dim index As Integer

        For index = 0 To result.Count - 1
            ' Uses the same column index + 1 keys as LoadResultHeaders, so only existing keys are
            ' reset; clearing the lists below stops results from the previous pick from piling up.
            result(tblStrWeakChart.Columns(index + 1).ToString) = 0
        Next

        lst4xW.Items.Clear()
        lst2xW.Items.Clear()
        lstNormal.Items.Clear()
        lst2xS.Items.Clear()
        lst4xS.Items.Clear()
        lst8xS.Items.Clear()
        lstImmune.Items.Clear()
    End Sub
End Class
