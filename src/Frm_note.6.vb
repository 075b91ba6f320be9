' Saves edits to an existing note document inside one database transaction. It first checks that
' editing is allowed, that a document number is entered and that at least one detail line has a
' description. When the second policy level is chosen, at least one person must also be listed.
' The shared myConn, myCmd and myTr fields are rebuilt for OleDb, SQL Server or MySQL according to
' myDatabasetype, and AddSqlParam appends each value to myCmd's parameters, so Parameters.Clear
' must come before each statement is built. The header row is updated, then the detail, policy and
' file rows are deleted and re-inserted from the three grids, a log entry is written and the
' transaction is committed.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form

    Private Function AddSqlParam(ByVal value As Object) As String
        Dim mName As String = "@p" & myCmd.Parameters.Count
        If value Is Nothing OrElse TypeOf value Is DBNull Then value = ""
        myCmd.Parameters.AddWithValue(mName, value)
        If myDatabasetype = 0 Then Return "?"
        Return mName
    End Function

    Private Sub EditData()
        ' Editing is refused outright when mCanedit is "N".
        If mCanedit = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub
        GridViewDetail.Focus()
        TxtDays.Focus()
        Dim mFound As Boolean
        '------------------ ตรวจสอบเรามีการLoad ข้อมูลหลัก ------------- 
        mFound = False
        ' GetFocusedRowCellValue reads only the focused row, so the loop moves the focus through
        ' every row and resets it to the first row afterwards. A row counts when its trimmed
        ' Notedes is not empty.
        GridViewDetail.MoveFirst()
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            If Trim(GridViewDetail.GetFocusedRowCellValue("Notedes")).Length > 0 Then
                mFound = True
            End If
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
        '------------------ ตรวจสอบเรามีการLoad ข้อมูลผู้เกียวข้อง (เจ้าหน้าที่)ตาม Policy ------------- 
        If mFound = False Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        mFound = False
        ' Only policy level index 1 requires at least one person code in the policy grid.
        If ComboPolicylevel.SelectedIndex = 1 Then
            GridViewPolicy.MoveFirst()
            For i As Integer = 0 To GridViewPolicy.RowCount - 1
                If Trim(GridViewPolicy.GetFocusedRowCellValue("Personcode")).Length > 0 Then
                    mFound = True
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()
            If mFound = False Then
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        '------------------ ตรวจสอบเรามีการเพิ่มสิทธิ์ ให้กับเจ้าของ ------------- 
        ChkPolicy()
        ' mCanedit-style gate: mChkPolicy is read after ChkPolicy runs, and a False value stops
        ' the save before any connection is opened.
        If mChkPolicy = False Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '--------------------- ตรวจสอบราย การ ------------------------
        Select Case myDatabasetype
            ' Case 0 is OleDb, 1 is SQL Server and 2 is MySQL; any other value leaves myConn and
            ' myCmd as they were before.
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

        '----- group of sql
        Dim sSql As String
        sSql = ""
        Try

            With myConn
                ' An open connection is closed first, because ConnectionString can only be set
                ' while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every statement below uses myTr, so the header, child rows and log entry commit or
            ' roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '------------------------ ตรวจสอบ ไฟล์รายการ ------------- 
            myCmd.Parameters.Clear()
            sSql = "Select * From Notehead Where Docno=" & AddSqlParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                .Transaction = myTr
            End With
            ' The header must already exist, and this is checked inside the transaction. The
            ' reader is closed before myCmd is reused for the update.
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                ' Leaving here still runs the Finally block, and nothing has been written yet.
                Exit Sub
            End If

            mySqldr.Close()

            '------A)------ ปรับสถานะ ในใบติดต่อ ------------- 
            myCmd.Parameters.Clear()
            sSql = "Update Notehead Set "
            ' Days is formatted by CheckDate and placed in the text in quotes, so it uses no
            ' parameter. The parameters are then Notesubject @p0, Noteactive @p1, Usercode @p2,
            ' Policylevel @p3 and Docno @p4, or five positional ? marks in the same order for
            ' OleDb.
            sSql = sSql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            sSql = sSql & " Notesubject=" & AddSqlParam(TxtNotesubject.Text) & ", "
            ' Only the first character of the combo text is stored, as with Policylevel below.
            sSql = sSql & " Noteactive=" & AddSqlParam(Mid(ComboNoteactive.Text, 1, 1)) & ","
            sSql = sSql & " Usercode=" & AddSqlParam(myUserCode) & ","
            sSql = sSql & " Policylevel=" & AddSqlParam(Mid(ComboPolicylevel.Text, 1, 1)) & " "
            sSql = sSql & " Where Docno=" & AddSqlParam(TxtDocno.Text) & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '------------------------ ล้าง Notedetail ------------- 
            myCmd.Parameters.Clear()
            ' The detail rows are replaced wholesale: all rows for the document are deleted, then
            ' each non-empty grid row is inserted again.
            sSql = "Delete From Notedetail "
            sSql = sSql & "Where Docno=" & AddSqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '------B)------ ปรับสถานะ ในใบติดต่อ ------------- 
            GridViewDetail.MoveFirst()
            For i As Integer = 0 To GridViewDetail.RowCount - 1
                ' Rows with an empty Notedes are skipped, and Noteitem is taken from the grid as
                ' it stands, so item numbers may have gaps.
                If GridViewDetail.GetFocusedRowCellValue("Notedes") <> "" Then

                    myCmd.Parameters.Clear()
                    sSql = "Insert Into Notedetail(Docno,Noteitem,Notedes)"
                    sSql = sSql & " Values (" & AddSqlParam(TxtDocno.Text) & ","
                    sSql = sSql & AddSqlParam(GridViewDetail.GetFocusedRowCellValue("Noteitem")) & ","
                    sSql = sSql & AddSqlParam(GridViewDetail.GetFocusedRowCellValue("Notedes")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next

            GridViewDetail.MoveFirst()

            '------------------------ ล้าง NotePolicy ------------- 
            myCmd.Parameters.Clear()
            sSql = "Delete From Notepolicy "
            sSql = sSql & "Where Docno=" & AddSqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '------C)------ ปรับสถานะ ในใบติดต่อ ------------- 
            GridViewPolicy.MoveFirst()
            For i As Integer = 0 To GridViewPolicy.RowCount - 1
                ' A policy row is saved only when it has a person code, and its name is stored
                ' alongside it.
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then

                    myCmd.Parameters.Clear()
                    sSql = "Insert Into Notepolicy(Docno,Personcode,Personname)"
                    sSql = sSql & " Values (" & AddSqlParam(TxtDocno.Text) & ","
                    sSql = sSql & AddSqlParam(GridViewPolicy.GetFocusedRowCellValue("Personcode")) & ","
                    sSql = sSql & AddSqlParam(GridViewPolicy.GetFocusedRowCellValue("Personname")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next

            GridViewPolicy.MoveFirst()


            '------------------------ ล้าง Notefile ------------- 
            myCmd.Parameters.Clear()
            ' Attached file rows are cleared and rebuilt from GridViewFile in the same way as the
            ' detail and policy rows.
            sSql = "Delete From Notefile "
            sSql = sSql & "Where Docno=" & AddSqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '------D)------ ปรับสถานะ ในใบติดต่อ ------------- 
            GridViewFile.MoveFirst()
            For i As Integer = 0 To GridViewFile.RowCount - 1
                ' A file row is kept when either its description or its path is filled.
                If GridViewFile.GetFocusedRowCellValue("Notefiledes") <> "" _
                Or GridViewFile.GetFocusedRowCellValue("Notefilepath") <> "" Then

                    myCmd.Parameters.Clear()
                    sSql = "Insert Into Notefile(Docno,Notefileitem,Notefiledes,Notefilepath)"
                    sSql = sSql & " Values (" & AddSqlParam(TxtDocno.Text) & ","
                    sSql = sSql & AddSqlParam(GridViewFile.GetFocusedRowCellValue("Notefileitem")) & ","
                    sSql = sSql & AddSqlParam(GridViewFile.GetFocusedRowCellValue("Notefiledes")) & ","
                    sSql = sSql & AddSqlParam(GridViewFile.GetFocusedRowCellValue("Notefilepath")) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next

            GridViewFile.MoveFirst()

            ' The log routines receive the shared connection, command and transaction cast to the
            ' provider's own types, so the log write joins the same transaction. The parameters
            ' are cleared first so the routines start with an empty list.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, _
                        "E", "", DirectCast(myConn, OleDb.OleDbConnection), _
                        DirectCast(myCmd, OleDb.OleDbCommand), _
                        DirectCast(myTr, OleDb.OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, _
                        "E", "", DirectCast(myConn, SqlClient.SqlConnection), _
                        DirectCast(myCmd, SqlClient.SqlCommand), _
                        DirectCast(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, _
                        "E", "", DirectCast(myConn, MySqlConnection), _
                        DirectCast(myCmd, MySqlCommand), _
                        DirectCast(myTr, MySqlTransaction))
            End Select
            myTr.Commit()
            myConn.Close()
            ' ClearText runs only after a successful commit, and only when myClearText is "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' Any failure shows the message and then tries to roll back. The rollback has its own
            ' Try so that an error from Rollback itself is swallowed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including the early exit when the header is missing.
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The Delete toolbar button hands straight to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

End Class
