''' <summary>
''' Shared base for the program's forms: it stores and applies per-form colors kept in a Color table
''' under thePath3, and offers helpers for filling ListBoxes, ComboBoxes and ListViews from
''' DataTables and for type, ability and move-range lookups. Color rows are keyed by the form's
''' Text, or by the Text plus a suffix (LV, LB, BTN, TBE, TBD) for one kind of child control, and
''' each key has a Fore row and a Back row. CheckColor and CheckControlsColor add missing rows,
''' SetColor applies them from the cached tblColors, and SaveColor or SaveControlColor write changes
''' back, so seeding before SetColor lets a first-time form find its rows. Every write reloads
''' tblColors so other forms read the new values at once. Activation and closing register and
''' unregister the form through SetCurrentForm and mainForm.RemoveForm.
''' </summary>
Public Class BaseForm
    Inherits System.Windows.Forms.Form

#Region "Methods"

#Region "Always in Form"

    'ID is a local value while uniqueID is a global value..
    'This gives each form a specific ID
    Protected ID As Integer
    ''' <summary>
    ''' Runs when an MDI child of this form is activated, and records this form, not the child, as
    ''' the current one.
    ''' </summary>
    Private Sub PokeForm_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
        'This part of the code is needed in a child form
        SetCurrentForm(Me)
    End Sub
    ''' <summary>
    ''' Returns the ID boxed as Object; it holds whatever SetID last assigned, or 0 if SetID was
    ''' never called.
    ''' </summary>
    Public ReadOnly Property GetID() As Object
        'This will be used for keeping track of the forms, temp..
        Get
            Return ID
        End Get
    End Property

    'Can't create rows or tables at runtime so, here we create arrays.
    Protected moveList As New ArrayList
    ''' <summary>
    ''' Replaces the moveList reference with the caller's ArrayList, so the caller and this form
    ''' then work on the same list object.
    ''' </summary>
    Friend WriteOnly Property PassData() As ArrayList
        Set(ByVal Value As ArrayList)
            moveList = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns True only for the nine listed type names and for the empty string, and False for any
    ''' other text.
    ''' </summary>
    Friend Function isPhysical(ByVal type As String)
        If type = "Normal" Or type = "Bug" Or type = "Ghost" _
            Or type = "Rock" Or type = "Flying" Or type = "Steel" _
            Or type = "Poison" Or type = "Fighting" Or type = "Ground" _
            Or type = "" Then
            Return True
        Else
            Return False
        End If
    End Function

    'Will convert every key entry into a numeric
    Friend Sub CheckNumeric(ByRef e As System.Windows.Forms.KeyPressEventArgs)
        ' Allows BackSpace 
        Select Case e.KeyChar
            ' Digits and the backspace character fall through with nothing done, so the key
            ' reaches the control as usual.
            Case "0"c To "9"c, ChrW(Keys.Back)
            Case Else
                ' Any other key beeps, and setting Handled to True stops the control from
                ' receiving the character.
                Beep()
                e.Handled = True
        End Select
    End Sub

#End Region 'Are used in all forms; IE CheckNumeric would have to be 
    'written in each form where as here it can be used in any form and any
    'text box.

#Region "Colors"

    'Doubles the single quotes so a text can be placed inside a quoted SQL literal
    Private Function SqlText(ByVal value As String) As String
        ' Each single quote becomes two, e.g. O'Brien becomes O''Brien, so the text can sit inside
        ' a quoted SQL literal; every Where clause and inserted name below that uses a form's Text
        ' goes through this.
        Return Replace(value, "'", "''")
    End Function

    Protected Sub CheckColor()
        'Gives each form a place to store the form color
        If Me.Text = "Select Moves" Then
            ' The title is changed before the lookup, so this form stores and reads its colors
            ' under the key Plan.
            Me.Text = "Plan"
        End If

        SetPath = thePath3
        Dim list As New ArrayList
        list.Add("Form")
        ' Only existence matters here, so just the Form column is selected.
        Dim results As DataTable = SelectData("Color", list, "Where Form = '" & _
            SqlText(Me.Text) & "'")
        ' No row for this form yet, so a Fore row and a Back row are seeded; list entries are SQL
        ' literals, with text wrapped in single quotes and numbers left bare.
        If results.Rows.Count = 0 Then
            list.Clear()
            list.Add("'" & SqlText(Me.Text) & "'")
            list.Add(0)
            list.Add(0)
            list.Add(0)
            ' The Fore row gets RGB 0,0,0 and the Back row RGB 212,208,200.
            list.Add("'Fore'")
            InsertData("Color", list)
            list.Clear()
            list.Add("'" & SqlText(Me.Text) & "'")
            list.Add(212)
            list.Add(208)
            list.Add(200)
            list.Add("'Back'")
            InsertData("Color", list)
            ' tblColors is reloaded so SetColor, which reads only the cached table, sees the new
            ' rows.
            LoadTable(tblColors, thePath3, "Color", "Form,Red,Blue,Green,Ground", _
                "Order By Form, Ground")
        End If
    End Sub
    Protected Sub CheckControlsColor()
        SetPath = thePath3
        Dim list As New ArrayList
        list.Add("Form")
        ' Like with a trailing % matches every key that starts with the form's Text, which
        ' includes the control keys built from it.
        Dim results As DataTable = SelectData("Color", list, "Where Form Like '" & _
            SqlText(Me.Text) & "%'")
        ' Exactly two rows means only the form's own Fore and Back rows exist, so the five control
        ' keys are seeded; once any control key has been added the count is no longer two and this
        ' is skipped.
        If results.Rows.Count = 2 Then
            ' The new control passed in is only a marker of which kind of control to look for, and
            ' it is never added to the form.
            CheckControl(New ListView, Me.Text & "LV", 255, 255, 0, 0, 0, 0, False)
            CheckControl(New ListBox, Me.Text & "LB", 0, 0, 0, 255, 255, 255, False)
            CheckControl(New Button, Me.Text & "BTN", 0, 0, 0, 212, 208, 200, False)
            CheckControl(New TextBox, Me.Text & "TBE", 0, 0, 0, 255, 255, 255, False)
            ' TBE and TBD share the TextBox type and differ by the last argument, which is matched
            ' against ReadOnly: False for TBE, True for TBD.
            CheckControl(New TextBox, Me.Text & "TBD", 0, 0, 0, 212, 208, 200, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds Fore and Back rows for one control key, but only when the key has no rows and the form
    ''' has at least one direct child of the marker's kind.
    ''' </summary>
    Private Sub CheckControl(ByVal cntl As Control, ByVal formText As String, _
        ByVal fcR As Integer, ByVal fcG As Integer, ByVal fcB As Integer, ByVal bcR As Integer, _
        ByVal bcG As Integer, ByVal bcB As Integer, ByVal disabled As Boolean)
        SetPath = thePath3
        Dim list As New ArrayList
        list.Add("Form")
        Dim results As DataTable = SelectData("Color", list, "Where Form = '" & _
            SqlText(formText) & "'")
        If results.Rows.Count = 0 Then
            Dim hasControl As Boolean = False
            Dim j As Integer
            ' Me.Controls holds only direct children, so controls inside panels or group boxes are
            ' not found by this loop.
            For j = 0 To Me.Controls.Count - 1
                If TypeOf cntl Is ListView AndAlso TypeOf Me.Controls.Item(j) Is ListView Then
                    hasControl = True
                ElseIf TypeOf cntl Is ListBox AndAlso TypeOf Me.Controls.Item(j) Is ListBox Then
                    hasControl = True
                ElseIf TypeOf cntl Is Button AndAlso TypeOf Me.Controls.Item(j) Is Button Then
                    hasControl = True
                ElseIf TypeOf cntl Is TextBox AndAlso _
                    TypeOf Me.Controls.Item(j) Is TextBox AndAlso _
                    CType(Me.Controls.Item(j), TextBox).ReadOnly = disabled Then
                    hasControl = True
                End If
                If hasControl = True Then Exit For
            Next

            ' If the form has no such control, nothing is written and the key stays absent, so
            ' CheckFor later finds no rows for it.
            If hasControl = True Then
                Dim list1 As New ArrayList
                list1.Add("'" & SqlText(formText) & "'")
                list1.Add(fcR)
                list1.Add(fcG)
                list1.Add(fcB)
                list1.Add("'Fore'")
                InsertData("Color", list1)
                list1.Clear()
                list1.Add("'" & SqlText(formText) & "'")
                list1.Add(bcR)
                list1.Add(bcG)
                list1.Add(bcB)
                list1.Add("'Back'")
                InsertData("Color", list1)
                ' Reloaded so later lookups against the cache include the new key.
                LoadTable(tblColors, thePath3, "Color", "Form,Red,Blue,Green,Ground", _
                    "Order By Form, Ground")
            End If
        End If
    End Sub

    Protected Sub SetColor()
        'Find the color for the current form, for both fore and back ground colors
        'Set it
        Dim bc As Color
        Dim fc As Color
        Dim i As Integer
        ' tblColors is ordered by Form then Ground, so for one form the Back row comes before the
        ' Fore row; bc is set first and the loop stops at Fore.
        For i = 0 To tblColors.Rows.Count - 1
            If tblColors.Rows(i).Item("Form") = Me.Text Then
                If tblColors.Rows(i).Item("Ground") = "Fore" Then
                    fc = Color.FromArgb(CType(tblColors.Rows(i).Item("Red"), Integer), _
                        CType(tblColors.Rows(i).Item("Green"), Integer), _
                        CType(tblColors.Rows(i).Item("Blue"), Integer))
                    Exit For
                Else
                    bc = Color.FromArgb(CType(tblColors.Rows(i).Item("Red"), Integer), _
                        CType(tblColors.Rows(i).Item("Green"), Integer), _
                        CType(tblColors.Rows(i).Item("Blue"), Integer))
                End If
            End If
        Next
        ' If tblColors has no rows for this Text, fc and bc stay at the default Color value when
        ' they are applied.
        SetNewColor(fc, bc)

        ' Control colors are applied only while the main form's disable menu item is unchecked;
        ' the form's own colors are set either way.
        If Not mainForm.miDisable.Checked Then
            CheckFor(New ListView, Me.Text & "LV", False)
            CheckFor(New ListBox, Me.Text & "LB", False)
            CheckFor(New Button, Me.Text & "BTN", False)
            CheckFor(New TextBox, Me.Text & "TBE", False)
            CheckFor(New TextBox, Me.Text & "TBD", True)
        End If

    End Sub
    Friend Sub SetNewColor(ByVal fc As Color, ByVal bc As Color)
        'Set the form fore and back ground color
        Me.ForeColor = fc
        Me.BackColor = bc
    End Sub
    ''' <summary>
    ''' Reads the Fore and Back rows for one control key straight from the Color table and applies
    ''' them to every matching control.
    ''' </summary>
    Private Sub CheckFor(ByVal cntl As Control, ByVal formText As String, _
        ByVal disabled As Boolean)
        Dim bc As Color
        Dim fc As Color
        Dim list As New ArrayList
        'Find for what the color is for the current command button in the form
        'Set it
        list.Add("Form")
        list.Add("Red")
        list.Add("Green")
        list.Add("Blue")
        list.Add("Ground")

        ' Order By Ground puts the Back row first, so bc is read before the loop stops at the Fore
        ' row.
        Dim results As DataTable = SelectData("Color", list, "Where Form = '" & _
            SqlText(formText) & "' Order By Form, Ground")
        ' A key with no rows leaves the controls unchanged.
        If results.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To tblColors.Rows.Count - 1
                If results.Rows(i).Item("Ground") = "Fore" Then
                    fc = Color.FromArgb(CType(results.Rows(i).Item("Red"), Integer), _
                        CType(results.Rows(i).Item("Green"), Integer), _
                        CType(results.Rows(i).Item("Blue"), Integer))
                    Exit For
                Else
                    bc = Color.FromArgb(CType(results.Rows(i).Item("Red"), Integer), _
                        CType(results.Rows(i).Item("Green"), Integer), _
                        CType(results.Rows(i).Item("Blue"), Integer))
                End If
            Next
            SetNewControlColor(cntl, fc, bc, disabled)
        End If

    End Sub
    ''' <summary>
    ''' Colors every direct child of the marker's kind, with no early exit, while read-only
    ''' TextBoxes and editable ones are told apart by the disabled flag.
    ''' </summary>
    Friend Sub SetNewControlColor(ByVal cntl As Control, ByVal fc As Color, _
        ByVal bc As Color, ByVal disabled As Boolean)

        Dim i As Integer
        For i = 0 To Me.Controls.Count - 1
            If TypeOf cntl Is ListView AndAlso TypeOf Me.Controls.Item(i) Is ListView Then
                Controls.Item(i).ForeColor = fc
                Controls.Item(i).BackColor = bc
            ElseIf TypeOf cntl Is ListBox AndAlso TypeOf Me.Controls.Item(i) Is ListBox Then
                Controls.Item(i).ForeColor = fc
                Controls.Item(i).BackColor = bc
            ElseIf TypeOf cntl Is Button AndAlso TypeOf Me.Controls.Item(i) Is Button Then
                Controls.Item(i).ForeColor = fc
                Controls.Item(i).BackColor = bc
            ElseIf TypeOf cntl Is TextBox AndAlso _
                TypeOf Me.Controls.Item(i) Is TextBox AndAlso _
                CType(Me.Controls.Item(i), TextBox).ReadOnly = disabled Then
                Controls.Item(i).ForeColor = fc
                Controls.Item(i).BackColor = bc
            End If
        Next

    End Sub

    ''' <summary>
    ''' Takes the colors from the first direct child of the marker's kind and writes them over the
    ''' key's Fore and Back rows.
    ''' </summary>
    Friend Sub SaveControlColor(ByVal cntl As Control, ByVal formText As String, _
        ByVal disabled As Boolean)
        SetPath = thePath3
        'Change the cmd button color in the current form and reload it 
        'so it is available in other forms
        Dim i As Integer
        Dim bc As Color
        Dim fc As Color
        ' Exit For in each branch means only the first matching control is read, so all controls
        ' of that kind are assumed to share its colors.
        For i = 0 To Me.Controls.Count - 1
            If TypeOf cntl Is ListView = True And TypeOf Me.Controls.Item(i) Is ListView = True Then
                fc = Me.Controls.Item(i).ForeColor
                bc = Me.Controls.Item(i).BackColor
                Exit For
            ElseIf TypeOf cntl Is ListBox = True And TypeOf Me.Controls.Item(i) Is ListBox = True Then
                fc = Me.Controls.Item(i).ForeColor
                bc = Me.Controls.Item(i).BackColor
                Exit For
            ElseIf TypeOf cntl Is Button = True And TypeOf Me.Controls.Item(i) Is Button = True Then
                fc = Me.Controls.Item(i).ForeColor
                bc = Me.Controls.Item(i).BackColor
                Exit For
            ElseIf TypeOf cntl Is TextBox = True And TypeOf Me.Controls.Item(i) Is TextBox = True _
                AndAlso CType(Me.Controls.Item(i), TextBox).ReadOnly = disabled Then
                fc = Me.Controls.Item(i).ForeColor
                bc = Me.Controls.Item(i).BackColor
                Exit For
            End If
        Next
        Dim list2 As New ArrayList
        Dim list3 As New ArrayList
        ' Fore and Back are updated separately, each selected by Form and Ground together.
        Dim where As String = "Where Form = '" & SqlText(formText) & "' and Ground = 'Fore'"
        list2.Add("Red")
        list2.Add("Green")
        list2.Add("Blue")
        list3.Add(fc.R)
        list3.Add(fc.G)
        list3.Add(fc.B)
        ' Only the R, G and B components are saved; alpha is not stored.
        UpdateData("Color", list2, list3, where)

        list2.Clear()
        list3.Clear()
        where = "Where Form = '" & SqlText(formText) & "' and Ground = 'Back'"
        list2.Add("Red")
        list2.Add("Green")
        list2.Add("Blue")
        list3.Add(bc.R)
        list3.Add(bc.G)
        list3.Add(bc.B)
        UpdateData("Color", list2, list3, where)

        ' Reloads tblColors so any form calling SetColor afterwards picks up the change.
        LoadTable(tblColors, thePath3, "Color", "Form,Red,Blue,Green,Ground", _
            "Order By Form, Ground")

    End Sub
    ''' <summary>
    ''' Writes the form's current ForeColor and BackColor over its Fore and Back rows; the rows must
    ''' already exist, since UpdateData is used and nothing is inserted.
    ''' </summary>
    Friend Sub SaveColor()
        'Save the new color
        SetPath = thePath3
        Dim list2 As New ArrayList
        Dim list3 As New ArrayList
        Dim where As String = "Where Form = '" & SqlText(Me.Text) & "' and Ground = 'Fore'"
        list2.Add("Red")
        list2.Add("Green")
        list2.Add("Blue")
        list3.Add(Me.ForeColor.R)
        list3.Add(Me.ForeColor.G)
        list3.Add(Me.ForeColor.B)
        UpdateData("Color", list2, list3, where)

        list2.Clear()
        list3.Clear()
        where = "Where Form = '" & SqlText(Me.Text) & "' and Ground = 'Back'"
        list2.Add("Red")
        list2.Add("Green")
        list2.Add("Blue")
        list3.Add(Me.BackColor.R)
        list3.Add(Me.BackColor.G)
        list3.Add(Me.BackColor.B)
        UpdateData("Color", list2, list3, where)

        ' Reloads the cache so SetColor in other forms reads the saved values.
        LoadTable(tblColors, thePath3, "Color", "Form,Red,Blue,Green,Ground", _
                        "Order By Form, Ground")

    End Sub

    Private Sub BaseForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Both titles must differ for the form to become the current form, so the forms titled
        ' Save or Select Moves never register here.
        If Me.Text <> "Save" And Me.Text <> "Select Moves" Then
            'All the forms except the save form and the select moves form need to have the current form
            SetCurrentForm(Me)
        End If
    End Sub

#End Region 'Form colors

#Region "Events"

    Private Sub BaseForm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Unregisters the form from the main form whenever it begins to close.
        mainForm.RemoveForm(Me)
    End Sub


    Private Sub BaseForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region

#Region "Will always be used"

    ''' <summary>
    ''' Stays at -1 until SetPokemonNo assigns a number.
    ''' </summary>
    Protected num As Integer = -1
    Friend WriteOnly Property SetPokemonNo() As Integer
        Set(ByVal Value As Integer)
            num = Value
        End Set
    End Property

    'The movelist form will need the moves and pokemon infor for the current pokemon
    Protected mode As String = ""

    ''' <summary>
    ''' Despite the name, this property both reads and writes mode, which starts as an empty string.
    ''' </summary>
    Friend Property SetMode() As String
        Get
            Return mode
        End Get
        Set(ByVal Value As String)
            mode = Value
        End Set
    End Property

    ''' <summary>
    ''' Takes the shared counter and then advances it, so each call gets a distinct value; e.g. if
    ''' uniqueID is 5 the form gets ID 5 and the next call gets 6.
    ''' </summary>
    Protected Sub SetID()
        ID = uniqueID
        uniqueID += 1
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Appends one item per row from the named column without clearing what the ListBox already
    ''' holds.
    ''' </summary>
    Friend Sub LoadListData(ByRef list As ListBox, ByRef data As DataTable, _
        ByVal col As String)
        Dim i As Integer
        For i = 0 To data.Rows.Count - 1
            list.Items.Add(data.Rows(i).Item(col))
        Next
    End Sub
    ''' <summary>
    ''' Same as LoadListData but for a ComboBox; existing items are kept.
    ''' </summary>
    Friend Sub LoadComboData(ByRef cbo As ComboBox, ByRef data As DataTable, _
       ByVal col As String)
        Dim i As Integer
        For i = 0 To data.Rows.Count - 1
            cbo.Items.Add(data.Rows(i).Item(col))
        Next
    End Sub

    ''' <summary>
    ''' Splits on commas and trims each piece, e.g. "Name, Type" gives Name and Type; an empty
    ''' string gives one empty entry.
    ''' </summary>
    Friend Function GetSplitData(ByVal cols As String) As ArrayList
        Dim aryList As New ArrayList
        Dim myArray() As String = cols.Split(","c)
        Dim j As Integer
        For j = 0 To myArray.Length - 1
            aryList.Add(myArray(j).Trim)
        Next
        Return aryList
    End Function

    ''' <summary>
    ''' widths is split the same way and read by position, so it needs at least as many entries as
    ''' cols, each convertible to an Integer, e.g. cols "Move,Power" with widths "120,60".
    ''' </summary>
    Friend Sub SetupListView(ByRef list As ListView, ByVal cols As String, _
        ByVal widths As String)
        Dim i As Integer
        Dim aryList As ArrayList = GetSplitData(cols)
        Dim widthList As ArrayList = GetSplitData(widths)
        'Set the Listview properties and set the columns
        list.View = View.Details
        list.MultiSelect = False
        list.FullRowSelect = True

        ' Columns are appended, so calling this twice on one ListView adds the columns again.
        For i = 0 To aryList.Count - 1
            list.Columns.Add(CStr(aryList.Item(i)), CType(widthList.Item(i), Integer), HorizontalAlignment.Left)
        Next
    End Sub

    ''' <summary>
    ''' Adds one ListView row for each table row from start to finish inclusive, with the first
    ''' named column as the item text and the rest as subitems, and returns the count added.
    ''' </summary>
    Friend Function LoadListViewData(ByRef list As ListView, _
        ByRef data As DataTable, ByVal cols As String, _
        ByVal start As Integer, ByVal finish As Integer) As Integer
        Dim j As Integer
        Dim i As Integer
        Dim addedCount As Integer = 0
        Dim aryList As ArrayList = GetSplitData(cols)

        'Load the data 
        For i = start To finish
            Dim row As DataRow = data.Rows(i)
            Dim lvItem As New ListViewItem(row.Item(aryList.Item(0)).ToString)
            For j = 1 To aryList.Count - 1
                lvItem.SubItems.Add(data.Rows(i).Item(aryList.Item(j)).ToString)
            Next
            list.Items.Add(lvItem)
            addedCount += 1
        Next
        Return addedCount
    End Function
    ''' <summary>
    ''' Same as the overload above, but the rows to add are named by the row indexes in aryList,
    ''' taken in list order.
    ''' </summary>
    Friend Function LoadListViewData(ByRef list As ListView, _
        ByRef data As DataTable, ByVal cols As String, _
        ByVal aryList As ArrayList) As Integer
        Dim j As Integer
        Dim i As Integer
        Dim addedCount As Integer = 0
        Dim aryCols As ArrayList = GetSplitData(cols)

        'Load the data 
        For i = 0 To aryList.Count - 1
            ' Each entry is converted with CInt, so it must hold a valid row index of data.
            Dim row As DataRow = data.Rows(CInt(aryList.Item(i)))
            Dim lvItem As New ListViewItem(row.Item(aryCols.Item(0)).ToString)
            For j = 1 To aryCols.Count - 1
                lvItem.SubItems.Add(data.Rows(CInt(aryList.Item(i))).Item(aryCols.Item(j)).ToString)
            Next
            list.Items.Add(lvItem)
            addedCount += 1
        Next
        Return addedCount
    End Function

    ''' <summary>
    ''' Empty text counts as 0; any other text goes through CInt, which throws for text that is not
    ''' a number.
    ''' </summary>
    Friend Function GetEVValue(ByRef [text] As String) As Integer
        If [text] = "" Then
            Return 0
        Else
            Return CInt([text])
        End If
    End Function

