' Saves a new quotation as one database transaction, after checks on the add permission, the
' document number, the policy and a user confirmation. AddData opens a fresh connection of the
' kind picked by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and rejects a document number
' already in Quotationhead. It can then take the next number from the Docno counter table, and
' inserts the header, one row per filled line of the detail, file and policy grids, and a log
' entry before committing. The SQL is built by concatenation: text goes through SqlText and grid
' numbers through SqlNumber. On any exception the error is shown and a rollback is tried, and the
' Finally block closes the connection.
Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        Dim mySQL As String = ""
        Dim myDRdo As OleDb.OleDbDataReader
        Dim myTrD As OleDb.OleDbTransaction

        Dim mySqlrdD As SqlClient.SqlDataReader
        Dim myTrDSQL As SqlClient.SqlTransaction

        Dim myDRdoM As MySql.Data.MySqlClient.MySqlDataReader
        Dim myTrDM As MySql.Data.MySqlClient.MySqlTransaction
        Dim i, c, runDoc As Integer
        Dim dqfilepath As String
        ' A form without add permission returns here silently, with no message.
        If mCanadd = "N" Then
            Exit Sub
        End If
        ' A number is required even when automatic numbering is on, because the generated number
        ' only replaces the typed one later, inside the transaction.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ChkPolicy sets mChkPolicy, which is read on the next line, so the call must come first.
        ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicyaddMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        'เช็คว่าต้องการทำการบันทึกตรวจสอบ เลขที่ เอกสาร หรือไม่ 
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The same myDatabasetype value also picks the escaping in SqlText, the path handling for
        ' files and the log routine at the end; any other value leaves myConn and myCmd as they
        ' already were.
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
        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                ' Every command below sets Transaction to myTr, so the header, grid rows, counter
                ' update and log are committed or rolled back together.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
                ' This checks the number as typed; when a number is generated below, it is checked
                ' again before anything is inserted.
                mySQL = "Select * From  Quotationhead Where Docno='" & SqlText(Me.TxtDocno.Text) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                ' HasRows tells whether the result has any row at all, so the Read call does not
                ' change the outcome of the test.
                mySqldr.Read()  'start read

                If mySqldr.HasRows = True Then
                    MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mySqldr.Close()
                    ' Nothing has been written yet on this path, so closing the connection is all
                    ' that is needed before leaving.
                    myConn.Close()
                    Exit Sub
                End If

                mySqldr.Close()
                'กรณีมีการ runDoc เอกสาร
                If myRunDoc = "Y" Then
                    'ต้องการตัว Running เอกสารอัตโนมัติ ให้ ก้าวเลขที่เอกสาร
                    If mChkrundoc = "Y" Then
                        ' The counter is read and advanced inside the same transaction, so a
                        ' failed save rolls the increment back too.
                        ' Touching the counter row first takes its write lock, so another save
                        ' waits here until this transaction ends before reading the counter.
                        mySQL = "Update Docno Set Quotationdocrun=Quotationdocrun"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        ' Docno is read as a counter table, and only its first row is used.
                        mySQL = "Select * From Docno"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()  'start read
                        ' If Docno has no row, the typed number is kept and no counter is
                        ' advanced, but the duplicate check below still runs.
                        If mySqldr.HasRows = True Then
                            ' The text box is overwritten, so every insert and the log entry below
                            ' use the new number; for example, with Quotationdocref "QT" and
                            ' Quotationdocrun 41 the number becomes "QT" followed by RunDigit(42).
                            TxtDocno.Text = mySqldr.Item("Quotationdocref") & RunDigit(mySqldr.Item("Quotationdocrun") + 1)
                            runDoc = mySqldr.Item("Quotationdocrun")
                            ' The stored counter always holds the last number handed out, so the
                            ' next save reads 42 and produces 43.
                            runDoc = runDoc + 1    'ก้าวหมายเลขเอกสาร 1 ครั้ง
                            mySqldr.Close()

                            'อัพเดทเลขที่เอกสาร
                            mySQL = "Update Docno Set Quotationdocrun=" & runDoc & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mySQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        ' On the path where rows were found the reader is already closed, so this
                        ' line only matters when the table was empty.
                        mySqldr.Close()
                        ' The generated number must not already be in use.
                        mySQL = "Select * From  Quotationhead Where Docno=@Docno"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            ' myCmd is shared by every statement here, so parameters are cleared
                            ' before and after, and the string-built commands that follow carry no
                            ' stray @Docno.
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                            mySqldr = .ExecuteReader
                            .Parameters.Clear()
                        End With
                        If mySqldr.HasRows = True Then
                            mySqldr.Close()
                            MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' The rollback also undoes the counter increment; the Finally block
                            ' then closes the connection.
                            myTr.Rollback()
                            Exit Sub
                        End If
                        mySqldr.Close()
                    End If 'end chkrundoc="Y" 
                End If 'end myrundoc ="Y"


                ' Header values are placed in the same order as the column list, so adding a
                ' column means adding its value at the matching position.
                mySQL = "Insert Into Quotationhead (Docno,Days,Times,Arsectorcode,Arsectordes,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,"
                mySQL = mySQL & "Arfax,Armail,Saletype,Dateline,Sendday,Taxtype,Taxrate,Totalamount,Reducepercent,Totalreduce,Totalall,Totaltrade,Totaltax,"
                mySQL = mySQL & "Comments,Condition1,Condition2,Condition3,Salecode,Salename, Saleteam,Presalestatus,Paystatus,Remain,Usercode,Policylevel)"
                mySQL = mySQL & " Values ('" & SqlText(TxtDocno.Text) & "',"
                mySQL = mySQL & "'" & CheckDate(TxtDays.DateTime) & "',"
                mySQL = mySQL & "'" & SqlText(TxtTimes.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArsectorcode.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArsectordes.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArcode.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArtitle.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArname.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtAraddr1.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtAraddr2.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArtel.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArfax.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtArmail.Text) & "',"
                ' Only the first character of each combo text is stored, as a one-letter code.
                mySQL = mySQL & "'" & SqlText(Mid(ComboSaletype.Text, 1, 1)) & "',"
                mySQL = mySQL & "'" & CheckDate(TxtDateline.DateTime) & "',"
                mySQL = mySQL & "'" & CheckDate(TxtSendday.DateTime) & "',"
                mySQL = mySQL & "'" & SqlText(Mid(ComboTaxtype.Text, 1, 1)) & "',"
                ' Numeric editor values are appended unquoted and are not passed through
                ' SqlNumber.
                mySQL = mySQL & "" & TxtTaxrate.Value & ","
                mySQL = mySQL & "" & TxtTotalamount.Value & ","
                mySQL = mySQL & "" & TxtReducepercent.Value & ","
                mySQL = mySQL & "" & TxtTotalreduce.Value & ","
                mySQL = mySQL & "" & TxtTotalall.Value & ","
                mySQL = mySQL & "" & TxtTotaltrade.Value & ","
                mySQL = mySQL & "" & TxtTotaltax.Value & ","
                mySQL = mySQL & "'" & SqlText(TxtComments.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtCondition1.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtCondition2.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtCondition3.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtSalecode.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtSalename.Text) & "',"
                mySQL = mySQL & "'" & SqlText(TxtSaleteam.Text) & "',"
                mySQL = mySQL & "'" & SqlText(Mid(ComboPresalestatus.Text, 1, 1)) & "',"
                mySQL = mySQL & "'" & SqlText(Mid(ComboPaystatus.Text, 1, 1)) & "',"
                mySQL = mySQL & "" & TxtRemain.Value & ","
                ' myUserCode records who saved the quotation.
                mySQL = mySQL & "'" & SqlText(myUserCode) & "',"
                mySQL = mySQL & "'" & SqlText(Mid(ComboPolicylevel.Text, 1, 1)) & "')"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                'เก็บข้อมูล Detail
                c = 0
                ' Each value is read from the focused row, so the loop starts at the first row and
                ' moves focus once per pass, running RowCount times.
                GridViewDetail.MoveFirst()
                For i = 0 To GridViewDetail.RowCount - 1
                    'Check list code
                    If GridViewDetail.GetFocusedRowCellValue("Stcode") <> "" Then
                        c = c + 1
                        mySQL = "Insert Into Quotationdetail(Docno,Item,Stcode,Stdes,Commission,Stcount,SN,Quan,Price,Sumprice,Reduceitempercent,ReduceItem,Amount)"
                        mySQL = mySQL & " Values ('" & SqlText(TxtDocno.Text) & "',"
                        mySQL = mySQL & "" & c & ","
                        mySQL = mySQL & "'" & SqlText(GridViewDetail.GetFocusedRowCellValue("Stcode")) & "',"
                        mySQL = mySQL & "'" & SqlText(GridViewDetail.GetFocusedRowCellValue("Stdes")) & "',"
                        mySQL = mySQL & "'" & SqlText(Mid(GridViewDetail.GetFocusedRowCellValue("Commission"), 1, 1)) & "',"
                        mySQL = mySQL & "'" & SqlText(GridViewDetail.GetFocusedRowCellValue("Stcount")) & "',"
                        mySQL = mySQL & "'" & SqlText(GridViewDetail.GetFocusedRowCellValue("SN")) & "',"
                        ' Each numeric cell goes through CDec in SqlNumber, so a cell it cannot
                        ' convert raises an exception and the whole save is rolled back in the
                        ' Catch block.
                        mySQL = mySQL & "" & SqlNumber(GridViewDetail.GetFocusedRowCellValue("Quan")) & ","
                        mySQL = mySQL & "" & SqlNumber(GridViewDetail.GetFocusedRowCellValue("Price")) & ","
                        mySQL = mySQL & "" & SqlNumber(GridViewDetail.GetFocusedRowCellValue("Sumprice")) & ","
                        mySQL = mySQL & "" & SqlNumber(GridViewDetail.GetFocusedRowCellValue("Reduceitempercent")) & ","
                        mySQL = mySQL & "" & SqlNumber(GridViewDetail.GetFocusedRowCellValue("ReduceItem")) & ","
                        mySQL = mySQL & "" & SqlNumber(GridViewDetail.GetFocusedRowCellValue("Amount")) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    End If
                    GridViewDetail.MoveNext()
                Next

                ' Focus is put back on the first row once the loop ends.
                GridViewDetail.MoveFirst()

                'Save Detail File
                GridViewFile.MoveFirst()
                For i = 0 To GridViewFile.RowCount - 1
                    'Check list code
                    If GridViewFile.GetFocusedRowCellValue("Qfiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Qfilepath") <> "" Then
                        mySQL = "Insert Into Quotationfile(Docno,Qfileitem,Qfiledes,Qfilepath)"
                        mySQL = mySQL & " Values ('" & SqlText(TxtDocno.Text) & "',"
                        mySQL = mySQL & "" & SqlNumber(GridViewFile.GetFocusedRowCellValue("Qfileitem")) & ","
                        mySQL = mySQL & "'" & SqlText(GridViewFile.GetFocusedRowCellValue("Qfiledes")) & "',"
                        ' For MySQL the path gets the same escaping SqlText applies: C:\a\b.pdf is
                        ' sent as C:\\a\\b.pdf, which MySQL reads back with single backslashes.
                        If myDatabasetype = 2 Then
                            dQfilepath = Replace(GridViewFile.GetFocusedRowCellValue("Qfilepath"), "\", "\\")
                            mySQL = mySQL & "'" & Replace(dQfilepath, "'", "''") & "')"
                        Else
                            mySQL = mySQL & "'" & SqlText(GridViewFile.GetFocusedRowCellValue("Qfilepath")) & "')"
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    End If
                    GridViewFile.MoveNext()
                Next

                GridViewFile.MoveFirst()


                'Save Detail Policy
                GridViewPolicy.MoveFirst()
                For i = 0 To GridViewPolicy.RowCount - 1
                    'Check list code
                    If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                        mySQL = "Insert Into Quotationpolicy(Docno,Personcode,Personname)"
                        mySQL = mySQL & " Values ('" & SqlText(TxtDocno.Text) & "',"
                        mySQL = mySQL & "'" & SqlText(GridViewPolicy.GetFocusedRowCellValue("Personcode")) & "',"
                        mySQL = mySQL & "'" & SqlText(GridViewPolicy.GetFocusedRowCellValue("Personname")) & "')"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    End If
                    GridViewPolicy.MoveNext()
                Next

                GridViewPolicy.MoveFirst()

                'save data through to log database
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                End Select
                ' The commit comes only after every insert has succeeded; before this point
                ' nothing is visible to other connections.
                myTr.Commit()

                ' The form is cleared only after a successful commit, so after an error the
                ' entered data stays on screen for another try.
                If myClearText = "Y" Then
                    ClearText()
                End If

            End With
        Catch ex As Exception
            ' Any error raised by the rollback itself is swallowed, so the message already shown
            ' is the only one the user sees.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The connection is closed on every path through the Try, including the duplicate and
            ' rollback exits.
            myConn.Close()
        End Try

    End Sub

    'escape a value for use inside a quoted SQL literal
    Private Function SqlText(ByVal value As Object) As String
        ' Appending an empty string turns Nothing into "" and any other value into its text.
        Dim result As String = value & ""
        If myDatabasetype = 2 Then
            ' Backslashes are doubled before quotes are doubled, because MySQL treats a backslash
            ' as an escape inside string literals; for example, O'Neil\ becomes O''Neil\\.
            result = Replace(result, "\", "\\")
        End If
        result = Replace(result, "'", "''")
        Return result
    End Function

    'format a numeric value for use in a SQL statement
    Private Function SqlNumber(ByVal value As Object) As String
        ' CDec(Nothing) gives 0, while text that is not a number throws, which AddData's Catch
        ' block turns into a rollback.
        Return CDec(value).ToString()
    End Function

End Class
