Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test code on one thread with a message loop, as the program's windows expect, starts the
''' program once as Main does (but with a modeless main window), and answers its modal windows.
''' </summary>
Friend Module UI
    Private host As Control
    ''' <summary>The texts of the message boxes that the start showed.</summary>
    Friend StartMessages As List(Of String)
    Private handlers As New List(Of Func(Of Form, Boolean))

    Private Sub StartThread()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                host = New Control()
                                host.CreateControl()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the action on the UI thread; the program is started first.</summary>
    Friend Sub Run(ByVal action As Action)
        SyncLock handlers
            If host Is Nothing Then
                StartThread()
                host.Invoke(New Action(AddressOf StartProgram))
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        host.Invoke(New Action(Sub()
                                   Try
                                       action()
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                               End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub StartProgram()
        Environment.CurrentDirectory = Path.GetDirectoryName(GetType(UI).Assembly.Location)
        StartMessages = Answer(Sub()
                                   loadForm.Show()
                                   LoadTables()
                                   loadForm.Hide()
                                   mainForm.Show()
                               End Sub)
    End Sub

    ''' <summary>
    ''' Runs the action while every modal window that comes up is handed to the handler, which
    ''' returns True once it has dealt with it (and closed it).
    ''' </summary>
    Friend Sub WithModal(ByVal handler As Func(Of Form, Boolean), ByVal action As Action)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible AndAlso handler(f) Then Exit For
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>The text of a message box, or Nothing for another window.</summary>
    Friend Function MessageText(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field Is Nothing Then Return Nothing
        Return CStr(field.GetValue(f))
    End Function

    ''' <summary>
    ''' Runs the action, closes each message box it shows with the reply, and returns their texts.
    ''' </summary>
    Friend Function Answer(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        WithModal(Function(f)
                      Dim text As String = MessageText(f)
                      If text Is Nothing Then Return False
                      texts.Add(text)
                      f.DialogResult = reply
                      Return True
                  End Function, action)
        Return texts
    End Function

    ''' <summary>Opens a child window through the main window, as its menu items do.</summary>
    Friend Function Open(Of T As {BaseForm, New})() As T
        Dim form As New T
        mainForm.NewForm(form)
        Return form
    End Function

    ''' <summary>The child window of this kind opened last.</summary>
    Friend Function Child(Of T As Form)() As T
        Return mainForm.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>Clicks the menu item and returns the child window it opened.</summary>
    Friend Function OpenMenu(Of T As BaseForm)(ByVal item As MenuItem) As T
        item.PerformClick()
        Return Child(Of T)()
    End Function
End Module
