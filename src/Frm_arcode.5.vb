' AddData saves a new Arcode record from the form as one all-or-nothing unit. It first runs the
' permission, empty-code, confirmation and policy checks. It then opens a connection for the
' provider chosen by myDatabasetype and starts one ReadCommitted transaction. Inside it, the
' method rejects a code that already exists, optionally takes the code from the Docno running
' number, and inserts the Arcode row followed by rows built from the contact, like, unlike,
' comments, doclink and policy grids. Every value is placed directly in the SQL text through
' SqlText or SqlNumber, and the shared myConn, myCmd, myTr and mySqldr fields carry the open
' connection state from step to step until the log entry and the commit.
Imports System.Management
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns without touching the database in four cases: adding is disallowed, the code box is
    ''' empty, the user answers No, or policy level 1 has no first policy person. Once the
    ''' connection is open, any exception shows the message and rolls back every insert made so far.
    ''' </summary>
    Private Sub AddData()
        Dim Sql As String
        Dim mRdOleDb As OleDb.OleDbDataReader
        Dim mTrOleDb As OleDb.OleDbTransaction
        Dim mRdSQLServer As SqlClient.SqlDataReader
        Dim mTrSQLServer As SqlClient.SqlTransaction
        Dim mRdMySql As MySql.Data.MySqlClient.MySqlDataReader
        Dim mTrMySql As MySql.Data.MySqlClient.MySqlTransaction
        Dim mycount, i, j As Integer
        Dim mMaxitem As Integer
        Dim mMaxitemContact As Integer
        Dim mtempDir As String
        ' An mCanadd value of "N" blocks adding silently, before any message or confirmation is
        ' shown.
        If mCanadd = "N" Then Exit Sub
        If TxtArcode.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' Policy level index 1 needs at least the first policy grid row to name a person.
        ' MoveFirst focuses that row so that GetFocusedRowCellValue reads it.
        If ComboPolicylevel.SelectedIndex = 1 Then
            GridViewPolicy.MoveFirst()
            If GridViewPolicy.GetFocusedRowCellValue("Personcode") = "" Then
                MessageBox.Show(mNotPolicyMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        ' myDatabasetype picks the provider: 0 is OleDb, 1 is SqlClient and 2 is MySQL. The same
        ' value later selects the log writer and the backslash escaping in SqlText.
        If myDatabasetype = 0 Then
            myConn = New OleDb.OleDbConnection
            myCmd = New OleDb.OleDbCommand
        ElseIf myDatabasetype = 1 Then
            myConn = New System.Data.SqlClient.SqlConnection
            myCmd = New System.Data.SqlClient.SqlCommand
        ElseIf myDatabasetype = 2 Then
            myConn = New MySql.Data.MySqlClient.MySqlConnection
            myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End If
        Sql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command attaches this transaction, so nothing written below persists
            ' unless the Commit near the end is reached.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Sql = "Select * From  Arcode Where Arcode='" & SqlText(TxtArcode.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows is true when any row already carries this code. Exit Sub still runs the
            ' Finally block, and no write has happened yet, so nothing needs undoing.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If
            ' The code is replaced by a running number only when both flags are "Y". For example,
            ' Arcoderef "AR" with Arcoderun 41 gives "AR" & RunDigit(42), and 42 is written back.
            ' Because the counter update runs inside the transaction, a later failure restores 41.
            ' The Update has no Where clause, so it sets the counter on every Docno row.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    Sql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtArcode.Text = mySqldr("Arcoderef") & RunDigit(mySqldr("Arcoderun") + 1)
                        mycount = CInt(mySqldr("Arcoderun"))
                        mycount = mycount + 1
                        mySqldr.Close()
                        Sql = "Update Docno Set " & " Arcoderun=" & mycount & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' This Close also covers an empty Docno table. When a row was found, the
                    ' reader was already closed above.
                    mySqldr.Close()
                End If
            End If
            ' mMaxitem stays 0 unless the history branch below runs, and that value is what the
            ' Arcode row receives as HistorylinkID.
            mMaxitem = 0
            ' History from the screen is saved only for type codes whose first character is "2"
            ' and only when the screen table holds a row. Just Rows(0) is stored.
            If Mid(ComboArtype.Text, 1, 1) = "2" Then
                If dsHistoryMain.Tables("Arhistory").Rows.Count > 0 Then ' Arhistory in screen 
                    ' The new link id is the current maximum plus one. For example, a maximum of
                    ' 17 gives 18. An empty table returns NULL, which leaves 0, so the first id is
                    ' 1.
                    Sql = "Select Max(HistorylinkID) as MAX_ITEM From Arhistory "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If IsDBNull(mySqldr("MAX_ITEM")) = False Then
                            mMaxitem = mySqldr("MAX_ITEM")
                        End If
                    End If
                    mySqldr.Close()
                    mMaxitem = mMaxitem + 1
                    Sql = "  INSERT INTO Arhistory ( HistorylinkID , Arcode , Sex , Marrystatus , ChildNo , Education , Incomepermonth , Nationality , "
                    Sql = Sql & " Origin , Relegation , Occupation , IDCardNo , VisaNo , Hobby )  "
                    Sql = Sql & " Values (" & mMaxitem & ","
                    Sql = Sql & "'" & SqlText(TxtArcode.Text) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Sex")) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Marrystatus")) & "',"
                    ' ChildNo and Incomepermonth go in unquoted through SqlNumber. A DBNull in
                    ' either makes Convert.ToDecimal throw, which lands in the Catch block and
                    ' rolls everything back.
                    Sql = Sql & "" & SqlNumber(dsHistoryMain.Tables("Arhistory").Rows(0).Item("ChildNo")) & ","
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Education")) & "',"
                    Sql = Sql & "" & SqlNumber(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Incomepermonth")) & ","
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Nationality")) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Origin")) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Relegation")) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Occupation")) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("IDCardNo")) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("VisaNo")) & "',"
                    Sql = Sql & "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Hobby")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
            End If
            ' The column list and the value lines below must stay in the same order, one value per
            ' column, from Arcode through Policylevel.
            Sql = "INSERT INTO Arcode ( Arcode , Artype , Artitle , Arname , Arnickname , Araddr1 , Araddr2 , Arprovince , Arpostcode , "
            Sql = Sql & " Armailaddr1 , Armailaddr2 , Armailprovince , Armailpostcode , Artel , Arfax , Armobile , Armail , Arweb , Arlevelcode , "
            Sql = Sql & " Arleveldes , Argroup , Argroupdes , Arbirthday , Businesscode , Businessdes , Arsectorcode , Arsectordes , "
            Sql = Sql & " HistorylinkID , Usercode , Policylevel ) VALUES ( "
            Sql = Sql & "'" & SqlText(TxtArcode.Text) & "',"
            ' Artype and Policylevel store only the first character of the combo text, so an entry
            ' beginning with "2" is saved as "2".
            Sql = Sql & "'" & SqlText(Mid(ComboArtype.Text, 1, 1)) & "',"
            Sql = Sql & "'" & SqlText(TxtArtitle.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArname.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArnickname.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtAraddr1.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtAraddr2.Text) & "',"
            Sql = Sql & "'" & SqlText(ComboArprovince.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArpostcode.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArmailaddr1.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArmailaddr2.Text) & "',"
            Sql = Sql & "'" & SqlText(ComboArmailprovince.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArmailpostcode.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArtel.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArfax.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArmobile.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArmail.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArweb.Text) & "',"

            Sql = Sql & "'" & SqlText(TxtArlevelcode.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArleveldes.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArgroup.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArgroupdes.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArbirthday.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtBusinesscode.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtBusinessdes.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArsectorcode.Text) & "',"
            Sql = Sql & "'" & SqlText(TxtArsectordes.Text) & "',"
            ' This is the history id allocated above, or 0 when no main history row was inserted.
            Sql = Sql & "" & mMaxitem & ","
            Sql = Sql & "'" & SqlText(myUserCode) & "',"
            Sql = Sql & "'" & SqlText(Mid(ComboPolicylevel.Text, 1, 1)) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' check  Contact grid 
            GridViewContact.MoveFirst()
            For i = 0 To GridViewContact.RowCount - 1
                ' The id is reset for each row, so a contact without a matching history row is
                ' saved with HistorylinkID 0 rather than the previous contact's id.
                mMaxitemContact = 0
                If GridViewContact.GetFocusedRowCellValue("Arcontactname") <> "" Then
                    If dsHistory.Tables("Arhistory").Rows.Count > 0 Then ' เก็บ Arcode ใน Arhistory
                        For j = 0 To dsHistory.Tables("Arhistory").Rows.Count - 1
                            ' The grid row's HistorylinkID is matched against the history rows
                            ' loaded in dsHistory. The first match is copied under a newly
                            ' allocated id tied to this Arcode, and Exit For stops after that
                            ' single copy.
                            If dsHistory.Tables("Arhistory").Rows(j).Item("HistorylinkID") = GridViewContact.GetFocusedRowCellValue("HistorylinkID") Then
                                mySqldr.Close()
                                ' The maximum is read again for each contact inside the
                                ' transaction, so earlier inserts in this run are counted. If the
                                ' main history took 18, the first contact copy gets 19.
                                Sql = "Select Max(HistorylinkID) as MAX_ITEM From Arhistory "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = Sql
                                    .Connection = myConn
                                    .Transaction = myTr
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr("MAX_ITEM")) = False Then
                                        mMaxitemContact = mySqldr("MAX_ITEM")
                                    End If
                                End If
                                mySqldr.Close()
                                mMaxitemContact = mMaxitemContact + 1
                                Sql = "  INSERT INTO Arhistory ( HistorylinkID , Arcode , Sex , Marrystatus , ChildNo , Education , Incomepermonth , Nationality , "
                                Sql = Sql & " Origin , Relegation , Occupation , IDCardNo , VisaNo , Hobby )  "
                                Sql = Sql & " Values ('" & mMaxitemContact & "',"
                                Sql = Sql & "'" & SqlText(TxtArcode.Text) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Sex")) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Marrystatus")) & "',"
                                Sql = Sql & "" & SqlNumber(dsHistory.Tables("Arhistory").Rows(j).Item("ChildNo")) & ","
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Education")) & "',"
                                Sql = Sql & "" & SqlNumber(dsHistory.Tables("Arhistory").Rows(j).Item("Incomepermonth")) & ","
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Nationality")) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Origin")) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Relegation")) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Occupation")) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("IDCardNo")) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("VisaNo")) & "',"
                                Sql = Sql & "'" & SqlText(dsHistory.Tables("Arhistory").Rows(j).Item("Hobby")) & "')"
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = Sql
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                                Exit For
                            End If
                        Next
                    End If
                    Sql = "INSERT INTO Arcontact ( Arcode , Arcontactitem , Arcontacttitle , Arcontactname , Arcontactnickname , Arcontactposition ,"
                    Sql = Sql & " Arcontactaddr1 , Arcontactaddr2 , Arcontactprovince , Arcontactpostcode , Arcontacttel , Arcontactmobile , Arcontactfax , "
                    Sql = Sql & " Arcontactmail , Arcontactweb , Arcontactcomments , Arcontactbirthday , HistorylinkID) "
                    Sql = Sql & " Values ('" & SqlText(TxtArcode.Text) & "',"
                    ' Arcontactitem is the grid position plus one, so skipped blank rows leave
                    ' gaps. For example, filled rows 0 and 2 become items 1 and 3.
                    Sql = Sql & "" & i + 1 & ","
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontacttitle")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactname")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactnickname")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactposition")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactaddr1")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactaddr2")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactprovince")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactpostcode")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontacttel")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactmobile")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactfax")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactmail")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactweb")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactcomments")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactbirthday")) & "',"
                    ' This links the contact to its copied history row, or to 0 when no copy was
                    ' made.
                    Sql = Sql & "" & mMaxitemContact & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewContact.MoveNext()
            Next
            GridViewContact.MoveFirst()

            ' check  Like Arcode 
            GridViewLike.MoveFirst()
            For i = 0 To GridViewLike.RowCount - 1
                ' A like row is saved when either its code or its description is non-empty. A
                ' comment alone does not save the row.
                If GridViewLike.GetFocusedRowCellValue("Likecode") <> "" Or GridViewLike.GetFocusedRowCellValue("Likedes") <> "" Then
                    Sql = "INSERT INTO Arlike ( Arcode , Likecode , Likedes , Likecomments)"
                    Sql = Sql & " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql = Sql & "'" & SqlText(GridViewLike.GetFocusedRowCellValue("Likecode")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewLike.GetFocusedRowCellValue("Likedes")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewLike.GetFocusedRowCellValue("Likecomments")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewLike.MoveNext()
            Next
            GridViewLike.MoveFirst()

            '   Unlike 
            GridViewUnlike.MoveFirst()
            For i = 0 To GridViewUnlike.RowCount - 1
                ' The unlike grid uses the same rule: a code or a description must be present.
                If GridViewUnlike.GetFocusedRowCellValue("Unlikecode") <> "" Or GridViewUnlike.GetFocusedRowCellValue("Unlikedes") <> "" Then
                    Sql = "INSERT INTO Arunlike (Arcode , Unlikecode , Unlikedes , Unlikecomments)"
                    Sql = Sql & " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql = Sql & "'" & SqlText(GridViewUnlike.GetFocusedRowCellValue("Unlikecode")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewUnlike.GetFocusedRowCellValue("Unlikedes")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewUnlike.GetFocusedRowCellValue("Unlikecomments")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewUnlike.MoveNext()
            Next
            GridViewUnlike.MoveFirst()

            ' check  Comments grid 
            GridViewComments.MoveFirst()
            For i = 0 To GridViewComments.RowCount - 1
                If GridViewComments.GetFocusedRowCellValue("Arcomments") <> "" Then
                    Sql = "INSERT INTO Arcomments  (Arcode , Arcommentsitem , Arcomments)"
                    Sql = Sql & " Values ('" & SqlText(TxtArcode.Text) & "',"
                    ' Comment item numbers also come from the grid position, so blank rows leave
                    ' gaps in the numbering.
                    Sql = Sql & "" & i + 1 & ","
                    Sql = Sql & "'" & SqlText(GridViewComments.GetFocusedRowCellValue("Arcomments")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewComments.MoveNext()
            Next
            GridViewComments.MoveFirst()

            '  doclink in screen
            GridViewDoclink.MoveFirst()
            For i = 0 To GridViewDoclink.RowCount - 1
                ' A document link is saved if it has either a description or a file path.
                If GridViewDoclink.GetFocusedRowCellValue("Doclinkdes") <> "" Or GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath") <> "" Then
                    Sql = "INSERT INTO Ardoclink ( Arcode , Ardoclinkitem , Doclinkdes , Doclinkfilepath ) "
                    Sql = Sql & " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql = Sql & "" & i + 1 & ","
                    Sql = Sql & "'" & SqlText(GridViewDoclink.GetFocusedRowCellValue("Doclinkdes")) & "',"
                    ' For MySQL the path gets the same escaping SqlText applies there: backslashes
                    ' doubled, then single quotes doubled. For example, C:\docs\a.pdf becomes
                    ' C:\\docs\\a.pdf.
                    If myDatabasetype = 2 Then
                        mtempDir = Replace(GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath"), "\", "\\")
                        Sql = Sql & "'" & Replace(mtempDir, "'", "''") & "')"
                    Else
                        Sql = Sql & "'" & SqlText(GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath")) & "')"
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewDoclink.MoveNext()
            Next
            GridViewDoclink.MoveFirst()

            ' check  grid 
            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1
                ' Only rows with a Personcode are stored. A Personname without a code is dropped.
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                    Sql = "INSERT INTO Arpolicy ( Arcode , Personcode , Personname ) "
                    Sql = Sql & " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql = Sql & "'" & SqlText(GridViewPolicy.GetFocusedRowCellValue("Personcode")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewPolicy.GetFocusedRowCellValue("Personname")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()

            ' The log records action "A" with the form caption, form name and code. It receives
            ' the same connection, command and transaction cast to the provider's types, so the
            ' log entry commits or rolls back together with the data.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "A", "", CType(myConn, OleDb.OleDbConnection), CType(myCmd, OleDb.OleDbCommand), CType(myTr, OleDb.OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "A", "", CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "A", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select
            ' Commit runs only after every insert and the log succeed. ClearText resets the screen
            ' afterwards when myClearText is "Y".
            myTr.Commit()
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failure during rollback is swallowed, so the user sees only the original error.
            ' Finally closes the connection on every path, including the duplicate-code exit.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Nothing and DBNull become an empty string. For MySQL, backslashes are doubled. Single quotes
    ''' are doubled for every provider, so O'Neil becomes O''Neil, which keeps the value inside the
    ''' surrounding quotes of the SQL text.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim mText As String = ""
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then mText = CStr(value)
        If myDatabasetype = 2 Then mText = Replace(mText, "\", "\\")
        Return Replace(mText, "'", "''")
    End Function

    ''' <summary>
    ''' The value is parsed with the current culture and written with the invariant culture, so the
    ''' decimal separator in the SQL is always a dot. For example, 1234.5 becomes "1234.5" with no
    ''' grouping. Nothing converts to 0, while DBNull or non-numeric text throws.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return Convert.ToDecimal(value, Globalization.CultureInfo.CurrentCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
