Public Class Berries
    Inherits Pokemon2._0.BaseForm
    Dim tblData As New DataTable

    Private Sub Berries_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        SetupListView(lvBerry, "Route,No,Berry,When To Water,Time Left,Pick", "60,35,90,120,120,45")

        tblData.Columns.Add("Route")
        tblData.Columns.Add("No")
        tblData.Columns.Add("Berry")
        tblData.Columns.Add("WhenToWater")
        tblData.Columns.Add("TimeLeft")
        tblData.Columns.Add("Pick")

        LoadBerryData()
    End Sub

    Private Sub LoadBerryData()
        'This function will load the data for all the berries planted

        LoadTable(tblMyBerries, thePath5, "MyBerries", "Route,No,Berry,Planted,LastWatered", "")

        tblData.Rows.Clear()

        Dim Route, No, Berry As String
        Dim i As Integer
        Dim sprout, grow, bloom, complete As Integer
        Dim whenToWater, pickable, timeLeft As String
        Dim PlantedOn, LastWatered As Date
        Dim Diff As Integer
        Dim DiffTotal As Double
        Dim wateredHours As Double
        'Here we will cycle through the table and get the data
        For i = 0 To tblMyBerries.Rows.Count - 1
            Route = tblMyBerries.Rows(i).Item("Route")
            No = tblMyBerries.Rows(i).Item("No")
            Berry = tblMyBerries.Rows(i).Item("Berry")
            whenToWater = ""
            timeLeft = ""
            pickable = "No"
            PlantedOn = tblMyBerries.Rows(i).Item("Planted")
            ' Reset for each row so a missing value does not carry over the previous row's
            ' watering date.
            LastWatered = Nothing
            Try
                LastWatered = tblMyBerries.Rows(i).Item("LastWatered")
            Catch
                'if we have no last watered data then nothing has been watered
            End Try
            ' The berry info values are text such as "5 days"; GetNum reads the number before the
            ' first space.
            sprout = GetNum(tblBerryInfo.Rows(GetRow(tblBerryInfo, "Berry", Berry)).Item("Sprout"))
            grow = GetNum(tblBerryInfo.Rows(GetRow(tblBerryInfo, "Berry", Berry)).Item("Grow"))
            bloom = GetNum(tblBerryInfo.Rows(GetRow(tblBerryInfo, "Berry", Berry)).Item("Bloom"))
            complete = GetNum(tblBerryInfo.Rows(GetRow(tblBerryInfo, "Berry", Berry)).Item("Complete"))
            ' Ticks are 100-nanosecond units, so dividing by TicksPerSecond gives seconds. DiffTotal
            ' is then hours since planting, e.g. 5400 seconds gives 1.5 hours.
            Diff = (Now.Ticks - PlantedOn.Ticks) / TimeSpan.TicksPerSecond
            DiffTotal = Diff / 3600
            ' Hours from planting to the last watering. With no watering recorded, LastWatered
            ' holds the default date (0 ticks), so wateredHours is negative and every stage counts as
            ' not watered.
            wateredHours = (LastWatered.Ticks - PlantedOn.Ticks) / TimeSpan.TicksPerSecond / 3600
            ' Sprout, grow, bloom and complete are hour offsets from planting that mark where each
            ' stage ends. A stage counts as watered only if the last watering falls inside that
            ' same stage's window.
            If DiffTotal >= 0 And DiffTotal < sprout Then
                If wateredHours >= 0 And wateredHours < sprout Then
                    'Sprout - Watered
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, sprout, PlantedOn)
                    ' Countdown to the end of this stage, which is when watering is needed again.
                    whenToWater = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                    timeLeft = "---"
                Else  'not watered
                    whenToWater = "Now"
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, sprout, PlantedOn)
                    ' Not watered, so this column shows "Now" and the other shows how long is left
                    ' to water in this stage.
                    timeLeft = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                End If

            ElseIf DiffTotal >= sprout And DiffTotal < grow Then
                If wateredHours >= sprout And wateredHours < grow Then
                    'Grow - Watered
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, grow, PlantedOn)
                    whenToWater = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                    timeLeft = "---"
                Else  'not watered
                    whenToWater = "Now"
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, grow, PlantedOn)
                    timeLeft = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                End If
            ElseIf DiffTotal >= grow And DiffTotal < bloom Then
                If wateredHours >= grow And wateredHours < bloom Then
                    'Bloom - Watered
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, bloom, PlantedOn)
                    whenToWater = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                    timeLeft = "---"
                Else  'not watered
                    whenToWater = "Now"
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, bloom, PlantedOn)
                    timeLeft = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                End If
            ElseIf DiffTotal >= bloom And DiffTotal < complete Then
                If wateredHours >= bloom And wateredHours < complete Then
                    'Complete - Watered
                    whenToWater = "Finished"
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, complete, PlantedOn)
                    timeLeft = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                Else  'not watered
                    whenToWater = "Now"
                    Dim stageEnd As Date = DateAdd(DateInterval.Hour, complete, PlantedOn)
                    timeLeft = ConvertSecToHHMMSS((stageEnd.Ticks - Now.Ticks) / TimeSpan.TicksPerSecond)
                End If
            Else
                whenToWater = "Finished"
                timeLeft = "---"
                ' Only plantings past the complete offset can be picked.
                pickable = "Yes"
            End If

            Dim row As DataRow = tblData.NewRow
            row(0) = Route
            row(1) = No
            row(2) = Berry
            ' These texts ("Now", "---", "Finished", "Yes") are matched by the timer and selection
            ' handlers, so changing them here means changing them there too.
            row(3) = whenToWater
            row(4) = timeLeft
            row(5) = pickable
            tblData.Rows.Add(row)
        Next

        ' The field list must follow the same order as the list view columns, because sub-items
        ' are read by index elsewhere.
        Me.LoadListViewData(lvBerry, tblData, "Route,No,Berry,WhenToWater,TimeLeft,Pick", 0, tblData.Rows.Count - 1)

        ' Clearing the list does not raise SelectedIndexChanged under Mono, so the buttons are set
        ' here for the now empty selection.
        lvBerry_SelectedIndexChanged(lvBerry, EventArgs.Empty)

        ' Every handler that reloads the list stops the timer first; this restarts it once the
        ' list is filled.
        tmrBerry.Start()

    End Sub

    ''' <summary>
    ''' The result splits on spaces into number, unit, number, unit, number, unit, which Sub1Sec
    ''' relies on. For example, 3725 gives "01 HH 02 MM 05 SS".
    ''' </summary>
    Private Function ConvertSecToHHMMSS(ByVal val As Integer) As String

        Dim hh As Integer = Math.Floor(val / 3600)
        Dim mm As Integer = Math.Floor((val - (hh * 3600)) / 60)
        Dim ss As Integer = val - (hh * 3600) - (mm * 60)
        Dim retstr As String = ""
        If hh < 10 Then
            retstr = retstr & "0"
        End If
        retstr = retstr & CStr(hh) & " HH "

        If mm < 10 Then
            retstr = retstr & "0"
        End If
        retstr = retstr & CStr(mm) & " MM "

        If ss < 10 Then
            retstr = retstr & "0"
        End If
        retstr = retstr & CStr(ss) & " SS"

        ConvertSecToHHMMSS = retstr
    End Function

    ''' <summary>
    ''' The text must have a space after the number, since the loop stops only at a space.
    ''' </summary>
    Private Function GetNum(ByVal val As String) As Integer
        'Here we will take a string like 5 days and get the 5 from it

        Dim i As Integer = 0
        Dim retstr As String = ""

        'loop until we hit the " "

        Do While Not val.Chars(i) = " "
            retstr = retstr & val.Chars(i)
            i = i + 1
        Loop

        GetNum = CInt(retstr)

    End Function

    Private Sub lvBerry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBerry.SelectedIndexChanged
        ' MultiSelect is off, so this holds at most one item.
        Dim lvItem As ListView.SelectedListViewItemCollection = New ListView.SelectedListViewItemCollection(lvBerry)

        'disable the buttons
        cmdWater.Enabled = False
        cmdPick.Enabled = False
        cmdRemove.Enabled = False

        'If we have one selected then we will enable the picture screen and enable the pick button if pickable and water butter if waterable
        If lvItem.Count = 1 Then
            cmdRemove.Enabled = True
            ' Sub-item indices follow the column order set in LoadBerryData.
            If lvItem(0).SubItems(5).Text = "Yes" Then
                cmdPick.Enabled = True
            End If
            If lvItem(0).SubItems(3).Text = "Now" Then
                cmdWater.Enabled = True
            End If

            Dim RouteVal As String = lvItem(0).SubItems(0).Text

            ' Hyphens in the route become underscores to match the picture file names.
            RouteVal = RouteVal.Replace("-", "_")

            ' Both images are loaded before either is assigned, so if one file fails, both boxes are
            ' emptied rather than keep another route's pictures.
            Try
                Dim png1 As System.Drawing.Image = New Bitmap("Pics/Berries/rt" & RouteVal & ".png")
                Dim png2 As System.Drawing.Image = New Bitmap("Pics/Berries/rt" & RouteVal & "-map.png")
                picLoc.Image = png1
                picMap.Image = png2

            Catch ex As Exception
                picLoc.Image = Nothing
                picMap.Image = Nothing
            End Try


        Else
            'Nothing selected
        End If
    End Sub

    ''' <summary>
    ''' Expects the format from ConvertSecToHHMMSS. For example, "01 HH 00 MM 00 SS" becomes "00 HH
    ''' 59 MM 59 SS", and "00 HH 00 MM 00 SS" returns "".
    ''' </summary>
    Private Function Sub1Sec(ByVal val As String) As String
        'Here we will remove 1 second from the time - this will also borrow from the next unit, like 1 hour 0 minutes 0 seconds to 0 hours 59 minutes 59 seconds
        Dim valarr As Array = val.Split(" ")

        'first subtract the seconds and see if this would go below zero, in which case we borrow from the minutes
        valarr(4) = valarr(4) - 1
        If valarr(4) = -1 Then

            'Borrow from the minutes, and from the hours if the minutes go below zero as well
            valarr(4) = 59
            valarr(2) = valarr(2) - 1
            If valarr(2) = -1 Then
                valarr(2) = 59
                valarr(0) = valarr(0) - 1
                If valarr(0) = -1 Then
                    'The time is up
                    Return ""
                End If
            End If

        End If

        Return ConvertSecToHHMMSS((valarr(0) * 3600) + (valarr(2) * 60) + valarr(4))
    End Function

    ''' <summary>
    ''' Runs every 1000 ms and counts down shown times locally; the database is read again only when
    ''' a countdown runs out.
    ''' </summary>
    Private Sub tmrBerry_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBerry.Tick
        'first we run through the list to see if we need to change any items...we wont reload it for 1 sec
        Dim RetVal As String

        For i As Integer = 0 To lvBerry.Items.Count - 1
            'If the water on is now (or the last stage is watered), then we have to go down until done
            If lvBerry.Items(i).SubItems(3).Text = "Now" Or (lvBerry.Items(i).SubItems(3).Text = "Finished" And Not lvBerry.Items(i).SubItems(4).Text = "---") Then
                'This item will continue to grow smaller
                RetVal = Sub1Sec(lvBerry.Items(i).SubItems(4).Text)
                'if we get nothing back then this time is up so stop to avoid errors
                If RetVal = "" Then
                    'Stop time, clear and restart as the next item will be at zero next
                    tmrBerry.Stop()
                    ' The list is rebuilt from stored dates so the stage is worked out again, and
                    ' Exit Sub is needed because the items being looped over were just cleared.
                    lvBerry.Items.Clear()
                    LoadBerryData()
                    Exit Sub
                End If
                lvBerry.Items(i).SubItems(4).Text = RetVal
            ElseIf lvBerry.Items(i).SubItems(4).Text = "---" And Not lvBerry.Items(i).SubItems(3).Text = "Finished" Then
                'This will decrease and once it hits zero it will become ready to water
                RetVal = Sub1Sec(lvBerry.Items(i).SubItems(3).Text)
                'if we get nothing back then this time is up so stop to avoid errors
                If RetVal = "" Then
                    'Stop time, clear and restart as the next item will be at zero next
                    tmrBerry.Stop()
                    lvBerry.Items.Clear()
                    LoadBerryData()
                    Exit Sub
                End If
                lvBerry.Items(i).SubItems(3).Text = RetVal
            End If
        Next


    End Sub

    Private Sub cmdWater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWater.Click
        'This function will update the Last Watered
        tmrBerry.Stop()


        Dim lvItem As ListView.SelectedListViewItemCollection = New ListView.SelectedListViewItemCollection(lvBerry)
        Dim LastWatered As ArrayList
        Dim Route, No As String


        'Get the main information
        SetPath = thepath5
        Dim i As Integer
        Route = lvItem(0).SubItems(0).Text
        No = lvItem(0).SubItems(1).Text
        'set i to the one selected
        For i = 0 To lvBerry.Items.Count - 1
            If lvBerry.Items(i).SubItems(0).Text = Route And lvBerry.Items(i).SubItems(1).Text = No Then
                ' If the row was not found, i ends at the item count; either way it is clamped to
                ' the last row after the reload.
                i = i + 4 'so if the timer kicks in first then it will be on the one you clicked
                Exit For
            End If
        Next

        'Now we update it all
        LastWatered = GetSplitData("LastWatered")

        'Now we can set our item we want to change to a new value, this is the form data
        Dim NewLastWatered As New ArrayList
        'We always put this array we are setting in brackets []
        NewLastWatered.Add("#" & CStr(Now) & "#")

        ' Route and No together pick the planting row; single quotes are doubled so the text
        ' cannot end the string literal.
        UpdateData("[MyBerries]", LastWatered, NewLastWatered, "Where [Route] = '" & Route.Replace("'", "''") & "' and [No] = '" & No.Replace("'", "''") & "'")

        cmdWater.Enabled = False

        'Now reload the list
        lvBerry.Items.Clear()

        LoadBerryData()

        If i > lvBerry.Items.Count - 1 Then
            i = lvBerry.Items.Count - 1
        End If


        lvBerry.Items(i).EnsureVisible()

    End Sub

    Private Sub cmdPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPick.Click
        'This function will remove the pick item from the table
        tmrBerry.Stop()

        Dim lvItem As ListView.SelectedListViewItemCollection = New ListView.SelectedListViewItemCollection(lvBerry)
        Dim Route, No As String

        'Get the main information
        SetPath = thepath5

        Route = lvItem(0).SubItems(0).Text
        No = lvItem(0).SubItems(1).Text

        cmdPick.Enabled = False

        ' The same Route and No key as in the water handler; quotes are doubled for the same
        ' reason.
        DeleteData("MyBerries", "Where [Route] = '" & Route.Replace("'", "''") & "' and [No] = '" & No.Replace("'", "''") & "'")

        lvBerry.Items.Clear()
        LoadBerryData()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        'Here we will plant some berries and add them
        Dim PlantBerries As New PlantBerries
        ' Stopped while the dialog is open; LoadBerryData starts it again.
        tmrBerry.Stop()
        'show the form so we can get the berry information
        PlantBerries.ShowDialog()
        PlantBerries.Dispose()

        lvBerry.Items.Clear()
        LoadBerryData()

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        ' Deletes the row just like Pick does, so it asks for confirmation first.
        Dim Answer As MsgBoxResult = MsgBox("Only use this if you made a mistake.  Are you sure?", MsgBoxStyle.YesNo)
        If Answer = MsgBoxResult.Yes Then
            'This function will remove the pick item from the table
            tmrBerry.Stop()

            Dim lvItem As ListView.SelectedListViewItemCollection = New ListView.SelectedListViewItemCollection(lvBerry)
            Dim Route, No As String

            'Get the main information
            SetPath = thepath5

            Route = lvItem(0).SubItems(0).Text
            No = lvItem(0).SubItems(1).Text

            cmdPick.Enabled = False

            DeleteData("MyBerries", "Where [Route] = '" & Route.Replace("'", "''") & "' and [No] = '" & No.Replace("'", "''") & "'")

            lvBerry.Items.Clear()
            LoadBerryData()
        End If
    End Sub


End Class
