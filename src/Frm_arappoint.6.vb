' Saves edits to one appointment document. After the edit-right, document-number, policy and
' confirmation checks pass, it opens a connection for the configured database kind: 0 for OLE DB,
' 1 for SQL Server, 2 for MySQL. Inside one read-committed transaction it rewrites the head row,
' replaces the detail, policy and file rows with what the three grids hold, writes an edit log
' entry and commits. Every value goes through QuoteSqlValue before it is placed between single
' quotes in the SQL text. The form fields myConn, myCmd, myTr and mySqldr are reset and reused
' here, and the delete toolbar button hands off to DeleteData.
Imports MySql.Data.MySqlClient
Imports System.IO
Partial Public Class Frm_arappoint
    Inherits Form

    Private Sub EditData()
        Dim SqlStr As String
        Dim mydr As OleDb.OleDbDataReader
        Dim myuSqldr As SqlClient.SqlDataReader
        Dim myuSqltr As SqlClient.SqlTransaction
        Dim mymySqldr As MySqlDataReader
        Dim mymySqltr As MySqlTransaction
        Dim i As Integer
        Dim Str As String
        Dim ex As Exception

        ' When mCanedit is "N" the edit stops quietly, with no message, before any database work.
        If mCanedit = "N" Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' ChkPolicy is what sets mChkPolicy, so it has to run before the flag is tested on the
        ' next line.
        ChkPolicy()
        If Not mChkPolicy Then
            MessageBox.Show(mNotPolicyeditMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Fresh connection and command objects match the provider to myDatabasetype. Any value
        ' other than 0, 1 or 2 leaves myConn and myCmd as they already were.
        Select Case myDatabasetype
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
        SqlStr = ""
        Try
            ' ADO.NET does not allow ConnectionString to be changed on an open connection, so an
            ' open one is closed before myStrConn is assigned.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command is given myTr, so the head update, the three delete-and-reinsert
            ' passes and the log write commit or roll back as one unit.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Check Docno in myTable
            '========================
            SqlStr = "Select * From  Arappointhead Where Docno='" & QuoteSqlValue(TxtDocno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' If no head row matches the document number, nothing has been written yet. The sub
            ' leaves without committing, and the Finally block closes the connection again.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader has to be closed before myCmd is reused for ExecuteNonQuery on the same
            ' connection, because a connection cannot run another command while a reader is still
            ' open on it.
            mySqldr.Close()

            'Update Head
            '=======================
            SqlStr = "Update Arappointhead Set "
            SqlStr = SqlStr & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            SqlStr = SqlStr & "Times='" & QuoteSqlValue(ComboTimes.Text) & "',"
            SqlStr = SqlStr & "Subject='" & QuoteSqlValue(TxtSubject.Text) & "',"
            SqlStr = SqlStr & "Location='" & QuoteSqlValue(TxtLocation.Text) & "',"
            SqlStr = SqlStr & "Appointcode='" & QuoteSqlValue(TxtAppointcode.Text) & "',"
            SqlStr = SqlStr & "Appointdes='" & QuoteSqlValue(TxtAppointdes.Text) & "',"
            ' Only the first character of the combo text is stored. For example, a combo text of
            ' "N Normal" saves "N". Appointlevel and Policylevel below follow the same rule.
            SqlStr = SqlStr & "Appointstatus='" & QuoteSqlValue(Microsoft.VisualBasic.Mid(ComboAppointstatus.Text, 1, 1)) & "',"
            SqlStr = SqlStr & "Arsectorcode='" & QuoteSqlValue(TxtArsectorcode.Text) & "',"
            SqlStr = SqlStr & "Arsectordes='" & QuoteSqlValue(TxtArsectordes.Text) & "',"
            SqlStr = SqlStr & "Arcode='" & QuoteSqlValue(TxtArcode.Text) & "',"
            SqlStr = SqlStr & "Artitle='" & QuoteSqlValue(TxtArtitle.Text) & "',"
            SqlStr = SqlStr & "Arname='" & QuoteSqlValue(TxtArname.Text) & "',"
            SqlStr = SqlStr & "Araddr1='" & QuoteSqlValue(TxtAraddr1.Text) & "',"
            SqlStr = SqlStr & "Araddr2='" & QuoteSqlValue(TxtAraddr2.Text) & "',"
            SqlStr = SqlStr & "Arprovince='" & QuoteSqlValue(ComboArprovince.Text) & "',"
            SqlStr = SqlStr & "Arpostcode='" & QuoteSqlValue(TxtArpostcode.Text) & "',"
            SqlStr = SqlStr & "Artel='" & QuoteSqlValue(TxtArtel.Text) & "',"
            SqlStr = SqlStr & "Armobile='" & QuoteSqlValue(TxtArmobile.Text) & "',"
            SqlStr = SqlStr & "Arfax='" & QuoteSqlValue(TxtArfax.Text) & "',"
            SqlStr = SqlStr & "Armail='" & QuoteSqlValue(TxtArmail.Text) & "',"
            SqlStr = SqlStr & "Arweb='" & QuoteSqlValue(TxtArweb.Text) & "',"
            SqlStr = SqlStr & "Arcontacttitle='" & QuoteSqlValue(TxtArcontacttitle.Text) & "',"
            SqlStr = SqlStr & "Arcontactname='" & QuoteSqlValue(TxtArcontactname.Text) & "',"
            SqlStr = SqlStr & "Appointlevel='" & QuoteSqlValue(Microsoft.VisualBasic.Mid(ComboAppointlevel.Text, 1, 1)) & "',"
            ' The head row records the current myUserCode as the user who made this edit.
            SqlStr = SqlStr & "UserCode='" & QuoteSqlValue(myUserCode) & "',"
            SqlStr = SqlStr & "Policylevel='" & QuoteSqlValue(Microsoft.VisualBasic.Mid(ComboPolicylevel.Text, 1, 1)) & "' "
            SqlStr = SqlStr & " Where Docno='" & QuoteSqlValue(TxtDocno.Text) & "' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'Delete Detail
            '=======================
            SqlStr = "Delete From Arappointdetail "
            ' Detail rows are replaced, not merged, so after the commit the table holds exactly
            ' the grid rows that pass the filter below.
            SqlStr = SqlStr & "Where Docno='" & QuoteSqlValue(TxtDocno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'Insert Detail
            '=====================
            GridViewDetail.MoveFirst()
            ' The loop moves the grid's focus one row per pass and reads the focused row; i only
            ' counts the passes. A row whose Appointdetail is empty or only spaces is skipped.
            For i = 0 To GridViewDetail.RowCount - 1
                If ((Microsoft.VisualBasic.Trim(QuoteSqlValue(GridViewDetail.GetFocusedRowCellValue("Appointdetail"))).Length > 0)) Then
                    SqlStr = "Insert Into Arappointdetail(Docno,AppointItem,Appointdetail)"
                    SqlStr = SqlStr & " Values ('" & QuoteSqlValue(TxtDocno.Text) & "',"
                    ' AppointItem is concatenated without quotes, so it is written as a number
                    ' literal.
                    SqlStr = SqlStr & "" & GridViewDetail.GetFocusedRowCellValue("AppointItem") & ","
                    SqlStr = SqlStr & "'" & QuoteSqlValue(GridViewDetail.GetFocusedRowCellValue("Appointdetail")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next

            'Delete Policy
            '=======================
            GridViewDetail.MoveFirst()
            SqlStr = "Delete From Arappointpolicy "
            SqlStr = SqlStr & "Where Docno='" & QuoteSqlValue(TxtDocno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'Insert Policy
            '=======================
            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1
                ' A policy row is inserted only when Personcode has text. Nothing and DBNull both
                ' become "" in QuoteSqlValue, so rows holding those are skipped too.
                If QuoteSqlValue(GridViewPolicy.GetFocusedRowCellValue("Personcode")) <> "" Then
                    SqlStr = "Insert Into Arappointpolicy(Docno,Personcode,Personname)"
                    SqlStr = SqlStr & " Values ('" & QuoteSqlValue(TxtDocno.Text) & "',"
                    SqlStr = SqlStr & "'" & QuoteSqlValue(GridViewPolicy.GetFocusedRowCellValue("Personcode")) & "',"
                    SqlStr = SqlStr & "'" & QuoteSqlValue(GridViewPolicy.GetFocusedRowCellValue("Personname")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next

            'Delete File
            '=======================
            GridViewPolicy.MoveFirst()
            SqlStr = "Delete From Arappointfile "
            ' The file rows are replaced in the same way as the detail and policy rows.
            SqlStr = SqlStr & "Where Docno='" & QuoteSqlValue(TxtDocno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'Insert File
            '=======================
            GridViewFile.MoveFirst()
            For i = 0 To GridViewFile.RowCount - 1
                ' A file row is kept when either its description or its path has text. A row with
                ' only a path still gets an empty description.
                If QuoteSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfiledes")) <> "" Or QuoteSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfilepath")) <> "" Then
                    SqlStr = "Insert Into Arappointfile(Docno,Attnfileitem,Attnfiledes,Attnfilepath)"
                    SqlStr = SqlStr & " Values ('" & QuoteSqlValue(TxtDocno.Text) & "',"
                    SqlStr = SqlStr & "" & GridViewFile.GetFocusedRowCellValue("Attnfileitem") & ","
                    SqlStr = SqlStr & "'" & QuoteSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfiledes")) & "',"

                    If myDatabasetype = 2 Then
                        Str = QuoteSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfilepath"))
                        SqlStr = SqlStr & "'" & Str & "')"
                    Else
                        SqlStr = SqlStr & "'" & QuoteSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfilepath")) & "')"
                    End If

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            ' Focus returns to the first file row after the loop has moved it to the last row.
            GridViewFile.MoveFirst()

            ' The edit log entry, with action code "E", is written through the same connection,
            ' command and transaction. If the log write fails, the catch below rolls back the
            ' whole edit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            ' ClearText runs only after a successful commit, and only when myClearText is "Y".
            myTr.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex
            ' On any failure the user sees mErrorMsg followed by the exception text, and a
            ' rollback is attempted. An error from the rollback itself is swallowed so that the
            ' Finally block still closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' QuoteSqlValue turns any value into text that can sit inside single quotes. Nothing and
    ''' DBNull become "", and other values go through CStr, so 5 becomes "5". For MySQL each
    ''' backslash is doubled first; then, for every database kind, each single quote is doubled. For
    ''' example, C:\a'b becomes C:\\a''b for MySQL and C:\a''b otherwise.
    ''' </summary>
    Private Function QuoteSqlValue(ByVal value As Object) As String
        Dim s As String = ""
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then
            s = CStr(value)
        End If
        If myDatabasetype = 2 Then
            s = s.Replace("\", "\\")
        End If
        Return s.Replace("'", "''")
    End Function

    ''' <summary>
    ''' The delete toolbar button hands all of its work to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

End Class