#Region "Generic Function"
    ''' <summary>
    ''' Selects the first item starting with the typed text and scrolls so that a few following
    ''' items are visible as well.
    ''' </summary>
    Friend Sub TypeFind(ByRef list As ListBox, _
        ByVal item As String)
        'I gave each listbox a textbox at runtime, what is typed into that created textbox
        'searches the listbox for matching items..
        'This was needed because the MS listbox find was soso.
        'The listboxes could be sorted alphabetically but this allowed the
        'updown arrow keys to work correctly.
        list.SelectedIndex = list.FindString(item)
        If list.SelectedIndex + 4 < list.Items.Count Then
            ' Jumping four ahead and back scrolls the list so the match is shown with the items
            ' after it, then restores the match as the selection.
            list.SelectedIndex = list.SelectedIndex + 4
            list.SelectedIndex = list.SelectedIndex - 4
        Else
            ' Near the end of the list there are not four items left, so the last item is selected
            ' first and the match is then reselected.
            list.SelectedIndex = list.Items.Count - 1
            list.SelectedIndex = list.FindString(item)
        End If
    End Sub

    ''' <summary>
    ''' Scans tblPokemon for the first row whose Pokemon column equals the name and returns its No;
    ''' if nothing matches, the function falls through and returns 0.
    ''' </summary>
    Friend Function GetPokemonNo(ByVal poke As String) As Integer
        Dim i As Integer
        For i = 0 To tblPokemon.Rows.Count - 1
            If tblPokemon.Rows(i).Item("Pokemon") = poke Then
                Return CInt(tblPokemon.Rows(i).Item("No"))
            End If
        Next
    End Function 'Gets the pokemon number/key given the name

    ''' <summary>
    ''' Returns the index of the first row whose column equals val; with no match it falls through
    ''' and returns 0, the same value as a match on the first row.
    ''' </summary>
    Friend Function GetRow(ByRef data As DataTable, ByVal col As String, _
        ByVal val As String) As Integer
        'This searches a table filter by a column and value
        Dim i As Integer
        For i = 0 To data.Rows.Count - 1
            If data.Rows(i).Item(col) = val Then
                Return i
            End If
        Next
    End Function
