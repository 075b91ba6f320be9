' Deletes the task whose number is in TxtDocno, and lets the user look up a task through a search
' dialog or by leaving the number box. DeleteData checks the mCandelete flag, a non-blank number,
' the result of ChkPolicy and a Yes/No confirmation. It then opens a connection of the kind chosen
' by myDatabasetype and, inside one transaction, removes the task's header, detail, policy and
' attached-file rows and writes a log entry. After a commit the form is cleared through ClearText,
' and any exception rolls the transaction back.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

#Region "Delete"
    Private Sub DeleteData()
        Dim mSql As String
        Dim myOleDbDr As OleDbDataReader
        Dim myOleDbTr As OleDbTransaction
        Dim mySqlDr1 As SqlDataReader
        Dim myTr1 As SqlTransaction
        Dim mySqlDr2 As MySqlDataReader
        Dim myTr2 As MySqlTransaction
        Dim ex As Exception
        Dim mDocnoParam As String

        ' A value of "N" in mCandelete ends the delete before any message is shown.
        If mCandelete = "N" Then
            Exit Sub
        End If

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'ตรวจสอบสิทธิ์ ในการลบข้อมูล
        ChkPolicy()
        ' ChkPolicy is called for its effect on mChkPolicy, which is read right after.
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicydelMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' myConn and myCmd are shared fields: 0 picks OleDb, 1 SQL Server and 2 MySQL, so every
        ' later step runs the same way for all three providers.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSql = ""

        ' OleDb binds parameters by position with "?", while the other two providers bind by name,
        ' so the chosen placeholder text is spliced into every statement below.
        If myDatabasetype = 0 Then
            mDocnoParam = "?"
        Else
            mDocnoParam = "@Docno"
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The existence check, the four deletes and the log entry all run in this
            ' ReadCommitted transaction, so they commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            With myCmd
                .Parameters.Clear()
                ' This parameter is added once and reused by the lookup and all four deletes; it
                ' is cleared only after the last delete.
                .Parameters.AddWithValue(mDocnoParam, TxtDocno.Text)
            End With

            'ตรวจสอบข้อมูลก่อนลบ
            mSql = "Select * From Taskhead  Where Docno=" & mDocnoParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqlDr = .ExecuteReader()
            End With

            mySqlDr.Read()

            ' HasRows reports whether any Docno matched, whatever Read returned; with no match the
            ' routine leaves without committing, and Finally still closes the connection.
            If mySqlDr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The reader has to be closed before the same connection can run the deletes.
            mySqlDr.Close()

            mSql = "Delete From Taskhead "
            mSql = mSql & "Where Docno=" & mDocnoParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Taskdetail "
            mSql = mSql & "Where Docno=" & mDocnoParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Taskpolicy "
            mSql = mSql & "Where Docno=" & mDocnoParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'ลบไฟล์แนบ
            mSql = "Delete From Taskfile "
            mSql = mSql & "Where Docno=" & mDocnoParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                ' Clearing here hands the log routines a command without the Docno parameter.
                .Parameters.Clear()
            End With

            'Log การใช้งาน
            Select Case myDatabasetype
                Case 0
                    ' Each log routine records action code "D" with the form's caption, name and
                    ' task number, using the open transaction.
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select


            myTr.Commit()

            ' ClearText runs only after a successful commit.
            ClearText()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' A failing rollback, for example on a broken connection, is swallowed so that the
                ' error message above is the only one shown.
                myTr.Rollback()
            Catch
                Exit Try
            End Try
            Exit Try
        Finally
            ' This runs on every exit from the Try, including the early exit for a missing task.
            myConn.Close()
        End Try
    End Sub
#End Region

    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekCallcenter.Click
        Dim objForm As New Frm_seektask
        objForm.Location = New Point(129, 101)
        objForm.ShowDialog(Me)
        objForm.Dispose()
        ' After the modal search closes, a non-blank myFormParameterStrA is loaded through
        ' ShowTask; a blank value leaves the form as it is.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowTask(myFormParameterStrA)
        End If
        TxtDocno.Focus()

    End Sub

    Private Sub TxtDocno_Leave(sender As System.Object, e As System.EventArgs) Handles TxtDocno.Leave
        ' Whatever TxtDocno holds is loaded each time focus leaves the box, even when it is blank.
        ShowTask(TxtDocno.Text)
    End Sub
End Class
