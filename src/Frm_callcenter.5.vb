Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

     ''' <summary>
     ''' Saves the call record on screen as a new document in one database transaction, after checks
     ''' that run before any connection opens: the add permission flag, a document number, a call
     ''' status, a remote-service choice and the policy check. It writes the header to
     ''' Callcenterhead, one row per filled grid row to Callcenterdetail, Callcenterpolicy and
     ''' Callcenterfile, optionally links a Phonelist row, then writes a log entry. When both
     ''' running-number flags are on, it replaces the typed document number with the next number
     ''' from the Docno table. Every write shares the shared myConn, myCmd and myTr, so either all
     ''' of them are committed or, on an exception, they are rolled back together.
     ''' </summary>
     Private Sub AddData()
        Dim i As Integer
        Dim mRunDocno As Integer

        Dim StrAuto As String = ""

        ' When adding is not permitted the method returns silently, with no message and no
        ' database work.
        If mCanadd = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(ComboCallstatus.Text).Length = 0 Then
            MessageBox.Show(mNotStatusMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Trim(ComboRemote.Text).Length = 0 Then
            MessageBox.Show(mNotRemoteMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ChkPolicy sets mChkPolicy, so it must run before the flag is tested; a false result
        ' blocks the save.
        Call ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicyaddMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' The provider follows myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Later
        ' code only uses the base connection and command members, so the same statements run on
        ' all three.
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

        StrAuto = ""

        Try
            With myConn
                ' The shared connection may still be open from earlier work, and ADO.NET does not
                ' allow the connection string to be changed while it is open, so it is closed
                ' first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below sets Transaction to this object. The running-number update, all
            ' inserts and the log entry therefore commit or roll back as one unit.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The duplicate test uses the document number as typed in TxtDocno. It runs before any
            ' running number replaces that text.
            StrAuto = "Select * From  Callcenterhead Where Docno=@Docno"
            myCmd.Parameters.Clear() : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrAuto
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' A matching row aborts the save before anything is written. The transaction is never
            ' committed, and the Finally block closes the connection again.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If

            mySqldr.Close()

            ' Auto-numbering needs both myRunDoc and mChkrundoc set to "Y". Otherwise the typed
            ' number is stored unchanged.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    StrAuto = "Select * From Docno"
                    myCmd.Parameters.Clear()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the stored prefix followed by RunDigit of the counter
                        ' plus one. For example, with Callcenterdocref "CC" and Callcenterdocrun
                        ' 41, the text becomes "CC" & RunDigit(42) and the counter is written back
                        ' as 42.
                        TxtDocno.Text = mySqldr.Item("Callcenterdocref") & RunDigit(mySqldr.Item("Callcenterdocrun") + 1)
                        mRunDocno = mySqldr.Item("Callcenterdocrun")
                        mRunDocno = mRunDocno + 1
                        ' The reader is closed before ExecuteNonQuery because the connection
                        ' cannot run another command while a data reader is open on it.
                        mySqldr.Close()
                        ' The counter update runs inside the same transaction, so a later failure
                        ' rolls the counter back along with the document.
                        StrAuto = "Update Docno Set Callcenterdocrun=" & mRunDocno & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = StrAuto
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If

            ' The command object is reused for every statement, so parameters left over from the
            ' previous statement must be cleared.
            myCmd.Parameters.Clear()
            StrAuto = "Insert Into Callcenterhead (Docno,Days,Times,Arsectorcode,Arsectordes,Arcode,Artitle,Arname,"
            StrAuto = StrAuto & " Araddr1,Araddr2,Arprovince,Arpostcode,Artel,Armobile,Arfax,Armail,Arweb,Arcontacttitle,Arcontactname,"
            StrAuto = StrAuto & " Arlevelcode,Arleveldes,Mediacode,Mediades,Contactcode,Contactdes,Contactdepartment,Problemcode,"
            StrAuto = StrAuto & " Problemdes,Personcodecontact,Personnamecontact,Urgent,Usercode,Policylevel,Callstatus,Remoteservice )"
            ' Each placeholder is appended in the same statement as its AddSqlParameter call,
            ' which keeps the parameter order identical to the placeholder order. OleDb matches
            ' parameters by position rather than by name, so reordering one side only would put
            ' values into the wrong columns under Access.
            StrAuto = StrAuto & " Values (@Docno," : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
            StrAuto = StrAuto & "@Days," : AddSqlParameter(myCmd, "@Days", CheckDate(TxtDays.DateTime))
            StrAuto = StrAuto & "@Times," : AddSqlParameter(myCmd, "@Times", TxtTimes.Text)
            StrAuto = StrAuto & "@Arsectorcode," : AddSqlParameter(myCmd, "@Arsectorcode", TxtArsectorcode.Text)
            StrAuto = StrAuto & "@Arsectordes," : AddSqlParameter(myCmd, "@Arsectordes", TxtArsectordes.Text)
            StrAuto = StrAuto & "@Arcode," : AddSqlParameter(myCmd, "@Arcode", TxtArcode.Text)
            StrAuto = StrAuto & "@Artitle," : AddSqlParameter(myCmd, "@Artitle", TxtArtitle.Text)
            StrAuto = StrAuto & "@Arname," : AddSqlParameter(myCmd, "@Arname", TxtArname.Text)
            StrAuto = StrAuto & "@Araddr1," : AddSqlParameter(myCmd, "@Araddr1", TxtAraddr1.Text)
            StrAuto = StrAuto & "@Araddr2," : AddSqlParameter(myCmd, "@Araddr2", TxtAraddr2.Text)
            StrAuto = StrAuto & "@Arprovince," : AddSqlParameter(myCmd, "@Arprovince", ComboArprovince.Text)
            StrAuto = StrAuto & "@Arpostcode," : AddSqlParameter(myCmd, "@Arpostcode", TxtArpostcode.Text)
            StrAuto = StrAuto & "@Artel," : AddSqlParameter(myCmd, "@Artel", TxtArtel.Text)
            StrAuto = StrAuto & "@Armobile," : AddSqlParameter(myCmd, "@Armobile", TxtArmobile.Text)
            StrAuto = StrAuto & "@Arfax," : AddSqlParameter(myCmd, "@Arfax", TxtArfax.Text)
            StrAuto = StrAuto & "@Armail," : AddSqlParameter(myCmd, "@Armail", TxtArmail.Text)
            StrAuto = StrAuto & "@Arweb," : AddSqlParameter(myCmd, "@Arweb", TxtArweb.Text)
            StrAuto = StrAuto & "@Arcontacttitle," : AddSqlParameter(myCmd, "@Arcontacttitle", TxtArcontacttitle.Text)
            StrAuto = StrAuto & "@Arcontactname," : AddSqlParameter(myCmd, "@Arcontactname", TxtArcontactname.Text)
            StrAuto = StrAuto & "@Arlevelcode," : AddSqlParameter(myCmd, "@Arlevelcode", TxtArlevelcode.Text)
            StrAuto = StrAuto & "@Arleveldes," : AddSqlParameter(myCmd, "@Arleveldes", TxtArleveldes.Text)
            StrAuto = StrAuto & "@Mediacode," : AddSqlParameter(myCmd, "@Mediacode", TxtMediacode.Text)
            StrAuto = StrAuto & "@Mediades," : AddSqlParameter(myCmd, "@Mediades", TxtMediades.Text)
            StrAuto = StrAuto & "@Contactcode," : AddSqlParameter(myCmd, "@Contactcode", TxtContactcode.Text)
            StrAuto = StrAuto & "@Contactdes," : AddSqlParameter(myCmd, "@Contactdes", TxtContactdes.Text)
            StrAuto = StrAuto & "@Contactdepartment," : AddSqlParameter(myCmd, "@Contactdepartment", ComboContactdepartment.Text)
            StrAuto = StrAuto & "@Problemcode," : AddSqlParameter(myCmd, "@Problemcode", TxtProblemcode.Text)
            StrAuto = StrAuto & "@Problemdes," : AddSqlParameter(myCmd, "@Problemdes", TxtProblemdes.Text)
            StrAuto = StrAuto & "@Personcodecontact," : AddSqlParameter(myCmd, "@Personcodecontact", TxtPersoncodecontact.Text)
            StrAuto = StrAuto & "@Personnamecontact," : AddSqlParameter(myCmd, "@Personnamecontact", TxtPersonnamecontact.Text)
            ' Only the first character of the combo text is stored, so a value such as "Y - Yes"
            ' becomes "Y". Urgent and Policylevel are not validated, so an empty combo stores an
            ' empty string, while Callstatus and Remoteservice were checked as non-empty above.
            StrAuto = StrAuto & "@Urgent," : AddSqlParameter(myCmd, "@Urgent", Mid(ComboUrgent.Text, 1, 1))
            StrAuto = StrAuto & "@Usercode," : AddSqlParameter(myCmd, "@Usercode", myUserCode)
            StrAuto = StrAuto & "@Policylevel," : AddSqlParameter(myCmd, "@Policylevel", Mid(ComboPolicylevel.Text, 1, 1))
            StrAuto = StrAuto & "@Callstatus," : AddSqlParameter(myCmd, "@Callstatus", Mid(ComboCallstatus.Text, 1, 1))
            StrAuto = StrAuto & "@Remoteservice)" : AddSqlParameter(myCmd, "@Remoteservice", Mid(ComboRemote.Text, 1, 1))

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrAuto
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Each grid loop moves focus to the first row and then reads the focused row RowCount
            ' times, advancing with MoveNext after each row. The values therefore come from
            ' whichever row holds focus, not from an index.
            GridViewDetail.MoveFirst()

            For i = 0 To GridViewDetail.RowCount - 1

                ' Detail rows with an empty Calldes are skipped. CallItem is stored exactly as the
                ' grid holds it, so blank rows leave gaps in the item numbers rather than
                ' renumbering them.
                If GridViewDetail.GetFocusedRowCellValue("Calldes") <> "" Then

                    myCmd.Parameters.Clear()
                    StrAuto = "Insert Into Callcenterdetail(Docno,CallItem,Calldes)"
                    StrAuto = StrAuto & " Values (@Docno," : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                    StrAuto = StrAuto & "@CallItem," : AddSqlParameter(myCmd, "@CallItem", GridViewDetail.GetFocusedRowCellValue("CallItem"))
                    ' Concatenating with "" turns the cell value into a string before it is bound.
                    StrAuto = StrAuto & "@Calldes)" : AddSqlParameter(myCmd, "@Calldes", "" & GridViewDetail.GetFocusedRowCellValue("Calldes"))
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next


            ' Focus is returned to the first row so the grid shows its top after saving.
            GridViewDetail.MoveFirst()

            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1

                ' Policy rows without a Personcode are not saved. Both Personcode and Personname
                ' are bound as strings.
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then

                    myCmd.Parameters.Clear()
                    StrAuto = "Insert Into Callcenterpolicy(Docno,Personcode,Personname)"
                    StrAuto = StrAuto & " Values (@Docno," : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                    StrAuto = StrAuto & "@Personcode," : AddSqlParameter(myCmd, "@Personcode", "" & GridViewPolicy.GetFocusedRowCellValue("Personcode"))
                    StrAuto = StrAuto & "@Personname)" : AddSqlParameter(myCmd, "@Personname", "" & GridViewPolicy.GetFocusedRowCellValue("Personname"))
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()

            GridViewFile.MoveFirst()
            Dim davg As String

            For i = 0 To GridViewFile.RowCount - 1
                ' A file row is saved when either its description or its path is filled in. Only
                ' rows with both fields empty are skipped.
                If GridViewFile.GetFocusedRowCellValue("Attnfiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Attnfilepath") <> "" Then
                    myCmd.Parameters.Clear()
                    StrAuto = "Insert Into Callcenterfile(Docno,Attnfileitem,Attnfiledes,Attnfilepath)"
                    StrAuto = StrAuto & " Values (@Docno," : AddSqlParameter(myCmd, "@Docno", TxtDocno.Text)
                    StrAuto = StrAuto & "@Attnfileitem," : AddSqlParameter(myCmd, "@Attnfileitem", GridViewFile.GetFocusedRowCellValue("Attnfileitem"))
                    StrAuto = StrAuto & "@Attnfiledes," : AddSqlParameter(myCmd, "@Attnfiledes", "" & GridViewFile.GetFocusedRowCellValue("Attnfiledes"))

                    ' The path goes in raw as a parameter on every database: doubling its
                    ' backslashes for MySQL would store them doubled.
                    davg = "" & GridViewFile.GetFocusedRowCellValue("Attnfilepath")
                    StrAuto = StrAuto & "@Attnfilepath)" : AddSqlParameter(myCmd, "@Attnfilepath", davg)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()

            ' A positive mIDs selects the Phonelist row to update. That row receives the new
            ' document number and the customer and sector fields, and is flagged
            ' Callcenteradd='Y'. Its ID is concatenated into the text because it is numeric, while
            ' every other value is bound as a parameter.
            If mIDs > 0 Then
                myCmd.Parameters.Clear()
                StrAuto = "Update Phonelist Set Refdoc=@Refdoc," : AddSqlParameter(myCmd, "@Refdoc", TxtDocno.Text)
                StrAuto = StrAuto & "Arcode=@Arcode,Arname=@Arname," : AddSqlParameter(myCmd, "@Arcode", TxtArcode.Text) : AddSqlParameter(myCmd, "@Arname", TxtArname.Text)
                StrAuto = StrAuto & "Arprovince=@Arprovince," : AddSqlParameter(myCmd, "@Arprovince", ComboArprovince.Text)
                StrAuto = StrAuto & "Callcenteradd='Y',Arsectorcode=@Arsectorcode," : AddSqlParameter(myCmd, "@Arsectorcode", TxtArsectorcode.Text)
                StrAuto = StrAuto & "Arsectordes=@Arsectordes " : AddSqlParameter(myCmd, "@Arsectordes", TxtArsectordes.Text)
                StrAuto = StrAuto & "Where ID=" & mIDs & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrAuto
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

            End If


            ' The log entry uses action code "A" and passes the open connection, command and
            ' transaction. The log row is therefore committed or rolled back together with the
            ' document.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commit happens only after every insert and update above has succeeded. Any exception
            ' before this point leaves nothing saved.
            myTr.Commit()

            ' When myClearText is "Y", the form is cleared after a successful save. Otherwise the
            ' saved values stay on screen.
            If myClearText = "Y" Then Call ClearText()
            Exit Sub

        Catch myException As Exception
            ' The exception text is appended to mErrorMsg so the user sees the provider's reason
            ' for the failure.
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own empty handler, so a failure during rollback, for example after
            ' the connection has already dropped, does not throw out of the error handler.
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            ' Finally runs on every exit from the Try block, including the duplicate-number return
            ' and the exception path, so the shared connection is always closed when the method
            ' ends.
            myConn.Close()
        End Try

    End Sub

End Class
