' A form for recording a berry planting: the user picks a berry and a route, sees the route's
' pictures, chooses a free numbered spot and saves the planting as a MyBerries row. The text boxes
' hand their text to TypeFind to move through the two lists. Choosing a route works out which
' spots are still free from tblBerryRoutes and tblMyBerries. Planting inserts the row and then
' reloads tblMyBerries, so the next route choice counts the new spot as taken.
Partial Public Class PlantBerries

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The berry and route lists are filled here from their tables, so both tables must already be
    ''' loaded when the form opens.
    ''' </summary>
    Private Sub PlantBerries_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadListData(lstBerry, tblBerryInfo, "Berry")
        LoadListData(lstRoute, tblBerryRoutes, "Route")
    End Sub
    Private Sub txtBerry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBerry.TextChanged
        TypeFind(lstBerry, txtBerry.Text)
    End Sub
    Private Sub txtRoute_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRoute.TextChanged
        TypeFind(lstRoute, txtRoute.Text)
    End Sub
    Private Sub lstRoute_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstRoute.SelectedIndexChanged
        ' Clearing the selection after a planting raises this event with -1, and this guard skips
        ' all the work in that case.
        If lstRoute.SelectedIndex <> -1 Then
            Dim RouteLen As Integer
            Dim theText As String = CStr(lstRoute.SelectedItem)
            ' A route listed as 110-111 looks for rt110_111.png and rt110_111-map.png.
            theText = theText.Replace("-", "_")
            Dim img2 As Image
            Dim img1 As Image
            ' A missing picture empties both boxes rather than leave the previous route's shown.
            Try
                img1 = New Bitmap("Pics/Berries/rt" & theText & ".png")
                img2 = New Bitmap("Pics/Berries/rt" & theText & "-map.png")
                picLoc.Image = img1
                picMap.Image = img2
            Catch e1 As Exception
                picLoc.Image = Nothing
                picMap.Image = Nothing
            End Try
            cboLoc.Items.Clear()
            Dim i As Integer

            ' RouteLen stays 0 when no row matches the route, so no spots are offered and the
            ' "maximum" message is shown.
            For i = 0 To tblBerryRoutes.Rows.Count - 1
                If lstRoute.SelectedItem = tblBerryRoutes.Rows(i).Item("Route") Then
                    RouteLen = tblBerryRoutes.Rows(i).Item("Amount")
                    Exit For
                End If
            Next
            Dim alreadyPlanted As New ArrayList
            For i = 0 To tblMyBerries.Rows.Count - 1
                If tblMyBerries.Rows(i).Item("Route") = lstRoute.SelectedItem Then
                    alreadyPlanted.Add(tblMyBerries.Rows(i).Item("No"))
                End If
            Next
            ' Spots run from 1 to the route's Amount, and any whose text is among the route's
            ' stored No values is left out; with Amount 4 and No "2" stored, the list holds 1, 3
            ' and 4.
            For i = 1 To RouteLen
                If Not alreadyPlanted.Contains(CStr(i)) Then cboLoc.Items.Add(i)
            Next
            If cboLoc.Items.Count > 0 Then
                cboLoc.SelectedIndex = 0
            Else
                MsgBox("You have already planted the maximum allowed!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub
    Private Sub cmdPlant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlant.Click
        If lstBerry.SelectedIndex < 0 Then
            MsgBox("Please select a berry to plant!", MsgBoxStyle.Critical)
            Return
        End If
        If lstRoute.SelectedIndex < 0 Then
            MsgBox("Please select a route to plant on!", MsgBoxStyle.Critical)
            Return
        End If
        If cboLoc.SelectedIndex < 0 Then
            MsgBox("You have already planted the maximum allowed!", MsgBoxStyle.Critical)
            Return
        End If
        Dim theInsert As New ArrayList
        ' Text values are wrapped in single quotes, with any quote inside doubled, and dates are
        ' wrapped in # signs, so each entry is a ready-made literal in column order Route, No,
        ' Berry, Planted, LastWatered.
        theInsert.Add("'" & Replace(CStr(lstRoute.SelectedItem), "'", "''") & "'")
        theInsert.Add("'" & Replace(CStr(cboLoc.SelectedItem), "'", "''") & "'")
        theInsert.Add("'" & Replace(CStr(lstBerry.SelectedItem), "'", "''") & "'")
        theInsert.Add("#" & Now & "#")
        If cbWater.Checked Then
            theInsert.Add("#" & CStr(DateAdd(DateInterval.Second, 10, Now())) & "#")
        Else
            ' An unwatered planting gets the fixed 1/1/1970 midnight date as its last-watered
            ' value.
            theInsert.Add("#1/1/1970 12:00:00 AM#")
        End If
        ' SetPath is pointed at thePath5, the same path the reload below reads MyBerries from.
        SetPath = thePath5
        InsertData("MyBerries", theInsert)
        MsgBox("Planted " & CStr(lstBerry.SelectedItem) & " on Route " & CStr(lstRoute.SelectedItem) & " at location " & CStr(cboLoc.SelectedItem) & ".", MsgBoxStyle.Information)
        cbWater.Checked = False
        lstBerry.SelectedIndex = -1
        lstRoute.SelectedIndex = -1
        cboLoc.SelectedIndex = -1
        ' Reloading keeps tblMyBerries in step with the new row, so the spot just used is left out
        ' the next time a route is picked.
        LoadTable(tblMyBerries, thePath5, "MyBerries", "Route,No,Berry,Planted,LastWatered", "")
    End Sub

End Class
