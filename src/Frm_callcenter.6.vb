Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Enums
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves edits to an existing call-center document in one transaction. The header row is
    ''' updated in place. The detail, policy and attachment rows are deleted and rewritten from the
    ''' three grids. A linked Phonelist row may be updated, and a log entry is written. Each
    ''' validation failure shows its own warning and stops before any database work. Cancelling the
    ''' confirmation prompt also stops it. When mCanedit is "N" the method returns silently with no
    ''' message.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then
        Else
            ' Checks run in a fixed order: document number, call status, remote service, then
            ' policy. Only the first failing check is reported.
            If TxtDocno.Text.Length = 0 Then
                MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If Trim(ComboCallstatus.Text).Length = 0 Then
                    MessageBox.Show(mNotStatusMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    If Trim(ComboRemote.Text).Length = 0 Then
                        MessageBox.Show(mNotRemoteMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        ' mChkPolicy is read right after ChkPolicy() runs, so the call must stay
                        ' before the test.
                        ChkPolicy()
                        If mChkPolicy = False Then
                            MessageBox.Show(mNotPolicyeditMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                                Exit Sub
                            Else
                                ' Picks the provider classes from myDatabasetype: 0 uses OleDb, 1
                                ' uses SqlClient and 2 uses MySQL. For any other value no new
                                ' objects are created, and the myConn and myCmd left from an
                                ' earlier call are reused.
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
                                Dim sql As String = ""
                                Dim i As Integer
                                Try
                                    With myConn
                                        ' Closes an already-open connection before its connection
                                        ' string is reassigned. This can only happen when the
                                        ' reused objects from an unmatched myDatabasetype are
                                        ' still open.
                                        If .State = ConnectionState.Open Then .Close()
                                        .ConnectionString = myStrConn
                                        .Open()
                                    End With
                                    ' Every later command joins this ReadCommitted transaction.
                                    ' The header update, the row rewrites, the Phonelist update
                                    ' and the log entry are therefore committed or rolled back
                                    ' together.
                                    myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                                    sql = "Select * From  Callcenterhead Where Docno=@Docno"
                                    ' myCmd is shared by every statement in this method, so its
                                    ' parameters are cleared before each new command text is
                                    ' built.
                                    myCmd.Parameters.Clear() : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        mySqldr = .ExecuteReader
                                    End With
                                    ' Read() advances to the first row, and HasRows then tells
                                    ' whether the document exists. The reader is closed on both
                                    ' paths because the same connection runs further commands, and
                                    ' ADO.NET allows only one open reader per connection by
                                    ' default.
                                    mySqldr.Read()
                                    If mySqldr.HasRows = False Then
                                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        ' Exit Sub inside the Try still runs the Finally block.
                                        ' The transaction is never committed, so closing the
                                        ' connection drops it.
                                        mySqldr.Close() : myConn.Close()
                                        Exit Sub
                                    Else
                                        mySqldr.Close()
                                    End If
                                    myCmd.Parameters.Clear()
                                    ' Each SET fragment is appended together with its parameter,
                                    ' so placeholders and parameters are added in the same order.
                                    ' OleDb binds parameters by position rather than by name, so
                                    ' keep each new column paired with its AddSqlParameter call
                                    ' and in sequence.
                                    sql = "Update Callcenterhead Set "
                                    sql = sql & "Days=@Days," : AddSqlParameter(myCmd, "@Days", CheckDate(TxtDays.DateTime))
                                    sql = sql & "Times=@Times," : AddSqlParameter(myCmd, "@Times", TxtTimes.Text)
                                    sql = sql & "Arsectorcode=@Arsectorcode," : AddSqlParameter(myCmd, "@Arsectorcode", TxtArsectorcode.Text)
                                    sql = sql & "Arsectordes=@Arsectordes," : AddSqlParameter(myCmd, "@Arsectordes", TxtArsectordes.Text)
                                    sql = sql & "Arcode=@Arcode," : AddSqlParameter(myCmd, "@Arcode", TxtArcode.Text)
                                    sql = sql & "Artitle=@Artitle," : AddSqlParameter(myCmd, "@Artitle", TxtArtitle.Text)
                                    sql = sql & "Arname=@Arname," : AddSqlParameter(myCmd, "@Arname", TxtArname.Text)
                                    sql = sql & "Araddr1=@Araddr1," : AddSqlParameter(myCmd, "@Araddr1", TxtAraddr1.Text)
                                    sql = sql & "Araddr2=@Araddr2," : AddSqlParameter(myCmd, "@Araddr2", TxtAraddr2.Text)
                                    sql = sql & "Arprovince=@Arprovince," : AddSqlParameter(myCmd, "@Arprovince", ComboArprovince.Text)
                                    sql = sql & "Arpostcode=@Arpostcode," : AddSqlParameter(myCmd, "@Arpostcode", TxtArpostcode.Text)
                                    sql = sql & "Artel=@Artel," : AddSqlParameter(myCmd, "@Artel", TxtArtel.Text)
                                    sql = sql & "Armobile=@Armobile," : AddSqlParameter(myCmd, "@Armobile", TxtArmobile.Text)
                                    sql = sql & "Arfax=@Arfax," : AddSqlParameter(myCmd, "@Arfax", TxtArfax.Text)
                                    sql = sql & "Armail=@Armail," : AddSqlParameter(myCmd, "@Armail", TxtArmail.Text)
                                    sql = sql & "Arweb=@Arweb," : AddSqlParameter(myCmd, "@Arweb", TxtArweb.Text)
                                    sql = sql & "Arcontacttitle=@Arcontacttitle," : AddSqlParameter(myCmd, "@Arcontacttitle", TxtArcontacttitle.Text)
                                    sql = sql & "Arcontactname=@Arcontactname," : AddSqlParameter(myCmd, "@Arcontactname", TxtArcontactname.Text)
                                    sql = sql & "Arlevelcode=@Arlevelcode," : AddSqlParameter(myCmd, "@Arlevelcode", TxtArlevelcode.Text)
                                    sql = sql & "Arleveldes=@Arleveldes," : AddSqlParameter(myCmd, "@Arleveldes", TxtArleveldes.Text)
                                    sql = sql & "Mediacode=@Mediacode," : AddSqlParameter(myCmd, "@Mediacode", TxtMediacode.Text)
                                    sql = sql & "Mediades=@Mediades," : AddSqlParameter(myCmd, "@Mediades", TxtMediades.Text)
                                    sql = sql & "Contactcode=@Contactcode," : AddSqlParameter(myCmd, "@Contactcode", TxtContactcode.Text)
                                    sql = sql & "Contactdes=@Contactdes," : AddSqlParameter(myCmd, "@Contactdes", TxtContactdes.Text)
                                    sql = sql & "Contactdepartment=@Contactdepartment," : AddSqlParameter(myCmd, "@Contactdepartment", ComboContactdepartment.Text)
                                    sql = sql & "Problemcode=@Problemcode," : AddSqlParameter(myCmd, "@Problemcode", TxtProblemcode.Text)
                                    sql = sql & "Problemdes=@Problemdes," : AddSqlParameter(myCmd, "@Problemdes", TxtProblemdes.Text)
                                    sql = sql & "Personcodecontact=@Personcodecontact," : AddSqlParameter(myCmd, "@Personcodecontact", TxtPersoncodecontact.Text)
                                    sql = sql & "Personnamecontact=@Personnamecontact," : AddSqlParameter(myCmd, "@Personnamecontact", TxtPersonnamecontact.Text)
                                    ' Only the first character of the combo text is stored, for
                                    ' example "A something" is saved as "A". The same rule applies
                                    ' to Policylevel, Callstatus and Remoteservice.
                                    sql = sql & "Urgent=@Urgent," : AddSqlParameter(myCmd, "@Urgent", Mid(ComboUrgent.Text, 1, 1))
                                    ' UserCode is overwritten with the current user, not taken
                                    ' from the form.
                                    sql = sql & "UserCode=@UserCode," : AddSqlParameter(myCmd, "@UserCode", myUserCode)
                                    sql = sql & "Policylevel=@Policylevel," : AddSqlParameter(myCmd, "@Policylevel", Mid(ComboPolicylevel.Text, 1, 1))
                                    sql = sql & "Callstatus=@Callstatus," : AddSqlParameter(myCmd, "@Callstatus", Mid(ComboCallstatus.Text, 1, 1))
                                    ' This is the last SET item, so it ends with a space instead
                                    ' of a comma before the WHERE clause.
                                    sql = sql & "Remoteservice=@Remoteservice " : AddSqlParameter(myCmd, "@Remoteservice", Mid(ComboRemote.Text, 1, 1))
                                    ' @Docno is added last to match its position after the SET
                                    ' list, which matters for positional binding.
                                    sql = sql & " Where Docno=@Docno " : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With

                                    myCmd.Parameters.Clear()
                                    ' Child rows are replaced wholesale: every existing detail row
                                    ' for the document is deleted, then the grid contents are
                                    ' inserted again. Rows removed in the grid therefore disappear
                                    ' from the table.
                                    sql = "Delete From Callcenterdetail "
                                    sql = sql & "Where Docno=@Docno" : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    ' The loop reads values through the focused row. It starts at
                                    ' the top and advances focus with MoveNext each pass, running
                                    ' RowCount times, and MoveFirst restores the focus to the top
                                    ' afterwards.
                                    GridViewDetail.MoveFirst()
                                    For i = 0 To GridViewDetail.RowCount - 1
                                        ' Rows with an empty Calldes are skipped, but CallItem is
                                        ' taken from the grid as is. For example, with three rows
                                        ' whose descriptions are "a", "" and "b", only items 1 and
                                        ' 3 are written and the numbering keeps the gap.
                                        If GridViewDetail.GetFocusedRowCellValue("Calldes") <> "" Then
                                            myCmd.Parameters.Clear()
                                            sql = "Insert Into Callcenterdetail(Docno,CallItem,Calldes)"
                                            sql = sql & " Values (@Docno," : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                            sql = sql & "@CallItem," : AddSqlParameter(myCmd, "@CallItem", GridViewDetail.GetFocusedRowCellValue("CallItem"))
                                            ' Prefixing "" turns a null cell value into an empty
                                            ' string before it is passed as a parameter.
                                            sql = sql & "@Calldes)" : AddSqlParameter(myCmd, "@Calldes", "" & GridViewDetail.GetFocusedRowCellValue("Calldes"))
                                            With myCmd
                                                .CommandType = CommandType.Text
                                                .CommandText = sql
                                                .Connection = myConn
                                                .Transaction = myTr
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                        GridViewDetail.MoveNext()
                                    Next
                                    GridViewDetail.MoveFirst()

                                    'หัวข้อนโยบาย
                                    myCmd.Parameters.Clear()
                                    ' Policy persons follow the same delete-then-reinsert pattern
                                    ' as the detail rows, keyed only by Docno.
                                    sql = "Delete From Callcenterpolicy "
                                    sql = sql & "Where Docno=@Docno" : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    GridViewPolicy.MoveFirst()
                                    For i = 0 To GridViewPolicy.RowCount - 1
                                        ' Only rows with a person code are saved. A name without a
                                        ' code is dropped.
                                        If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                                            myCmd.Parameters.Clear()
                                            sql = "Insert Into Callcenterpolicy(Docno,Personcode,Personname)"
                                            sql = sql & " Values (@Docno," : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                            sql = sql & "@Personcode," : AddSqlParameter(myCmd, "@Personcode", "" & GridViewPolicy.GetFocusedRowCellValue("Personcode"))
                                            sql = sql & "@Personname)" : AddSqlParameter(myCmd, "@Personname", "" & GridViewPolicy.GetFocusedRowCellValue("Personname"))
                                            With myCmd
                                                .CommandType = CommandType.Text
                                                .CommandText = sql
                                                .Connection = myConn
                                                .Transaction = myTr
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                        GridViewPolicy.MoveNext()
                                    Next
                                    GridViewPolicy.MoveFirst()

                                    'ไฟล์แนบ
                                    myCmd.Parameters.Clear()
                                    ' Attachment rows are also deleted and rebuilt from
                                    ' GridViewFile inside the same transaction.
                                    sql = "Delete From Callcenterfile "
                                    sql = sql & "Where Docno=@Docno" : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    GridViewFile.MoveFirst()
                                    Dim chrsequest As String
                                    For i = 0 To GridViewFile.RowCount - 1
                                        ' A file row is kept when either its description or its
                                        ' path is non-empty. A row with only a path is saved with
                                        ' an empty description, and the reverse also holds.
                                        If GridViewFile.GetFocusedRowCellValue("Attnfiledes") <> "" _
                                           Or GridViewFile.GetFocusedRowCellValue("Attnfilepath") <> "" Then
                                            myCmd.Parameters.Clear()
                                            sql = "Insert Into Callcenterfile(Docno,Attnfileitem,Attnfiledes,Attnfilepath)"
                                            sql = sql & " Values (@Docno," : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                                            ' Attnfileitem comes straight from the grid without
                                            ' the "" prefix, so its value is passed to
                                            ' AddSqlParameter unchanged.
                                            sql = sql & "@Attnfileitem," : AddSqlParameter(myCmd, "@Attnfileitem", GridViewFile.GetFocusedRowCellValue("Attnfileitem"))
                                            sql = sql & "@Attnfiledes," : AddSqlParameter(myCmd, "@Attnfiledes", "" & GridViewFile.GetFocusedRowCellValue("Attnfiledes"))
                                            ' The path goes in raw as a parameter on every database: doubling its
                                            ' backslashes for MySQL would store them doubled.
                                            chrsequest = "" & GridViewFile.GetFocusedRowCellValue("Attnfilepath")
                                            sql = sql & "@Attnfilepath)" : AddSqlParameter(myCmd, "@Attnfilepath", chrsequest)
                                            With myCmd
                                                .CommandType = CommandType.Text
                                                .CommandText = sql
                                                .Connection = myConn
                                                .Transaction = myTr
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                        GridViewFile.MoveNext()
                                    Next
                                    GridViewFile.MoveFirst()

                                    'write to phonelist
                                    If mIDs > 0 Then
                                        myCmd.Parameters.Clear()
                                        ' The Phonelist row with ID mIDs is updated only when mIDs
                                        ' is greater than zero. Zero or negative values leave
                                        ' Phonelist untouched.
                                        sql = "Update Phonelist Set Refdoc=@Refdoc," : AddSqlParameter(myCmd, "@Refdoc", TxtDocno.Text)
                                        sql = sql & "Arcode=@Arcode,Arname=@Arname," : AddSqlParameter(myCmd, "@Arcode", TxtArcode.Text) : AddSqlParameter(myCmd, "@Arname", TxtArname.Text)
                                        sql = sql & "Arprovince=@Arprovince," : AddSqlParameter(myCmd, "@Arprovince", ComboArprovince.Text)
                                        ' Callcenteradd is written as the literal 'Y' and takes no
                                        ' parameter, so the parameter order stays Refdoc, Arcode,
                                        ' Arname, Arprovince, Arsectorcode, Arsectordes.
                                        sql = sql & "Callcenteradd='Y',Arsectorcode=@Arsectorcode," : AddSqlParameter(myCmd, "@Arsectorcode", TxtArsectorcode.Text)
                                        sql = sql & "Arsectordes=@Arsectordes " : AddSqlParameter(myCmd, "@Arsectordes", TxtArsectordes.Text)
                                        ' ID is placed into the SQL text as a number rather than
                                        ' as a parameter, so no parameter is added for it.
                                        sql = sql & "Where ID=" & mIDs & ""
                                        With myCmd
                                            .CommandType = CommandType.Text
                                            .CommandText = sql
                                            .Connection = myConn
                                            .Transaction = myTr
                                            .ExecuteNonQuery()
                                        End With
                                    End If
                                    ' The parameters are cleared before the shared command is
                                    ' handed to the log routine.
                                    myCmd.Parameters.Clear()
                                    ' The log entry uses action code "E" and receives the open
                                    ' connection, command and transaction, so it is written inside
                                    ' the same transaction as the edit. The routine chosen matches
                                    ' the myDatabasetype used for the provider above.
                                    Select Case myDatabasetype
                                        Case 0
                                            SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                                        Case 1
                                            SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                                        Case 2
                                            SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                                    End Select
                                    ' The commit happens only after every statement and the log
                                    ' write succeed. ClearText runs after it only when myClearText
                                    ' is "Y", so on failure the form keeps the user's input.
                                    myTr.Commit()
                                    If myClearText = "Y" Then
                                        ClearText()
                                    End If

                                Catch ex As Exception
                                    ' Any exception from opening the connection, running a
                                    ' statement or logging is shown with mErrorMsg in front of its
                                    ' message.
                                    MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    ' The rollback sits in its own Try with an empty Catch so that
                                    ' a second failure cannot escape the handler. This covers a
                                    ' missing transaction after a failed Open and a connection
                                    ' that is already broken.
                                    Try
                                        myTr.Rollback()
                                    Catch
                                    End Try
                                Finally
                                    ' The connection is closed on every path, including success,
                                    ' error and the not-found Exit Sub.
                                    myConn.Close()
                                End Try
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Class
