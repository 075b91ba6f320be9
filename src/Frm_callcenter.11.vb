' Fills lookup text boxes on the call-center form by querying a problem-code or person-code table
' for a single code. It also routes keyboard shortcuts from three DevExpress grid views to the
' form's save, delete, clear, print, close, mode and language actions. Lookups share the
' form-level fields myConn, myCmd and mySqldr, and choose OleDb, SQL Server or MySQL classes from
' myDatabasetype before each query. Seek buttons open modal search dialogs, read the chosen code
' back from myFormParameterStrA and run the matching lookup. Leaving a code text box runs the same
' lookup on what was typed.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient.MySqlConnection
Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up one Problemcode row and copies its code and description into TxtProblemcode and
    ''' TxtProblemdes; when no row matches, both boxes keep their current text, and any exception
    ''' shows mErrorMsg followed by the exception message before the reader and connection are
    ''' closed.
    ''' </summary>
    Private Sub ShowProblemcode(ByVal SeekCode As String)

        Dim xSql As String
        Dim xmyOleDrArea As OleDb.OleDbDataReader
        Dim xmySqlDr As SqlDataReader
        Dim xmySqldrMysql As MySql.Data.MySqlClient.MySqlDataReader
        Dim i As Integer
        Dim mError As Exception

        ' An empty code returns before any connection is opened, so clearing the box never
        ' triggers a query.
        If SeekCode.Length = 0 Then Exit Sub
        '紐めectypeの作成
        Select Case myDatabasetype
            ' Fresh provider objects are created for type 0 (OleDb), 1 (SQL Server) and 2 (MySQL);
            ' any other value leaves whatever myConn and myCmd already hold.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        xSql = ""
        Try
            With myConn
                ' A connection string can only be assigned while the connection is closed, so an
                ' open one is closed first; this matters when an unlisted database type reuses the
                ' existing connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position using "?", while SqlClient and MySQL match the
            ' name @SeekCode; for type 0 the text becomes "Select * From Problemcode Where
            ' Problemcode=?" and the name added below is not used for matching.
            xSql = "Select * From Problemcode" & _
                   " Where Problemcode=" & If(myDatabasetype = 0, "?", "@SeekCode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = xSql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader()
            End With

            ' Read moves to the first matching row and HasRows then confirms a row exists, so only
            ' the first row is shown if the code occurs more than once.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtProblemcode.Text = mySqldr.Item("Problemcode")
                TxtProblemdes.Text = mySqldr.Item("Problemdes")
            End If
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            'エラーの場合メッセージを表示する
            mError = ex
            MessageBox.Show(mErrorMsg & mError.Message, _
                    "Message", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)
            ' The reader is closed before the connection, and only if it was ever assigned.
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
            Exit Sub
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Opens the person search dialog modally, then treats a non-blank myFormParameterStrA as the
    ''' selected code; a blank or whitespace-only value skips the lookup, but focus still returns to
    ''' the contact code box.
    ''' </summary>
    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim FSeek As Frm_seekpersoncode
        FSeek = New Frm_seekpersoncode()
        FSeek.Location = New Point(129, 101)
        FSeek.ShowDialog(Me)
        FSeek.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If
        TxtPersoncodecontact.Focus()

    End Sub

    ''' <summary>
    ''' Runs the lookup whenever focus leaves the contact person code box, so a typed code is
    ''' replaced by the stored code and its name is filled in.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncodecontact.Leave
        ShowPersoncode(TxtPersoncodecontact.Text)
    End Sub
    ''' <summary>
    ''' Uses the same query pattern as ShowProblemcode against the Personcode table, filling
    ''' TxtPersoncodecontact and TxtPersonnamecontact; the Finally block closes the connection on
    ''' both paths, and closing an already closed connection has no effect.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)

        Dim xSql As String
        Dim xmyOleDrArea As OleDb.OleDbDataReader
        Dim xmySqlDr As SqlDataReader
        Dim xmySqldrMysql As MySql.Data.MySqlClient.MySqlDataReader
        Dim i As Integer
        Dim mError As Exception

        If SeekCode.Length = 0 Then Exit Sub
        '紐めectypeの作成
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        xSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            xSql = "Select * From Personcode" & _
                   " Where Personcode=" & If(myDatabasetype = 0, "?", "@SeekCode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = xSql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader()
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncodecontact.Text = mySqldr.Item("Personcode")
                TxtPersonnamecontact.Text = mySqldr.Item("Personname")
            End If
            mySqldr.Close()

        Catch ex As Exception
            'エラーの場合メッセージを表示する
            mError = ex
            MessageBox.Show(mErrorMsg & mError.Message, _
                    "Message", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
            Exit Sub
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Acts only while mChkLoop is True; an edit in the grid column named Personcode passes the new
    ''' value to ShowPerson.
    ''' </summary>
    Private Sub GridViewPolicy_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPolicy.CellValueChanged
        Dim mPersoncode As String

        If mChkLoop = False Then Exit Sub

        'キー変更
        If e.Column.Name = "Personcode" Then
            mPersoncode = e.Value.ToString
            ShowPerson(mPersoncode)
        End If
    End Sub

    ''' <summary>
    ''' Maps keys in the detail grid: Enter and Down send Tab to move forward, Up sends Shift+Tab to
    ''' move back, F2 to F6 save, delete, clear and print with "P" or "D", F9 closes the form and
    ''' F12 replaces the title with SwitchMode's result.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        Dim FLanguage As Frm_language

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                FLanguage = New Frm_language()
                FLanguage.Location = New Point(129, 101)
                FLanguage.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Applies the same key mapping as the detail grid to the file grid.
    ''' </summary>
    Private Sub GridViewFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewFile.KeyDown
        Dim FLanguage As Frm_language

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                FLanguage = New Frm_language()
                FLanguage.Location = New Point(129, 101)
                FLanguage.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Applies the same key mapping as the detail grid to the policy grid.
    ''' </summary>
    Private Sub GridViewPolicy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPolicy.KeyDown
        Dim FLanguage As Frm_language

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                FLanguage = New Frm_language()
                FLanguage.Location = New Point(129, 101)
                FLanguage.ShowDialog()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Follows the same seek-then-lookup flow as the person button, using the Arcode search dialog,
    ''' ShowArcode and TxtArcode.
    ''' </summary>
    Private Sub BtnArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArcode.Click
        Dim FSeek As Frm_seekarcode
        FSeek = New Frm_seekarcode()
        FSeek.Location = New Point(129, 101)
        FSeek.ShowDialog(Me)
        FSeek.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArcode(myFormParameterStrA)
        End If
        TxtArcode.Focus()

    End Sub

    ''' <summary>
    ''' Looks up the typed Arcode when focus leaves its box.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        ShowArcode(TxtArcode.Text)
    End Sub

End Class
