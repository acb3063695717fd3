''' <summary>
''' Takes a numeric trainer ID and a gender choice and shows two class names in text boxes: one
''' picked by the ID modulo 256 then modulo 5, the other by the ID modulo 8. Loading the form runs
''' setup helpers and selects the first gender. Changes to the ID text or the gender re-run Verify,
''' which enables the compute button only when both inputs are present. Keystrokes in the ID box are
''' passed to CheckNumeric.
''' </summary>
Public Class SecretBaseAvatar

    Private Sub SecretBaseAvatar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        ' Setting the index raises SelectedIndexChanged, which runs Verify; the ID box is still
        ' empty at this point, so the button stays disabled.
        cboGender.SelectedIndex = 0
    End Sub
    Private Sub txtID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        Verify()
    End Sub
    Private Sub Verify()
        ' The button is enabled only when a gender is selected and the ID text is non-empty.
        If cboGender.SelectedIndex >= 0 And txtID.Text <> "" Then cmdCompute.Enabled = True Else cmdCompute.Enabled = False
    End Sub
    Private Sub cmdCompute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompute.Click
        Dim intTrainerID As Integer
        Try
            ' The string-to-Integer conversion throws on non-numeric or out-of-range text; the
            ' handler then shows a message and leaves both output boxes unchanged.
            intTrainerID = txtID.Text
        Catch ex As Exception
            MsgBox("Please enter a number!", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        If cboGender.SelectedIndex = 0 Then 'Male
            ' For example, ID 1000 gives 1000 Mod 256 = 232, then 232 Mod 5 = 2, so "Rich Boy". A
            ' negative ID gives a negative remainder that matches no case, so the string stays
            ' Nothing and the box shows empty.
            Dim intSecretBase As Integer = intTrainerID Mod 256 Mod 5
            ' For ID 1000, 1000 Mod 8 = 0, so "Elite Trainer"; non-negative IDs always land in 0
            ' to 7.
            Dim intUnionRoom As Integer = intTrainerID Mod 8
            Dim strSecretBase As String
            Dim strUnionRoom As String

            Select Case intSecretBase
                Case 0
                    strSecretBase = "Youngster"
                Case 1
                    strSecretBase = "Bug Catcher"
                Case 2
                    strSecretBase = "Rich Boy"
                Case 3
                    strSecretBase = "Camper"
                Case 4
                    strSecretBase = "Cool Trainer"
            End Select

            txtSecretBase.Text = strSecretBase

            Select Case intUnionRoom
                Case 0
                    strUnionRoom = "Elite Trainer"
                Case 1
                    strUnionRoom = "Black Belt"
                Case 2
                    strUnionRoom = "Camper"
                Case 3
                    strUnionRoom = "Youngster"
                Case 4
                    strUnionRoom = "Psychic"
                Case 5
                    strUnionRoom = "Bug Catcher"
                Case 6
                    strUnionRoom = "Tamer"
                Case 7
                    strUnionRoom = "Juggler"
            End Select

            txtUnionRoom.Text = strUnionRoom
        Else 'Female
            ' Uses the same indices as the male branch; only the labels differ. ID 1000 gives
            ' "Lady" and "Elite Trainer".
            Dim intSecretBase As Integer = intTrainerID Mod 256 Mod 5
            Dim intUnionRoom As Integer = intTrainerID Mod 8
            Dim strSecretBase As String
            Dim strUnionRoom As String

            Select Case intSecretBase
                Case 0
                    strSecretBase = "Lass"
                Case 1
                    strSecretBase = "Student"
                Case 2
                    strSecretBase = "Lady"
                Case 3
                    strSecretBase = "Picknicker"
                Case 4
                    strSecretBase = "Cool Trainer"
            End Select

            txtSecretBase.Text = strSecretBase

            Select Case intUnionRoom
                Case 0
                    strUnionRoom = "Elite Trainer"
                Case 1
                    strUnionRoom = "Channeler"
                Case 2
                    strUnionRoom = "Picknicker"
                Case 3
                    strUnionRoom = "Lass"
                Case 4
                    strUnionRoom = "Psychic"
                Case 5
                    strUnionRoom = "Fighter Girl"
                Case 6
                    strUnionRoom = "Pokemon Breeder"
                Case 7
                    strUnionRoom = "Beauty"
            End Select

            txtUnionRoom.Text = strUnionRoom
        End If
    End Sub
    Private Sub cboGender_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGender.SelectedIndexChanged
        Verify()
    End Sub

    ''' <summary>
    ''' Passes the key event to CheckNumeric so it can act on each key before it reaches the box.
    ''' </summary>
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        CheckNumeric(e)
    End Sub
End Class
