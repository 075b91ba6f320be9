' Saves edits to an existing plan document: the header row, its detail lines, attached file
' entries and the policy person list. Edits go through EditData after several checks. The first
' checks need no database: the edit flag, the document number, a confirmation prompt and the grid
' contents. It then opens one transaction and updates the header. Each child table is cleared and
' refilled from its grid, and a log entry is written before the commit. SqlSafe escapes every text
' value that is joined into the SQL strings, in a way that depends on the database type.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_makplan
    Inherits System.Windows.Forms.Form

    Private Sub EditData()
        '---------------------------------------------------------------
        'Editing data.'
        '---------------------------------------------------------------
        Dim I As Integer
        Dim mChkData As Boolean
        Dim mStr As String
        Dim J As Integer
        Dim mDRa As OleDbDataReader
        Dim mTra As OleDbTransaction
        Dim mDRs As SqlDataReader
        Dim mTrs As SqlTransaction
        Dim mDRm As MySqlDataReader
        Dim mTrm As MySqlTransaction
        Dim II As Integer
        Dim mStr1 As String

        ' A value of "N" in mCanedit disables editing, so the method returns before any prompt or
        ' database work.
        If mCanedit = "N" Then
            Exit Sub
        End If
        '*Check Document No.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '*Ask if you want to udate ?
        Dim Result As Integer = MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.No Then
            Exit Sub
        End If

        '-------Check for plan des---------
        GridViewDetail.Focus()
        TxtDays.Focus()
        mChkData = False
        GridViewDetail.MoveFirst()
        ' Every row is visited with no early exit, and one non-blank Plandes is enough to pass. A
        ' grid whose descriptions are all blank is rejected.
        For I = 0 To GridViewDetail.RowCount - 1
            If Trim(GridViewDetail.GetFocusedRowCellValue("Plandes")).Length > 0 Then
                mChkData = True
            End If
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
        If mChkData = False Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '---------Check for person code-----
        mChkData = False
        ' At least one person code is required only when the second entry of the policy combo is
        ' selected. Other levels skip this check.
        If ComboPolicylevel.SelectedIndex = 1 Then
            GridViewPolicy.MoveFirst()
            For II = 0 To GridViewPolicy.RowCount - 1
                If Trim(GridViewPolicy.GetFocusedRowCellValue("Personcode")).Length > 0 Then
                    mChkData = True : Exit For
                End If
                GridViewPolicy.MoveNext()
            Next
            If mChkData = False Then
                GridViewPolicy.MoveFirst()
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If



        ' ChkPolicy is called for its effect on mChkPolicy, which is tested immediately
        ' afterwards.
        ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' The type code picks the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. The same
        ' code later chooses the log routine and the backslash escaping.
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

        mStr = ""
        Try
            With myConn
                ' The shared connection is closed first if it is still open, because its
                ' connection string can only be set while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                ' Every statement below runs in this transaction. The catch block rolls the whole
                ' edit back, so the header and its child rows change together or not at all.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With
            '*Check that the document exists.
            mStr = "Select * From Makplanhead Where Docno='" & SqlSafe(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            ' The reader is closed on both paths before any other command runs on the same
            ' connection. When no row is found, the method exits with nothing committed, and the
            ' Finally block still runs.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            '*Check Data.

            mStr = "Update Makplanhead Set "
            ' Dates go through CheckDate. The budget is joined without quotes as the string form
            ' of its numeric value.
            mStr = mStr & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            mStr = mStr & "Beginday='" & CheckDate(TxtBeginday.DateTime) & "',"
            mStr = mStr & "Endday='" & CheckDate(TxtEndday.DateTime) & "',"
            mStr = mStr & " Plantopic='" & SqlSafe(TxtPlantopic.Text) & "', "
            mStr = mStr & " Plantaget1='" & SqlSafe(TxtPlantaget1.Text) & "', "
            mStr = mStr & " Plantaget2='" & SqlSafe(TxtPlantaget2.Text) & "', "
            mStr = mStr & " Plantaget3='" & SqlSafe(TxtPlantaget3.Text) & "', "
            mStr = mStr & " Plantaget4='" & SqlSafe(TxtPlantaget4.Text) & "', "
            mStr = mStr & " Plantaget5='" & SqlSafe(TxtPlantaget5.Text) & "', "
            mStr = mStr & " Plancomment='" & SqlSafe(TxtPlancomment.Text) & "', "
            mStr = mStr & " Planbudget=" & TxtPlanbudget.Value & ","
            mStr = mStr & " Usercode='" & myUserCode & "',"
            ' Only the first character of the combo text is stored as the policy level.
            mStr = mStr & " Policylevel='" & Mid(ComboPolicylevel.Text, 1, 1) & "' "
            mStr = mStr & " Where Docno='" & SqlSafe(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '*Udating detail.
            mStr = "Delete From Makplandetail "
            mStr = mStr & "Where Docno='" & SqlSafe(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewDetail.MoveFirst()
            For I = 0 To GridViewDetail.RowCount - 1
                If GridViewDetail.GetFocusedRowCellValue("Plandes") <> "" Then
                    mStr = "Insert Into Makplandetail(Docno,Planitem,Plandes)"
                    mStr = mStr & " Values ('" & SqlSafe(TxtDocno.Text) & "',"
                    ' Planitem is the grid position plus one, so blank rows leave gaps. For
                    ' example, if row 0 is blank and row 1 holds text, only one insert runs, with
                    ' Planitem 2.
                    mStr = mStr & "" & I + 1 & ","
                    mStr = mStr & "" & "'" & SqlSafe(GridViewDetail.GetFocusedRowCellValue("Plandes")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()


            '*Update file.
            mStr = "Delete From Makplanfile "
            mStr = mStr & "Where Docno='" & SqlSafe(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridViewFile.MoveFirst()
            For I = 0 To GridViewFile.RowCount - 1
                ' A file row is kept when either its description or its path is non-empty.
                If GridViewFile.GetFocusedRowCellValue("Makplanfiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Makplanfilepath") <> "" Then
                    mStr = "Insert Into Makplanfile(Docno,Makplanfileitem,Makplanfiledes,Makplanfilepath)"
                    mStr = mStr & " Values ('" & SqlSafe(TxtDocno.Text) & "',"
                    mStr = mStr & "" & I + 1 & ","
                    mStr = mStr & "" & "'" & SqlSafe(GridViewFile.GetFocusedRowCellValue("Makplanfiledes")) & "',"
                    ' For MySQL the path gets the same backslash doubling and quote doubling that
                    ' SqlSafe applies, done inline here.
                    If myDatabasetype = 2 Then
                        mStr1 = Replace(GridViewFile.GetFocusedRowCellValue("Makplanfilepath"), "\", "\\")
                        mStr = mStr & "" & "'" & Replace(mStr1 & "", "'", "''") & "')"
                    Else
                        mStr = mStr & "" & "'" & SqlSafe(GridViewFile.GetFocusedRowCellValue("Makplanfilepath")) & "')"
                    End If


                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()

            '*Update policy.
            mStr = "Delete From Makplanpolicy "
            mStr = mStr & "Where Docno='" & SqlSafe(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewPolicy.MoveFirst()
            For I = 0 To GridViewPolicy.RowCount - 1
                ' Policy rows are rewritten whatever the policy level. Only rows with a person
                ' code are inserted.
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                    mStr = "Insert Into Makplanpolicy(Docno,Personcode,Personname)"
                    mStr = mStr & " Values ('" & SqlSafe(TxtDocno.Text) & "',"
                    mStr = mStr & "" & "'" & SqlSafe(GridViewPolicy.GetFocusedRowCellValue("Personcode")) & "',"
                    mStr = mStr & "" & "'" & SqlSafe(GridViewPolicy.GetFocusedRowCellValue("Personname")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()

            Next
            GridViewPolicy.MoveFirst()

            '*Save log Access/sqlserver/Mysql.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            ' The form is cleared only after a successful commit, and only when myClearText is
            ' "Y".
            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' The rollback has its own Try so that a failing rollback cannot hide the original
            ' error, which has already been shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The connection is closed here on every exit path, including after the success path
            ' has already closed it.
            myConn.Close()
        End Try

    End Sub


    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        ' The delete toolbar button hands all of its work to DeleteData.
        DeleteData()
    End Sub

    '*Escape a value for use inside a quoted SQL literal.
    Private Function SqlSafe(ByVal value As Object) As String
        ' Concatenating with an empty string turns a Nothing cell value into "" before escaping.
        Dim mText As String = value & ""
        ' MySQL treats a backslash inside a string literal as an escape, so backslashes are
        ' doubled for type 2 only. Single quotes are then doubled for every database. For example,
        ' the MySQL result for a\b'c is a\\b''c.
        If myDatabasetype = 2 Then
            mText = Replace(mText, "\", "\\") & ""
        End If
        Return Replace(mText, "'", "''") & ""
    End Function

End Class
