Imports MySql.Data.MySqlClient

Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

#Region "EditData"
    Private Sub EditData()
        ' A value of "N" in mCanedit ends the edit silently, with no message and before any check
        ' or database work.
        If mCanedit = "N" Then Exit Sub
        Dim mySQL As String
        ' An empty document number is refused here because every statement below selects, updates
        ' and deletes by Docno.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' ChkPolicy must run first because it sets the mChkPolicy flag read on the next line.
        ' Reading the flag without the call would test a stale value.
        ChkPolicy()
        If Not mChkPolicy Then
            MessageBox.Show(mNotPolicyeditMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The user confirms before any connection is opened, so answering No leaves the database
        ' untouched.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' myDatabasetype picks the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. The same
        ' value picks the log routine after the inserts, so the two choices always match.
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
        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' One ReadCommitted transaction wraps the header update, the three deletes, every
            ' insert and the log entry. A failure anywhere rolls all of them back, so a quotation
            ' is never left with its detail rows deleted and not yet rewritten.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The header is read only to confirm the document still exists before anything is
            ' changed. The Docno placeholder text comes from SqlParam, and AddDocnoParameter
            ' attaches its value to the command.
            mySQL = "Select * From  Quotationhead Where Docno=" & SqlParam("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is tested. When there is no row, the method exits
            ' before any write, and the transaction is never committed.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The Docno parameter from the SELECT is removed so the UPDATE's parameter list holds
            ' only the values added while its text is built.
            myCmd.Parameters.Clear()
            mySQL = "Update Quotationhead Set "
            mySQL = mySQL & "Days=" & AddSqlParameter(CheckDate(TxtDays.DateTime)) & ","
            mySQL = mySQL & "Times=" & AddSqlParameter(TxtTimes.Text) & ","
            mySQL = mySQL & "Arsectorcode=" & AddSqlParameter(TxtArsectorcode.Text) & ","
            mySQL = mySQL & "Arsectordes=" & AddSqlParameter(TxtArsectordes.Text) & ","
            mySQL = mySQL & "Arcode=" & AddSqlParameter(TxtArcode.Text) & ","
            mySQL = mySQL & "Artitle=" & AddSqlParameter(TxtArtitle.Text) & ","
            mySQL = mySQL & "Arname=" & AddSqlParameter(TxtArname.Text) & ","
            mySQL = mySQL & "Araddr1=" & AddSqlParameter(TxtAraddr1.Text) & ","
            mySQL = mySQL & "Araddr2=" & AddSqlParameter(TxtAraddr2.Text) & ","
            mySQL = mySQL & "Artel=" & AddSqlParameter(TxtArtel.Text) & ","
            mySQL = mySQL & "Arfax=" & AddSqlParameter(TxtArfax.Text) & ","
            mySQL = mySQL & "Armail=" & AddSqlParameter(TxtArmail.Text) & ","
            ' Each combo box stores only its first character. For example, a combo text of "C
            ' something" is saved as "C". The same truncation is used for Taxtype, Presalestatus,
            ' Paystatus and Policylevel.
            mySQL = mySQL & " Saletype=" & AddSqlParameter(Mid(ComboSaletype.Text, 1, 1)) & ","
            mySQL = mySQL & "Dateline=" & AddSqlParameter(CheckDate(TxtDateline.DateTime)) & ","
            mySQL = mySQL & "Sendday=" & AddSqlParameter(CheckDate(TxtSendday.DateTime)) & ","
            mySQL = mySQL & " Taxtype=" & AddSqlParameter(Mid(ComboTaxtype.Text, 1, 1)) & ","
            mySQL = mySQL & "Taxrate=" & AddSqlParameter(TxtTaxrate.Value) & ","
            mySQL = mySQL & "Totalamount=" & AddSqlParameter(TxtTotalamount.Value) & ","
            mySQL = mySQL & "Reducepercent=" & AddSqlParameter(TxtReducepercent.Value) & ","
            mySQL = mySQL & "Totalreduce=" & AddSqlParameter(TxtTotalreduce.Value) & ","
            mySQL = mySQL & "Totalall=" & AddSqlParameter(TxtTotalall.Value) & ","
            mySQL = mySQL & "Totaltrade=" & AddSqlParameter(TxtTotaltrade.Value) & ","
            mySQL = mySQL & "Totaltax=" & AddSqlParameter(TxtTotaltax.Value) & ","
            mySQL = mySQL & "Comments=" & AddSqlParameter(TxtComments.Text) & ","
            mySQL = mySQL & "Condition1=" & AddSqlParameter(TxtCondition1.Text) & ","
            mySQL = mySQL & "Condition2=" & AddSqlParameter(TxtCondition2.Text) & ","
            mySQL = mySQL & "Condition3=" & AddSqlParameter(TxtCondition3.Text) & ","
            mySQL = mySQL & "Salecode=" & AddSqlParameter(TxtSalecode.Text) & ","
            mySQL = mySQL & "Salename=" & AddSqlParameter(TxtSalename.Text) & ","
            mySQL = mySQL & "Saleteam=" & AddSqlParameter(TxtSaleteam.Text) & ","
            mySQL = mySQL & " Presalestatus=" & AddSqlParameter(Mid(ComboPresalestatus.Text, 1, 1)) & ","
            mySQL = mySQL & " Paystatus=" & AddSqlParameter(Mid(ComboPaystatus.Text, 1, 1)) & ","
            mySQL = mySQL & "Remain=" & AddSqlParameter(TxtRemain.Value) & ","
            ' Usercode is overwritten with the current user, so the header records who made the
            ' last edit and not who created it.
            mySQL = mySQL & " Usercode=" & AddSqlParameter(myUserCode) & ","
            ' The last SET column ends with a space rather than a comma, because the WHERE clause
            ' follows.
            mySQL = mySQL & " Policylevel=" & AddSqlParameter(Mid(ComboPolicylevel.Text, 1, 1)) & " "
            mySQL = mySQL & " Where Docno=" & AddSqlParameter(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Detail rows are not compared with the grid. All of them are deleted and then rebuilt
            ' from the grid inside the same transaction.
            mySQL = "Delete From Quotationdetail "
            mySQL = mySQL & "Where Docno=" & SqlParam("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                .ExecuteNonQuery()
            End With

            ' mi numbers the saved detail rows one after another and skips blank rows. For
            ' example, grid rows with Stcode "A", "" and "B" are stored as items 1 and 2.
            Dim mi, i As Integer
            mi = 0
            ' The loop moves the grid's focused row and reads each cell through
            ' GetFocusedRowCellValue. Starting from MoveFirst is therefore required, or rows above
            ' the current focus would be missed.
            GridViewDetail.MoveFirst()
            For i = 0 To GridViewDetail.RowCount - 1
                ' A row with an empty Stcode is treated as an unused line and is not saved.
                If GridViewDetail.GetFocusedRowCellValue("Stcode") <> "" Then
                    mi = mi + 1
                    ' Parameters are cleared for every row, so each INSERT carries only its own
                    ' values and not those of the previous row.
                    myCmd.Parameters.Clear()
                    mySQL = "Insert Into Quotationdetail(Docno,Item,Stcode,Stdes,Commission,"
                    mySQL = mySQL & " Stcount,SN,Quan,Price,Sumprice,Reduceitempercent,ReduceItem,Amount)"
                    mySQL = mySQL & " Values (" & AddSqlParameter(TxtDocno.Text) & ","
                    mySQL = mySQL & "" & AddSqlParameter(mi) & ","
                    ' Appending "" turns a cell value into a string before it is bound, so the
                    ' text columns are passed as strings.
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Stcode") & "") & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Stdes") & "") & ","
                    ' Only the first character of the Commission cell is stored, the same way the
                    ' combo box values are stored in the header.
                    mySQL = mySQL & "" & AddSqlParameter(Mid(CStr(GridViewDetail.GetFocusedRowCellValue("Commission")), 1, 1)) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Stcount") & "") & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("SN") & "") & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Quan")) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Price")) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Sumprice")) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Reduceitempercent")) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("ReduceItem")) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewDetail.GetFocusedRowCellValue("Amount")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next i
            ' The focus goes back to the first row so the grid is left in the same position it was
            ' in before the save loop.
            GridViewDetail.MoveFirst()

            ' Policy rows and file rows are replaced the same way as detail rows: they are deleted
            ' here and rebuilt from their grids further down.
            mySQL = "Delete From Quotationpolicy "
            mySQL = mySQL & "Where Docno=" & SqlParam("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                .ExecuteNonQuery()
            End With

            mySQL = "Delete From Quotationfile "
            mySQL = mySQL & "Where Docno=" & SqlParam("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                .ExecuteNonQuery()
            End With

            GridViewFile.MoveFirst()
            For i = 0 To GridViewFile.RowCount - 1
                ' A file row is kept if either its description or its path is filled in. Only rows
                ' where both are empty are skipped.
                If GridViewFile.GetFocusedRowCellValue("Qfiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Qfilepath") <> "" Then
                    myCmd.Parameters.Clear()
                    mySQL = "Insert Into Quotationfile(Docno,Qfileitem,Qfiledes,Qfilepath)"
                    mySQL = mySQL & " Values (" & AddSqlParameter(TxtDocno.Text) & ","
                    ' Qfileitem is taken from the grid as it is, unlike detail items, which are
                    ' renumbered, so gaps or duplicates in the grid reach the table unchanged.
                    mySQL = mySQL & "" & AddSqlParameter(GridViewFile.GetFocusedRowCellValue("Qfileitem")) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewFile.GetFocusedRowCellValue("Qfiledes") & "") & ","
                    ' The path goes in as it is: a parameter needs no backslash doubling for MySQL.
                    mySQL = mySQL & "" & AddSqlParameter(GridViewFile.GetFocusedRowCellValue("Qfilepath") & "") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next i
            GridViewFile.MoveFirst()

            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1
                ' A policy row is saved only when it has a Personcode. Personname alone is not
                ' enough.
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                    myCmd.Parameters.Clear()
                    mySQL = "Insert Into Quotationpolicy(Docno,Personcode,Personname)"
                    mySQL = mySQL & " Values (" & AddSqlParameter(TxtDocno.Text) & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewPolicy.GetFocusedRowCellValue("Personcode") & "") & ","
                    mySQL = mySQL & "" & AddSqlParameter(GridViewPolicy.GetFocusedRowCellValue("Personname") & "") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next i
            GridViewPolicy.MoveFirst()

            ' The log helpers reuse myCmd, so the last statement's parameters are removed first.
            myCmd.Parameters.Clear()
            ' The log entry is written with action code "E" through the same connection, command
            ' and transaction. It is committed or rolled back together with the edit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name,
                                       TxtDocno.Text, "E", "",
                                       myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name,
                                       TxtDocno.Text, "E", "",
                                       myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name,
                                       TxtDocno.Text, "E", "",
                                       myConn, myCmd, myTr)
            End Select
            ' Commit runs only after every statement and the log entry have succeeded. Clearing
            ' the form happens only after a successful commit, and only when myClearText is "Y".
            myTr.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' The exception text is appended to mErrorMsg, so the user sees the database's own
            ' reason for the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback sits in its own Try so that an error while rolling back is swallowed. The
            ' original message stays the one shown, and Finally still runs.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The connection is closed on every path that reaches this Try, both after a commit
            ' and after a rollback.
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
