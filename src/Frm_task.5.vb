' AddData saves a new task document and its child rows in one database transaction. It first runs
' the gate checks: the add flag, a non-empty document number, the policy check and a user
' confirmation. Then it builds the connection and command for the configured provider and rejects
' a document number that is already stored. When both running-number flags are "Y", it replaces
' the typed number with the next free generated one. It inserts the header, then detail, policy
' and file rows read from three grids, writes a log entry through the provider-specific routine
' using the same transaction, and commits.
Imports System.Drawing.Printing
Imports System.Management
Imports DevExpress.XtraEditors.Repository
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        ' A value of "N" blocks adding silently, with no message, unlike the other checks below.
        If mCanadd = "N" Then
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, _
                   "Message", _
                   MessageBoxButtons.OK, _
                   MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ChkPolicy sets mChkPolicy, so it must run before the flag is tested on the next line.
        ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicyaddMsg, _
                   "Message", _
                   MessageBoxButtons.OK, _
                   MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Answering No ends the method before any database work.
        If MessageBox.Show(mAddMsg, _
               "Message", _
               MessageBoxButtons.YesNo, _
               MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Values 0, 1 and 2 each choose a provider pair; any other value leaves myConn and myCmd
        ' as they already were.
        Select Case myDatabasetype
            Case 0 '"ACCESS"
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 '"SQLSERVER"
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 '"MYSQL"
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim sqlStr As String = ""
        Try
            With myConn
                ' Setting ConnectionString on an open connection throws an
                ' InvalidOperationException in ADO.NET, so an open connection is closed first.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below is given myTr, so the duplicate check, the number update, all
            ' inserts and the log commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sqlStr = "Select * From  Taskhead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            ' One Read is enough here: HasRows is true when any header already uses this Docno,
            ' and the save then stops without inserting anything.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, _
                      "Message", _
                      MessageBoxButtons.OK, _
                      MessageBoxIcon.Warning)
                mySqldr.Close()
                ' The Finally block closes the connection again on this Exit Sub path.
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            ' Unless both flags are "Y", the Docno typed by the user is saved as it stands, and it
            ' was already checked for duplicates above.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    ' The counter is incremented before it is read, so the row stays locked by this
                    ' transaction and a second save waits for it.
                    sqlStr = "Update Docno Set Taskdocrun=Taskdocrun+1"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .ExecuteNonQuery()
                    End With
                    sqlStr = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' Takes the next document number. For example, if Taskdocrun was 41, the text
                    ' becomes Taskdocref & RunDigit(42) and 42 is stored back. Numbers already used
                    ' in Taskhead are skipped.
                    If mySqldr.HasRows = True Then
                        ' Concatenating with "" turns a null Taskdocref into an empty prefix
                        ' instead of failing.
                        Dim m_sDocref As String = "" & mySqldr.Item("Taskdocref")
                        Dim m_nDocrun As Integer = mySqldr.Item("Taskdocrun")
                        mySqldr.Close()
                        ' The loop probes candidates upward until one has no Taskhead row. For
                        ' example, if the counter reads 42 and numbers 42 and 43 are both taken,
                        ' the loop stops at 44.
                        Do
                            sqlStr = "Select Count(*) From Taskhead Where Docno=@Docno"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = sqlStr
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Docno", m_sDocref & RunDigit(m_nDocrun))
                                ' Count(*) comes back as a different integer type depending on the
                                ' provider, so CInt brings it to Integer before it is compared
                                ' with 0.
                                If CInt(.ExecuteScalar()) = 0 Then Exit Do
                            End With
                            m_nDocrun += 1
                        Loop
                        ' The text box is overwritten here, and every later insert reads
                        ' TxtDocno.Text, so header and child rows all get the generated number.
                        TxtDocno.Text = m_sDocref & RunDigit(m_nDocrun)
                        ' The final probed value is written back to Taskdocrun, e.g. 44 in the
                        ' example above, so the next save starts past the skipped numbers.
                        sqlStr = "Update Docno Set Taskdocrun=" & m_nDocrun & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = sqlStr
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If

            sqlStr = "Insert Into Taskhead (Docno,Days,Dateline,Dateupdate,Refdoctype,Refdoc,Arsectorcode,Arsectordes,Arcode,Artitle,Arname,"
            sqlStr = sqlStr & " Araddr1,Araddr2,Arprovince,Arpostcode,Artel,Armobile,Arfax,Armail,Arweb,Arcontacttitle,Arcontactname,"
            sqlStr = sqlStr & " Taskcode,Taskdes,Taskdepartment,Tasksubject,Urgent,"
            sqlStr = sqlStr & " Taskstatus,Percentcomplete,Usercode,Policylevel )"
            sqlStr = sqlStr & " Values (@Docno,"
            ' The three dates go through CheckDate and are placed in the SQL text as quoted
            ' literals rather than as parameters.
            sqlStr = sqlStr & "'" & CheckDate(TxtDays.DateTime) & "',"
            sqlStr = sqlStr & "'" & CheckDate(TxtDateline.DateTime) & "',"
            sqlStr = sqlStr & "'" & CheckDate(TxtDateupdate.DateTime) & "',"
            sqlStr = sqlStr & "@Refdoctype,"
            sqlStr = sqlStr & "@Refdoc,"
            sqlStr = sqlStr & "@Arsectorcode,"
            sqlStr = sqlStr & "@Arsectordes,"
            sqlStr = sqlStr & "@Arcode,"
            sqlStr = sqlStr & "@Artitle,"
            sqlStr = sqlStr & "@Arname,"
            sqlStr = sqlStr & "@Araddr1,"
            sqlStr = sqlStr & "@Araddr2,"
            sqlStr = sqlStr & "@Arprovince,"
            sqlStr = sqlStr & "@Arpostcode,"
            sqlStr = sqlStr & "@Artel,"
            sqlStr = sqlStr & "@Armobile,"
            sqlStr = sqlStr & "@Arfax,"
            sqlStr = sqlStr & "@Armail,"
            sqlStr = sqlStr & "@Arweb,"
            sqlStr = sqlStr & "@Arcontacttitle,"
            sqlStr = sqlStr & "@Arcontactname,"
            sqlStr = sqlStr & "@Taskcode,"
            sqlStr = sqlStr & "@Taskdes,"
            sqlStr = sqlStr & "@Taskdepartment,"
            sqlStr = sqlStr & "@Tasksubject,"
            sqlStr = sqlStr & "@Urgent,"
            sqlStr = sqlStr & "@Taskstatus,"
            ' The percentage is written into the SQL text as a bare number.
            sqlStr = sqlStr & "" & TxtPercentcomplete.Value & ","
            sqlStr = sqlStr & "@Usercode,"
            sqlStr = sqlStr & "@Policylevel)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                ' Only the first character of the combo text is stored. For example, an item whose
                ' text starts with "2" stores "2". The same applies to Urgent, Taskstatus and
                ' Policylevel.
                .Parameters.AddWithValue("@Refdoctype", Mid(ComboRefdoctype.Text, 1, 1))
                .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Arsectorcode", TxtArsectorcode.Text)
                .Parameters.AddWithValue("@Arsectordes", TxtArsectordes.Text)
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
                .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
                .Parameters.AddWithValue("@Arprovince", ComboArprovince.Text)
                .Parameters.AddWithValue("@Arpostcode", TxtArpostcode.Text)
                .Parameters.AddWithValue("@Artel", TxtArtel.Text)
                .Parameters.AddWithValue("@Armobile", TxtArmobile.Text)
                .Parameters.AddWithValue("@Arfax", TxtArfax.Text)
                .Parameters.AddWithValue("@Armail", TxtArmail.Text)
                .Parameters.AddWithValue("@Arweb", TxtArweb.Text)
                .Parameters.AddWithValue("@Arcontacttitle", TxtArcontacttitle.Text)
                .Parameters.AddWithValue("@Arcontactname", TxtArcontactname.Text)
                .Parameters.AddWithValue("@Taskcode", TxtTaskcode.Text)
                .Parameters.AddWithValue("@Taskdes", TxtTaskdes.Text)
                .Parameters.AddWithValue("@Taskdepartment", ComboTaskdepartment.Text)
                .Parameters.AddWithValue("@Tasksubject", TxtTasksubject.Text)
                .Parameters.AddWithValue("@Urgent", Mid(ComboUrgent.Text, 1, 1))
                .Parameters.AddWithValue("@Taskstatus", Mid(ComboTaskstatus.Text, 1, 1))
                ' The row is stamped with the logged-in user's code, not a value taken from the
                ' form.
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Policylevel", Mid(ComboPolicylevel.Text, 1, 1))
                .ExecuteNonQuery()
            End With

            ' The grid is walked by moving its focused row: MoveFirst, then one MoveNext per
            ' iteration, with each value read from the focused row. Rows whose Taskdes is empty or
            ' null are skipped.
            GridViewDetail.MoveFirst()
            Dim I As Integer
            For I = 0 To GridViewDetail.RowCount - 1
                If Convert.ToString(GridViewDetail.GetFocusedRowCellValue("Taskdes")) <> "" Then
                    sqlStr = "Insert Into Taskdetail(Docno,Taskitem,Taskdes)"
                    sqlStr = sqlStr & " Values (@Docno,"
                    sqlStr = sqlStr & "@Taskitem,"
                    sqlStr = sqlStr & "@Taskdes)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        ' Taskitem is passed as the cell's own value, while Taskdes is turned into
                        ' a string so that a null becomes an empty string.
                        .Parameters.AddWithValue("@Taskitem", GridViewDetail.GetFocusedRowCellValue("Taskitem"))
                        .Parameters.AddWithValue("@Taskdes", "" & GridViewDetail.GetFocusedRowCellValue("Taskdes"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            ' Focus is returned to the first row so the grid is left in a predictable position
            ' after the save.
            GridViewDetail.MoveFirst()

            GridViewPolicy.MoveFirst()
            For I = 0 To GridViewPolicy.RowCount - 1
                ' A policy row is saved only when it has a Personcode; a name with no code is
                ' dropped.
                If Convert.ToString(GridViewPolicy.GetFocusedRowCellValue("Personcode")) <> "" Then
                    sqlStr = "Insert Into Taskpolicy(Docno,Personcode,Personname)"
                    sqlStr = sqlStr & " Values (@Docno,"
                    sqlStr = sqlStr & "@Personcode,"
                    sqlStr = sqlStr & "@Personname)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Personcode", "" & GridViewPolicy.GetFocusedRowCellValue("Personcode"))
                        .Parameters.AddWithValue("@Personname", "" & GridViewPolicy.GetFocusedRowCellValue("Personname"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()

            GridViewFile.MoveFirst()
            For I = 0 To GridViewFile.RowCount - 1
                ' A file row is kept if either its description or its path is non-empty, so a row
                ' with only a path is still saved.
                If Convert.ToString(GridViewFile.GetFocusedRowCellValue("Taskfiledes")) <> "" Or Convert.ToString(GridViewFile.GetFocusedRowCellValue("Taskfilepath")) <> "" Then
                    sqlStr = "Insert Into Taskfile(Docno,Taskfileitem,Taskfiledes,Taskfilepath)"
                    sqlStr = sqlStr & " Values (@Docno,"
                    sqlStr = sqlStr & "@Taskfileitem,"
                    sqlStr = sqlStr & "@Taskfiledes,"
                    sqlStr = sqlStr & "@Taskfilepath)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Taskfileitem", GridViewFile.GetFocusedRowCellValue("Taskfileitem"))
                        .Parameters.AddWithValue("@Taskfiledes", "" & GridViewFile.GetFocusedRowCellValue("Taskfiledes"))
                        .Parameters.AddWithValue("@Taskfilepath", "" & GridViewFile.GetFocusedRowCellValue("Taskfilepath"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()

            ' The shared command still holds the file-insert parameters, so they are cleared
            ' before the command is passed to the log routine.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    ' The log call receives the same connection, command and transaction, so the
                    ' log entry is committed or rolled back with the document.
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commit is reached only after every insert and the log succeed; any exception before
            ' this point goes to the Catch block instead.
            myTr.Commit()

            ' When myClearText is "Y", the form is cleared only after a successful commit, so a
            ' failed save keeps the user's input on screen.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, _
                    "Message", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Warning)
            ' If the rollback itself throws, that error is swallowed, so the user sees only the
            ' first error message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Finally runs on every path, including the duplicate-number Exit Sub and the error
            ' path.
            myConn.Close()
        End Try
    End Sub

End Class
