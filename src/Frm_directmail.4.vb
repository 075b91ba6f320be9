' Saves a new direct-mail record. AddData checks permission and input, then builds a connection
' and command for the configured database type. Inside one transaction it checks for a duplicate
' code, inserts the head row, inserts one detail row per grid row that has a code, and writes a
' log entry. AddSqlParam and ClearSqlParams work on the shared myCmd, so AddData creates that
' command before any parameter is added and clears it before each new statement.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

    Private Function AddSqlParam(ByVal paramName As String, ByVal paramValue As Object) As String
        Dim cmd As IDbCommand = CType(myCmd, IDbCommand)
        Dim prm As IDbDataParameter = cmd.CreateParameter()
        prm.ParameterName = "@" & paramName
        prm.Value = Convert.ToString(paramValue)
        cmd.Parameters.Add(prm)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & paramName
    End Function

    ''' <summary>
    ''' Without clearing, parameters from the previous statement would stay on the reused command,
    ''' and reusing a name would add a second copy.
    ''' </summary>
    Private Sub ClearSqlParams()
        CType(myCmd, IDbCommand).Parameters.Clear()
    End Sub

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub

        ' Moving focus off the grid lets any cell still being edited finish before its values are
        ' read below.
        GridViewDetail.Focus()
        TxtDirectmaildes.Focus()
        If TxtDirectmailcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' Type 0 uses OleDb, 1 uses SqlClient and 2 uses MySql. Any other value leaves the
        ' previous objects in place.
        Select Case myDatabasetype
            Case Is = 0 '//access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1 '//SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySqlStr As String = ""
        Dim iw As Integer
        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' The duplicate check, every insert and the log all share this transaction, so a
            ' failure part-way commits nothing.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Is duplicate???
            ClearSqlParams()
            mySqlStr = "Select * From Directmailhead Where Directmailcode=" & AddSqlParam("Directmailcode", TxtDirectmailcode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports true when at least one row already has this code.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                ' Leaving here skips the commit, and Finally closes the connection again.
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ClearSqlParams()
            mySqlStr = "Insert Into Directmailhead (Directmailcode,Directmaildes)"
            mySqlStr = mySqlStr & " Values (" & AddSqlParam("Directmailcode", TxtDirectmailcode.Text) & ","
            mySqlStr = mySqlStr & AddSqlParam("Directmaildes", TxtDirectmaildes.Text) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Each pass reads the focused row and then moves focus on, so RowCount passes walk the
            ' rows from the first. Rows whose Arcode is empty are skipped.
            GridViewDetail.MoveFirst()
            For iw = 0 To GridViewDetail.RowCount - 1
                If GridViewDetail.GetFocusedRowCellValue("Arcode") <> "" Then
                    ClearSqlParams()
                    mySqlStr = "Insert Into Directmaildetail(Directmailcode,Arcode,Artitle,Arname)"
                    mySqlStr = mySqlStr & " Values (" & AddSqlParam("Directmailcode", TxtDirectmailcode.Text) & ","
                    mySqlStr = mySqlStr & AddSqlParam("Arcode", GridViewDetail.GetFocusedRowCellValue("Arcode")) & ","
                    mySqlStr = mySqlStr & AddSqlParam("Artitle", GridViewDetail.GetFocusedRowCellValue("Artitle")) & ","
                    mySqlStr = mySqlStr & AddSqlParam("Arname", GridViewDetail.GetFocusedRowCellValue("Arname")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next iw
            GridViewDetail.MoveFirst()

            ' The log entry uses the same connection, command and transaction, with action code
            ' "A", so it commits or rolls back together with the data.
            ClearSqlParams()
            Select Case myDatabasetype
                Case Is = 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDirectmailcode.Text, "A", "", myConn, myCmd, myTr)
                Case Is = 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDirectmailcode.Text, "A", "", myConn, myCmd, myTr)
                Case Is = 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDirectmailcode.Text, "A", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit, and only when myClearText is
            ' "Y".
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any error from rolling back is swallowed, so the message shown stays the original
            ' one.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
End Class
