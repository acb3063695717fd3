''' <summary>
''' Computes a derived type and power from six per-stat values entered as numbers from 0 to 31. The
''' type uses the lowest bit of each value and the power uses the second-lowest bit. Each bit gets a
''' fixed weight, the weighted sum falls between 0 and 63, and that sum is scaled into a type index
''' or a power. On load, the boxes are filled from moveList and calculated when that list has
''' entries. Every edit rechecks all six values, and the Calculate button stays disabled while any
''' of them is above 31.
''' </summary>
Public Class HiddenPower
    Inherits BaseForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Styling and the two-column list view are set up first. If moveList has entries, its first
    ''' six fill the boxes in the order HP, Attack, Defense, SpecialA, SpecialD, Speed, and the
    ''' result is calculated immediately.
    ''' </summary>
    Private Sub HiddenPower_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        SetupListView(lvHP, "Type,AP", "85,47")
        If moveList.Count > 0 Then
            txtHP.Text = moveList(0)
            txtAttack.Text = moveList(1)
            txtDefense.Text = moveList(2)
            txtSpecialA.Text = moveList(3)
            txtSpecialD.Text = moveList(4)
            txtSpeed.Text = moveList(5)
            cmdCalculate_Click(cmdCalculate, EventArgs.Empty)
        End If
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        ' Any empty box stops here with a message, so the CDbl conversions below never see empty
        ' text.
        If txtHP.Text = "" Or txtAttack.Text = "" Or txtDefense.Text = "" Or txtSpeed.Text = "" Or txtSpecialA.Text = "" Or txtSpecialD.Text = "" Then
            MsgBox("Please provide all IVs!")
            Exit Sub
        Else
            Dim type, ap As Integer
            ' Mod 2 keeps the lowest bit of each value.
            Dim hpLowBit As Integer = CDbl(txtHP.Text) Mod 2
            Dim attackLowBit As Integer = CDbl(txtAttack.Text) Mod 2
            Dim defenseLowBit As Integer = CDbl(txtDefense.Text) Mod 2
            Dim specialALowBit As Integer = CDbl(txtSpecialA.Text) Mod 2
            Dim specialDLowBit As Integer = CDbl(txtSpecialD.Text) Mod 2
            Dim speedLowBit As Integer = CDbl(txtSpeed.Text) Mod 2
            ' The weights are HP 1, Attack 2, Defense 4, Speed 8, SpecialA 16 and SpecialD 32.
            ' Speed is weighted before the two specials here, even though its text box is read
            ' last.
            Dim resultvalue1 As Integer = GetVal(hpLowBit, 0)
            Dim resultvalue2 As Integer = GetVal(attackLowBit, 1)
            Dim resultvalue3 As Integer = GetVal(defenseLowBit, 2)
            Dim resultvalue4 As Integer = GetVal(speedLowBit, 3)
            Dim resultvalue5 As Integer = GetVal(specialALowBit, 4)
            Dim resultvalue6 As Integer = GetVal(specialDLowBit, 5)
            ' This scales a sum from 0 to 63 down to 0 to 15. For example, all six odd gives
            ' 63*15/63 = 15 ("Dark"), and only HP odd gives floor(15/63) = 0 ("Fighting").
            type = Math.Floor(((resultvalue1 + resultvalue2 + resultvalue3 + resultvalue4 + resultvalue5 + resultvalue6) * 15) / 63)
            Dim theType As String
            theType = GetTheType(type)
            ' A value mod 4 is 2 or 3 exactly when its second-lowest bit is set, which is what
            ' GetPVal tests.
            Dim pvalue1 As Integer = CDbl(txtHP.Text) Mod 4
            Dim pvalue2 As Integer = CDbl(txtAttack.Text) Mod 4
            Dim pvalue3 As Integer = CDbl(txtDefense.Text) Mod 4
            Dim pvalue4 As Integer = CDbl(txtSpeed.Text) Mod 4
            Dim pvalue5 As Integer = CDbl(txtSpecialA.Text) Mod 4
            Dim pvalue6 As Integer = CDbl(txtSpecialD.Text) Mod 4
            Dim presultvalue1 As Integer = GetPVal(pvalue1, 0)
            Dim presultvalue2 As Integer = GetPVal(pvalue2, 1)
            Dim presultvalue3 As Integer = GetPVal(pvalue3, 2)
            Dim presultvalue4 As Integer = GetPVal(pvalue4, 3)
            Dim presultvalue5 As Integer = GetPVal(pvalue5, 4)
            Dim presultvalue6 As Integer = GetPVal(pvalue6, 5)
            ' This scales a sum from 0 to 63 into 30 to 70. With all values at 31 (31 mod 4 = 3)
            ' the sum is 63, giving 40+30 = 70. With all values even and below 2 mod 4 the result
            ' is 30.
            ap = Math.Floor(((presultvalue1 + presultvalue2 + presultvalue3 + presultvalue4 + presultvalue5 + presultvalue6) * 40) / 63 + 30)

            ' The table is rebuilt and the list view cleared on each click, so exactly one result
            ' row is shown.
            Dim hptable As New DataTable
            hptable.Columns.Add("Type")
            hptable.Columns.Add("AP")

            lvHP.Items.Clear()
            Dim hpRow As DataRow = hptable.NewRow
            hpRow(0) = theType
            hpRow(1) = ap
            hptable.Rows.Add(hpRow)
            LoadListViewData(lvHP, hptable, "Type,AP", 0, 0)

        End If

    End Sub
    ''' <summary>
    ''' Returns 2^power when the value mod 4 is 2 or 3, otherwise 0.
    ''' </summary>
    Private Function GetPVal(ByVal stat As Integer, ByVal power As Integer) As Integer
        If stat = 2 Or stat = 3 Then
            Return 2 ^ power
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Maps 0 to 15 onto type names. Any other input leaves thetype unassigned and returns Nothing,
    ''' but the scaled sum passed in always falls between 0 and 15.
    ''' </summary>
    Private Function GetTheType(ByVal hptype As Integer) As Object
        Dim thetype As String
        Select Case hptype
            Case 0
                thetype = "Fighting"
            Case 1
                thetype = "Flying"
            Case 2
                thetype = "Poison"
            Case 3
                thetype = "Ground"

            Case 4
                thetype = "Rock"
            Case 5
                thetype = "Bug"
            Case 6
                thetype = "Ghost"
            Case 7
                thetype = "Steel"

            Case 8
                thetype = "Fire"
            Case 9
                thetype = "Water"
            Case 10
                thetype = "Grass"
            Case 11
                thetype = "Electric"

            Case 12
                thetype = "Psychic"
            Case 13
                thetype = "Ice"
            Case 14
                thetype = "Dragon"
            Case 15
                thetype = "Dark"

        End Select
        Return thetype


    End Function
    ''' <summary>
    ''' Returns 2^power when the low bit is 1, otherwise 0.
    ''' </summary>
    Private Function GetVal(ByVal stat As Integer, ByVal power As Integer) As Integer
        If stat = 1 Then
            Return 2 ^ power
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' One handler filters key presses for all six boxes.
    ''' </summary>
    Private Sub txtAttack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAttack.KeyPress, txtDefense.KeyPress, txtHP.KeyPress, txtSpecialA.KeyPress, txtSpecialD.KeyPress, txtSpeed.KeyPress
        CheckNumeric(e)
    End Sub

    ''' <summary>
    ''' Every edit rechecks all six boxes, not only the one edited, so the button is re-enabled only
    ''' when every value is 31 or less. The message repeats on each edit while any value is too
    ''' high.
    ''' </summary>
    Private Sub txtHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAttack.TextChanged, txtDefense.TextChanged, txtHP.TextChanged, txtSpecialA.TextChanged, txtSpecialD.TextChanged, txtSpeed.TextChanged
        Dim hpTooHigh As Boolean
        Dim attackTooHigh As Boolean
        Dim defenseTooHigh As Boolean
        Dim speedTooHigh As Boolean
        Dim specialATooHigh As Boolean
        Dim specialDTooHigh As Boolean
        hpTooHigh = GetEVValue(txtHP.Text) > 31
        attackTooHigh = GetEVValue(txtAttack.Text) > 31
        defenseTooHigh = GetEVValue(txtDefense.Text) > 31
        speedTooHigh = GetEVValue(txtSpeed.Text) > 31
        specialATooHigh = GetEVValue(txtSpecialA.Text) > 31
        specialDTooHigh = GetEVValue(txtSpecialD.Text) > 31
        If hpTooHigh Or attackTooHigh Or defenseTooHigh Or speedTooHigh Or specialATooHigh Or specialDTooHigh Then
            MsgBox("IV cannot be greater than 31!", MsgBoxStyle.Critical)
            cmdCalculate.Enabled = False
        Else
            cmdCalculate.Enabled = True
        End If
    End Sub
End Class
