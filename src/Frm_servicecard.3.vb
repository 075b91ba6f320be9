' Sets up an empty service-card detail grid and saves a new service card, with its detail rows,
' into an OleDb, SQL Server or MySQL database picked by myDatabasetype (0, 1 or 2). SetTemp binds
' the grid to the Servicecarddetail columns and adds one default row. A toolbar save goes through
' SaveData, which calls AddData or EditData depending on the form's mode. AddData runs a duplicate
' check, the head insert, one detail insert per grid row and a log entry inside one ReadCommitted
' transaction. It reuses the shared fields myConn, myCmd, myTr and mySqldr, which are replaced on
' each call.
Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the Servicecarddetail rows stored under the fixed Docno 'Blank' so the grid gets the
    ''' table's column layout, then adds a starter row; the connection is closed on both the success
    ''' and the error path.
    ''' </summary>
    Private Sub SetTemp()

        ' 0 selects OleDb, 1 SqlClient and 2 MySQL; any other value leaves myConn holding whatever
        ' it held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Any rows really saved under Docno 'Blank' would appear in the grid alongside the
            ' starter row.
            mSql = "Select * From Servicecarddetail Where Docno='Blank'"
            '-Dataadapter 
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            '-DataSet
            Dim Ds2 As New System.Data.DataSet
            myAdapter.Fill(Ds2, "Servicecarddetail")

            ' Binding to the DataTable makes AddNewRow append to that table, so every column named
            ' below must exist in Servicecarddetail.
            GridControlDetail.DataSource = Ds2.Tables("Servicecarddetail")

            Dim i As Integer
            ' Runs once. Item is set to RowCount after the add, so on an empty table the new row
            ' gets Item 1.
            For i = 1 To 1
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), GridViewDetail.RowCount)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Dayappoint"), DateTime.Now)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Dayservice"), DateTime.Now)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Description"), "")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicemoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Personcodeservice"), "")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Personnameservice"), "")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Status"), "N")
            Next
            ' Leaves focus on the top row so editing starts there.
            GridViewDetail.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            ' The message is prefixed with mNotFoundMsg, and the connection is closed here because
            ' this path has no Finally.
            MessageBox.Show(mNotFoundMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()

    End Sub
    ''' <summary>
    ''' Does nothing when the user has neither add nor edit rights; otherwise ChkMode of the form
    ''' title decides the path, with "A" meaning add and any other result meaning edit.
    ''' </summary>
    Private Sub SaveData()

        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If


    End Sub
    Private Sub AddData()
        Dim mSql As String
        Dim myDr As System.Data.OleDb.OleDbDataReader
        Dim myDr1 As System.Data.SqlClient.SqlDataReader
        Dim myDr2 As MySqlDataReader
        Dim mTrue As Boolean

        ' Checked again because SaveData lets through a user who has only edit rights.
        If mCanadd = "N" Then
            Exit Sub
        End If

        ' An empty document number is rejected before any database work is done.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The command must be the same provider type as the connection, because the log call later
        ' casts both to that provider's classes.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        mSql = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The duplicate check, every insert and the log entry all run in this transaction, so
            ' they commit or fail as one.
            myTr = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            '----Check Duplicate Docno
            mSql = "Select * From  Servicecardhead Where Docno=@Docno"
            ' The command is bound to the transaction because SqlClient refuses to run a command
            ' without it while the connection has a pending transaction.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)

                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()


            ' HasRows is true when at least one head row already uses this Docno; nothing has been
            ' written yet, so the method can return after closing the reader and connection.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()

                Exit Sub
            End If
            ' The reader is closed before the next command, since SqlClient does not allow a
            ' second command while a reader is open on the same connection.
            mySqldr.Close()

            '-----Insert   Servicecardhead
            mSql = "Insert Into Servicecardhead (Docno,Days,Times,Refdoc,Daybegincontract,Dayendcontract,Part1,Part2," _
                  & " Part3,Part4,Part5,Arcode,Artitle,Arname,Araddr1,Araddr2,Arprovince,Arpostcode,Artel,Armobile,Arfax," _
                  & " Armail,Arweb,Personcodecontract,Personnamecontract,Comments,Usercode,Username )" _
                  & " Values (@Docno,"

            ' The three date columns are put in as quoted text from CheckDate; every other value
            ' uses a parameter.
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & "@Times,"
            mSql = mSql & "@Refdoc,"
            mSql = mSql & "'" & CheckDate(TxtDaybegincontract.DateTime) & "',"
            mSql = mSql & "'" & CheckDate(TxtDayendcontract.DateTime) & "',"
            mSql = mSql & "@Part1,"
            mSql = mSql & "@Part2,"
            mSql = mSql & "@Part3,"
            mSql = mSql & "@Part4,"
            mSql = mSql & "@Part5,"

            mSql = mSql & "@Arcode,"
            mSql = mSql & "@Artitle,"
            mSql = mSql & "@Arname,"
            mSql = mSql & "@Araddr1,"
            mSql = mSql & "@Araddr2,"
            mSql = mSql & "@Arprovince,"
            mSql = mSql & "@Arpostcode,"
            mSql = mSql & "@Artel,"
            mSql = mSql & "@Armobile,"
            mSql = mSql & "@Arfax,"
            mSql = mSql & "@Armail,"
            mSql = mSql & "@Arweb,"

            mSql = mSql & "@Personcodecontract,"
            mSql = mSql & "@Personnamecontract,"
            mSql = mSql & "@Comments,"
            mSql = mSql & "@Usercode,"
            mSql = mSql & "@Username)"

            ' Parameters are added in the same order as their placeholders, which matters for
            ' OleDb because it binds by position, not by name.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Part1", TxtPart1.Text)
                .Parameters.AddWithValue("@Part2", TxtPart2.Text)
                .Parameters.AddWithValue("@Part3", TxtPart3.Text)
                .Parameters.AddWithValue("@Part4", TxtPart4.Text)
                .Parameters.AddWithValue("@Part5", TxtPart5.Text)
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
                .Parameters.AddWithValue("@Personcodecontract", TxtPersoncodecontract.Text)
                .Parameters.AddWithValue("@Personnamecontract", TxtPersonnamecontract.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                ' Concatenating with "" turns a Nothing user code or name into an empty string.
                .Parameters.AddWithValue("@Usercode", "" & myUserCode)
                .Parameters.AddWithValue("@Username", "" & myUserName)
                .ExecuteNonQuery()
            End With

            '----Insert Detail Servicecarddetail 
            GridViewDetail.MoveFirst()
            Dim j As Integer

            ' Rows are visited by moving focus: MoveFirst before the loop and MoveNext after each
            ' insert, so GetFocusedRowCellValue reads row j. Item is renumbered j+1 whatever the
            ' grid holds, so three rows are saved as 1, 2 and 3.
            For j = 0 To GridViewDetail.RowCount - 1
                mSql = "Insert Into Servicecarddetail(Docno,Item,Dayappoint,Dayservice,Description,Servicemoney,Personcodeservice,"
                mSql = mSql & " Personnameservice,Status)"
                mSql = mSql & " Values (@Docno,"
                mSql = mSql & "" & (j + 1) & ","
                mSql = mSql & "'" & CheckDate(GridViewDetail.GetFocusedRowCellValue("Dayappoint")) & "',"
                mSql = mSql & "'" & CheckDate(GridViewDetail.GetFocusedRowCellValue("Dayservice")) & "',"
                mSql = mSql & "@Description,"
                ' Servicemoney goes into the SQL as its string form rather than as a parameter.
                mSql = mSql & "" & GridViewDetail.GetFocusedRowCellValue("Servicemoney") & ","
                mSql = mSql & "@Personcodeservice,"
                mSql = mSql & "@Personnameservice,"
                mSql = mSql & "@Status)"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    ' Concatenating with "" turns Nothing or DBNull cell values into empty
                    ' strings.
                    .Parameters.AddWithValue("@Description", "" & GridViewDetail.GetFocusedRowCellValue("Description"))
                    .Parameters.AddWithValue("@Personcodeservice", "" & GridViewDetail.GetFocusedRowCellValue("Personcodeservice"))
                    .Parameters.AddWithValue("@Personnameservice", "" & GridViewDetail.GetFocusedRowCellValue("Personnameservice"))
                    .Parameters.AddWithValue("@Status", "" & GridViewDetail.GetFocusedRowCellValue("Status"))
                    .ExecuteNonQuery()
                End With
                GridViewDetail.MoveNext()

            Next
            ' Puts focus back on the first row after the walk.
            GridViewDetail.MoveFirst()
            ' Empties the parameter list because the log routine reuses myCmd.
            myCmd.Parameters.Clear()
            '---- Save Log 
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", CType(myConn, OleDb.OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", CType(myConn, MySql.Data.MySqlClient.MySqlConnection), CType(myCmd, MySql.Data.MySqlClient.MySqlCommand), CType(myTr, MySql.Data.MySqlClient.MySqlTransaction))
            End Select

            ' Commits only after the head, every detail row and the log entry have succeeded.
            myTr.Commit()

            ' The form is cleared after a save only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' The rollback has its own Try so that a failure here, for example on a broken
                ' connection, cannot replace the error already shown.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit from the Try, including the early return for a duplicate Docno.
            myConn.Close()
        End Try

    End Sub
End Class
