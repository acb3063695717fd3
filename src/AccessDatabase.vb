Imports System.Data.OleDb
Imports System.Threading

Module AccessDatabase

    Friend thePath As String = "Pokemon.mdb"    'Path to Access Database
    Friend thePath2 As String = "MyPokemon.mdb"
    Friend thePath3 As String = "Colors.mdb"
    Friend thePath4 As String = "Pokemon.mdb"
    Friend thePath5 As String = "Berries.mdb"

    Private dsSurvey As New DataSet
    Private conSurvey As New OleDbConnection
    Private cmdSurvey As New OleDbCommand
    Private readerSurvey As OleDbDataReader
    Private cmdString As String
    Private readerLock As New ReaderWriterLock

    Friend WriteOnly Property SetPath() As String
        Set(ByVal Value As String)
            thePath = Value
        End Set
    End Property

    Friend Function VerifyAccessDatum(ByVal table As String, ByVal col As String, ByVal item As String) As Boolean

        Dim cols As New ArrayList
        Dim where As String
        Dim dt As DataTable

        'Create the array that will be selected
        cols.Add(col)

        'Create the where statement that looks for a certain datum
        where = "Where " & col & " = " & item

        'Call select data to get what we need
        dt = SelectData(table, cols, where)

        'If a row exists, return true
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Friend Function GetNextTno() As Integer
        Dim nextTno As Integer = 0
        Dim cols As New ArrayList
        Dim dt As DataTable

        cols.Add("Tno")

        dt = SelectData("TemplateHeader", cols, "")
        For i As Integer = 0 To dt.Rows.Count - 1

            If dt.Rows.Item(i)("Tno") > nextTno Then

                nextTno = dt.Rows.Item(i)("Tno")

            End If
        Next
        nextTno += 1

        Return nextTno
    End Function

    Friend Function SelectData(ByVal table As String, ByVal cols As ArrayList, ByVal where As String) As DataTable
        'Funciton takes in a table name, a list of columns, and a parameter
        'It returns a usable datatable

        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer

        'Build command string based on cols in, and params
        cmdString = "Select "
        For i = 0 To cols.Count - 1
            dt.Columns.Add(cols(i))
            If i = cols.Count - 1 Then
                cmdString &= "[" & cols(i) & "] "
            Else
                cmdString &= "[" & cols(i) & "], "
            End If
        Next
        cmdString &= "From " & table & " " & where

        'Assign command string to the OleDbCommand and set the ConnectionString
        conSurvey.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & thePath & ";"
        cmdSurvey.Connection = conSurvey
        cmdSurvey.CommandType = CommandType.Text
        cmdSurvey.CommandText = cmdString

        'Open Connection and Execute Command
        conSurvey.Open()
        Try
            readerSurvey = cmdSurvey.ExecuteReader

            'Loop through all rows returned
            Do While readerSurvey.Read

                'Make ready a new row and add data
                dr = dt.NewRow
                For i = 0 To cols.Count - 1
                    If readerSurvey.IsDBNull(i) Then
                        dr.Item(i) = ""
                    Else
                        dr.Item(i) = readerSurvey.GetValue(i)
                    End If

                    'Trim the new row of all spaces... because spaces suck
                    dr.Item(i) = dr.Item(i).Trim
                Next
                dt.Rows.Add(dr)

                Main.LoadingBarStep()
            Loop

            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Callers read the rows, so a failed select still gives the table.
            Return dt
        Finally
            If readerSurvey IsNot Nothing Then
                readerSurvey.Close()
            End If
            conSurvey.Close()
        End Try
    End Function

    Friend Sub InsertData(ByVal table As String, ByVal vals As ArrayList)
        'Function takes table name and an array list of vals, and 
        'does an insert into the access database with those values

        Dim i As Integer


        'Build command string based on cols in, and params
        cmdString = "Insert Into " & table & " Values ("
        For i = 0 To vals.Count - 1
            If i <> vals.Count - 1 Then
                cmdString &= vals(i) & ", "
            Else
                cmdString &= vals(i) & ")"
            End If
        Next

        'Assign command string to the OleDbCommand and set the ConnectionString
        conSurvey.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & thePath & ";"
        cmdSurvey.Connection = conSurvey
        cmdSurvey.CommandType = CommandType.Text
        cmdSurvey.CommandText = cmdString

        'Open Connection and Execute Command
        conSurvey.Open()
        Try
            cmdSurvey.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conSurvey.Close()
        End Try
    End Sub

    Friend Sub UpdateData(ByVal table As String, ByVal cols As ArrayList, ByVal vals As ArrayList, ByVal where As String)
        'Function takes table name and an array list of columns to be updated, the values they will be updated to, 
        'and a WHERE clause... then does an UPDATE command to the access database.
        'cols and vals MUST be in the same order

        Dim i As Integer

        'Build command string based on cols in, and params
        cmdString = "Update " & table & " Set "

        'Check if they have the same amount of elements
        If cols.Count <> vals.Count Then
            MsgBox("Cols and Vals must have the same number of elements in them!")
            Exit Sub
        Else

            'Add the columns and values to be updated
            For i = 0 To vals.Count - 1
                If i <> vals.Count - 1 Then
                    cmdString &= cols(i) & " = " & vals(i) & ", "
                Else
                    cmdString &= cols(i) & " = " & vals(i) & " "
                End If
            Next

        End If

        'Add the where clause
        cmdString &= where

        'Assign command string to the OleDbCommand and set the ConnectionString
        conSurvey.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & thePath & ";"
        cmdSurvey.Connection = conSurvey
        cmdSurvey.CommandType = CommandType.Text
        cmdSurvey.CommandText = cmdString

        'Open Connection and Execute Command
        conSurvey.Open()
        Try
            cmdSurvey.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If readerSurvey IsNot Nothing Then
                readerSurvey.Close()
            End If
            conSurvey.Close()
        End Try
    End Sub

    Friend Sub DeleteData(ByVal table As String, ByVal where As String)
        'Function takes table name and a where clause, and does a DELETE command 
        'on the access database

        'Build command string based on the table and where clause
        cmdString = "Delete from " & table & " " & where

        'Assign command string to the OleDbCommand and set the ConnectionString
        conSurvey.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & thePath & ";"
        cmdSurvey.Connection = conSurvey
        cmdSurvey.CommandType = CommandType.Text
        cmdSurvey.CommandText = cmdString

        'Open Connection and Execute Command
        conSurvey.Open()
        Try
            cmdSurvey.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If readerSurvey IsNot Nothing Then
                readerSurvey.Close()
            End If
            conSurvey.Close()
        End Try
    End Sub

End Module
