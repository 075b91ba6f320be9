' Updates or deletes a service card, meaning one Servicecardhead row plus its Servicecarddetail
' rows, keyed by the document number on the form. The database can be OleDb, SQL Server or MySQL,
' chosen by myDatabasetype. EditData and DeleteData each build a fresh connection and command into
' the shared fields myConn, myCmd, myTr and mySqldr, then run everything in one ReadCommitted
' transaction. Each one checks that the header exists, runs its statements, writes an audit entry
' through the same transaction, and then commits. On an exception it shows the error and rolls
' back. AddSqlParam writes to the shared myCmd, so its parameter list must be cleared before each
' statement is built.
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.IO.Ports
Partial Public Class Frm_servicecard

    ''' <summary>
    ''' Adds mValue to myCmd as a parameter and returns the placeholder text to splice into the SQL.
    ''' For OleDb the placeholder is "?", which binds by position, so calls must come in the same
    ''' order the placeholders appear in the statement.
    ''' </summary>
    Private Function AddSqlParam(ByVal mValue As Object) As String
        ' Names come from the current parameter count. Right after Parameters.Clear the first call
        ' yields "@p0", the second "@p1", and so on.
        Dim mName As String = "@p" & myCmd.Parameters.Count
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = mName
        ' Nothing is stored as DBNull so the column receives SQL NULL. An empty string is passed
        ' through unchanged.
        If mValue Is Nothing Then mValue = DBNull.Value
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then Return "?"
        Return mName
    End Function

    ''' <summary>
    ''' Rewrites the header row from the form fields and replaces every detail row with the grid
    ''' contents, all in one transaction.
    ''' </summary>
    Private Sub EditData()
        ' Flag "N" blocks editing; any other value allows it.
        If mCanedit = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If (MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
            Exit Sub
        End If
        Select Case (myDatabasetype)
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Header update, detail replacement and log entry share this transaction, so either
            ' all of them persist or none do.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Parameters.Clear()
            ' Existence check, so a missing document number is reported instead of silently
            ' updating zero rows.
            mSql = "Select * From  Servicecardhead Where Docno=" & AddSqlParam(TxtDocno.Text) & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If (mySqldr.HasRows = False) Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader is closed before the next command, because further commands on this
            ' connection run only after it is closed.
            mySqldr.Close()
            ' Clearing restarts the parameter names at @p0, so this statement's placeholders match
            ' its own values.
            myCmd.Parameters.Clear()
            mSql = "Update Servicecardhead Set "
            mSql = mSql & "Days=" & AddSqlParam(CheckDate(TxtDays.DateTime)) & ","
            mSql = mSql & "Times=" & AddSqlParam(TxtTimes.Text) & ","
            mSql = mSql & "Refdoc=" & AddSqlParam(TxtRefdoc.Text) & ","
            mSql = mSql & "Daybegincontract=" & AddSqlParam(CheckDate(TxtDaybegincontract.DateTime)) & ","
            mSql = mSql & "Dayendcontract=" & AddSqlParam(CheckDate(TxtDayendcontract.DateTime)) & ","
            mSql = mSql & "Part1=" & AddSqlParam(TxtPart1.Text) & ","
            mSql = mSql & "Part2=" & AddSqlParam(TxtPart2.Text) & ","
            mSql = mSql & "Part3=" & AddSqlParam(TxtPart3.Text) & ","
            mSql = mSql & "Part4=" & AddSqlParam(TxtPart4.Text) & ","
            mSql = mSql & "Part5=" & AddSqlParam(TxtPart5.Text) & ","
            mSql = mSql & "Arcode=" & AddSqlParam(TxtArcode.Text) & ","
            mSql = mSql & "Artitle=" & AddSqlParam(TxtArtitle.Text) & ","
            mSql = mSql & "Arname=" & AddSqlParam(TxtArname.Text) & ","
            mSql = mSql & "Araddr1=" & AddSqlParam(TxtAraddr1.Text) & ","
            mSql = mSql & "Araddr2=" & AddSqlParam(TxtAraddr2.Text) & ","
            mSql = mSql & "Arprovince=" & AddSqlParam(ComboArprovince.Text) & ","
            mSql = mSql & "Arpostcode=" & AddSqlParam(TxtArpostcode.Text) & ","
            mSql = mSql & "Artel=" & AddSqlParam(TxtArtel.Text) & ","
            mSql = mSql & "Armobile=" & AddSqlParam(TxtArmobile.Text) & ","
            mSql = mSql & "Arfax=" & AddSqlParam(TxtArfax.Text) & ","
            mSql = mSql & "Armail=" & AddSqlParam(TxtArmail.Text) & ","
            mSql = mSql & "Arweb=" & AddSqlParam(TxtArweb.Text) & ","
            mSql = mSql & "Personcodecontract=" & AddSqlParam(TxtPersoncodecontract.Text) & ","
            mSql = mSql & "Personnamecontract=" & AddSqlParam(TxtPersonnamecontract.Text) & ","
            mSql = mSql & "Comments=" & AddSqlParam(TxtComments.Text) & ","
            ' The header records the current user as the last editor.
            mSql = mSql & "Usercode=" & AddSqlParam(myUserCode) & ","
            mSql = mSql & "Username=" & AddSqlParam(myUserName) & " "
            mSql = mSql & " Where Docno=" & AddSqlParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()
            ' Details are not matched row by row. All existing rows for the document are deleted
            ' and the grid is reinserted below.
            mSql = "Delete From Servicecarddetail "
            mSql = mSql & "Where Docno=" & AddSqlParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The loop reads values through the focused row, so focus is moved to the first row
            ' and advanced once per iteration.
            GridViewDetail.MoveFirst()
            For i = 0 To GridViewDetail.RowCount - 1
                myCmd.Parameters.Clear()
                mSql = "Insert Into Servicecarddetail(Docno,Item,Dayappoint,Dayservice,Description,Servicemoney,Personcodeservice,"
                mSql = mSql & " Personnameservice,Status)"
                mSql = mSql & " Values (" & AddSqlParam(TxtDocno.Text) & ","
                ' Item is renumbered from the loop index and written as a literal rather than a
                ' parameter. A grid with three rows stores items 1, 2 and 3, whatever their old
                ' numbers were.
                mSql = mSql & "" & i + 1 & ","
                mSql = mSql & "" & AddSqlParam(CheckDate(GridViewDetail.GetFocusedRowCellValue("Dayappoint"))) & ","
                mSql = mSql & "" & AddSqlParam(CheckDate(GridViewDetail.GetFocusedRowCellValue("Dayservice"))) & ","
                ' Prefixing "" turns Nothing into an empty string, so these text columns get ""
                ' rather than NULL. Servicemoney below is passed unconverted.
                mSql = mSql & "" & AddSqlParam("" & GridViewDetail.GetFocusedRowCellValue("Description")) & ","
                mSql = mSql & "" & AddSqlParam(GridViewDetail.GetFocusedRowCellValue("Servicemoney")) & ","

                mSql = mSql & "" & AddSqlParam("" & GridViewDetail.GetFocusedRowCellValue("Personcodeservice")) & ","
                mSql = mSql & "" & AddSqlParam("" & GridViewDetail.GetFocusedRowCellValue("Personnameservice")) & ","
                mSql = mSql & "" & AddSqlParam("" & GridViewDetail.GetFocusedRowCellValue("Status")) & ")"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                GridViewDetail.MoveNext()
            Next i

            ' Focus is returned to the first grid row after the loop has moved it to the end.
            GridViewDetail.MoveFirst()
            myCmd.Parameters.Clear()

            ' The log writer gets the same connection, command and transaction, so the "E" entry
            ' rolls back together with the edit.
            Select Case (myDatabasetype)
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            ' The form is cleared after a successful edit only when myClearText is "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' The message shows the exception text after the standard error prefix.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any failure during rollback is swallowed, so the user sees only the original error.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The Finally block closes the connection on success, on error, and on the early Exit
            ' Sub when the record is not found.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Removes the header and all detail rows for the document number in one transaction, then logs
    ''' action "D".
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        ' Trim makes a whitespace-only document number count as empty here. EditData checks only
        ' the raw length.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If (MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
            Exit Sub
        End If
        Select Case (myDatabasetype)
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            ' The document must exist before anything is deleted. Otherwise the user is told it
            ' was not found.
            mSql = "Select * From Servicecardhead  Where Docno=" & AddSqlParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If (mySqldr.HasRows = False) Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaving here skips the commit, so no changes are made. The Finally block still
                ' closes the connection.
                Exit Sub
            End If
            mySqldr.Close()


            myCmd.Parameters.Clear()
            ' The header is deleted before the details. Both deletions are in the same
            ' transaction, so a failure in either undoes both.
            mSql = "Delete From Servicecardhead "
            mSql = mSql & "Where Docno=" & AddSqlParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()
            mSql = "Delete From Servicecarddetail "
            mSql = mSql & "Where Docno=" & AddSqlParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()
            Select Case (myDatabasetype)
                Case 0
                    ' The audit entry is written inside the transaction, so a rolled-back delete
                    ' leaves no "D" log record.
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            ' Unlike EditData, the form is always cleared after a successful delete, since the
            ' record no longer exists.
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Closing here also ends the connection when the delete was abandoned or rolled back.
            myConn.Close()
        End Try

    End Sub

End Class