#End Region 'The forst part here is for the lazy..

#Region "Weakness/Strengths"
    ''' <summary>
    ''' Adds this type's chart column into each entry of result keyed by the chart's Type column, so
    ''' calling it once per type sums the values; e.g. an entry at 0 with a chart value of -1
    ''' becomes -1.
    ''' </summary>
    Friend Sub SetStrWeak(ByVal type As String, ByRef result As SortedList)

        Dim i As Integer
        ' An empty type adds nothing, so a single-type entry can pass its empty second type
        ' safely.
        If type <> "" Then
            'For all types
            For i = 0 To tblStrWeakChart.Rows.Count - 1
                result.Item(tblStrWeakChart.Rows(i).Item("Type")) += CInt(tblStrWeakChart.Rows(i)(type))
                'The results are summed i.e. blue = 0 x 2, fire = .5 x -1,
            Next
        End If
    End Sub

    'The ability can be something like electric resist; meaning moves which are electric will be weaker
    Friend Sub SetAbility(ByVal poke As Integer, ByRef result As SortedList)
        ' poke is used as a row index into tblPokemon, not as a number looked up in the No column;
        ' the Ability text is split on /, so "Levitate/Thick Fat" gives two entries.
        Dim abilityArray() As String = CStr(tblPokemon.Rows(poke).Item("Ability")).Split("/"c)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To abilityArray.Length - 1
            If abilityArray(i) = "Levitate" Then
                ' These abilities overwrite the entry with -9 instead of adding to it.
                result.Item("Ground") = -9
            ElseIf abilityArray(i) = "Volt Absorb" Then
                result.Item("Electric") = -9
            ElseIf abilityArray(i) = "Water Absorb" Then
                result.Item("Water") = -9
            ElseIf abilityArray(i) = "Thick Fat" Then
                ' Thick Fat adds -1 to both entries, so an earlier -9 would become -10.
                result.Item("Fire") += -1
                result.Item("Ice") += -1
            ElseIf abilityArray(i) = "Flash Fire" Then
                result.Item("Fire") = -9
            ElseIf abilityArray(i) = "Wonder Guard" Then
                ' Order matters: this overwrites every entry at or below 0 with -9 using the
                ' values present so far, so abilities listed after it still adjust the results.
                For j = 0 To result.Count - 1
                    If result.Item(result.GetKey(j)) <= 0 Then
                        result.Item(result.GetKey(j)) = -9
                    End If
                Next
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Returns the index of the first tblPokeMoves row for this number; with no match it falls
    ''' through and returns 0.
    ''' </summary>
    Friend Function GetStartSearch(ByVal pokenum As Integer) As Integer
        Dim i As Integer
        For i = 0 To tblPokeMoves.Rows.Count - 1
            If tblPokeMoves.Rows(i).Item("No") = pokenum Then
                Return i
            End If
        Next
    End Function

    ''' <summary>
    ''' Walks forward from start while No still matches and returns the last matching index, so a
    ''' number's rows must be contiguous; e.g. matches at rows 10 to 14 give 14, and a run reaching
    ''' the table's end gives Count - 1.
    ''' </summary>
    Friend Function GetEndSearch(ByVal start As Integer, ByVal pokeNum As Integer) As Integer
        Dim i As Integer
        For i = start To tblPokeMoves.Rows.Count - 1
            If Not (tblPokeMoves.Rows(i).Item("No") = pokeNum) Then
                Exit For
            End If
        Next
        ' On the exit, i points at the first non-matching row, or at Count when the loop ran out,
        ' so subtracting one gives the inclusive end expected by LoadListViewData.
        Return i - 1
    End Function

End Class
