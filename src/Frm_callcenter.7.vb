' Deletes a call-center document, or loads one into the form, using whichever of three database
' providers myDatabasetype selects. The delete path checks permission, a blank number and policy,
' asks for confirmation and confirms the Docno exists. It then removes the document's rows from
' the head, detail, policy and file tables and writes a "D" log entry, all in one transaction on
' the shared myConn, myCmd and myTr. Lookup is started from a seek dialog or by leaving the
' document-number box, and both routes end in ShowCallcenter.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(sender As Object, e As EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()
        Dim sql As String
        Dim docnoParam As String
        Dim oledbdr As OleDbDataReader
        Dim oledbTr As OleDbTransaction

        Dim sqldr As SqlDataReader
        Dim sqlTr As SqlTransaction

        Dim mydr As MySqlDataReader
        Dim myTrans As MySqlTransaction

        ' An mCandelete value of "N" stops the delete silently, with no message.
        If mCandelete = "N" Then
            Exit Sub
        End If

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ChkPolicy sets mChkPolicy, so the flag is read only after this call.
        ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicydelMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' 0 picks OleDb, 1 SQL Server and 2 MySQL, and the connection and command are rebuilt
            ' on every delete so their provider matches the current setting.
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDbConnection
                    myCmd = New OleDbCommand
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select

            ' OleDb binds "?" placeholders by position, so the "@Docno" name given to AddWithValue
            ' below only matters for SQL Server and MySQL, which bind by name.
            If myDatabasetype = 0 Then
                docnoParam = "?"
            Else
                docnoParam = "@Docno"
            End If

            sql = ""
            Try

                With myConn
                    ' Closing first lets the connection string be reassigned.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()

                    ' Every statement below, the log write included, runs in this transaction, so
                    ' either all of them take effect at Commit or the Rollback in the Catch undoes
                    ' them together.
                    myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
                End With

                sql = "Select * From Callcenterhead  "
                sql = sql & "Where Docno=" & docnoParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)

                    mySqldr = .ExecuteReader()
                End With

                ' HasRows shows whether the query matched anything, and on no match the Exit Sub
                ' still runs the Finally, which closes the connection.
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' The reader must be closed before the same connection can run the delete
                ' commands.
                mySqldr.Close()

                ' The head row goes first, then the detail, policy and file rows with the same
                ' Docno, and none of these deletes is kept unless all of them reach the commit.
                sql = "Delete From Callcenterhead "
                sql = sql & "Where Docno=" & docnoParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With

                sql = "Delete From Callcenterdetail "
                sql = sql & "Where Docno=" & docnoParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With

                sql = "Delete From Callcenterpolicy "
                sql = sql & "Where Docno=" & docnoParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With

                sql = "Delete From Callcenterfile "
                sql = sql & "Where Docno=" & docnoParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

                ' The log helper is picked by the same provider switch and receives the open
                ' transaction, so the "D" entry commits or rolls back with the deletes.
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                End Select


                myTr.Commit()

                ' The form is cleared only after a successful commit.
                ClearText()

            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ' Rollback errors are ignored, so the message shown above stays the only one the
                ' user sees.
                Try
                    myTr.Rollback()
                Catch

                End Try
            Finally
                ' Runs after success, after an error and after the not-found exit alike.
                myConn.Close()
            End Try
        End If

    End Sub

    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekCallcenter.Click
        Dim FrmSeek As New Frm_seekcallcenter
        FrmSeek.Location = New Point(129, 101)
        FrmSeek.ShowDialog(Me)
        FrmSeek.Dispose()

        ' The shared myFormParameterStrA is read after the modal dialog closes, and blank text
        ' leaves the form unchanged.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCallcenter(myFormParameterStrA)
        End If

        ' With focus back in TxtDocno, its Leave handler passes the box's text to ShowCallcenter
        ' again when the user moves on.
        TxtDocno.Focus()
    End Sub

    ''' <summary>
    ''' Calls ShowCallcenter with the box's text every time focus leaves it, whether or not the text
    ''' changed.
    ''' </summary>
    Private Sub TxtDocno_Leave(sender As Object, e As EventArgs) Handles TxtDocno.Leave
        ShowCallcenter(TxtDocno.Text)
    End Sub
End Class
