' Saves a new appointment document. AddData checks rights, the document number and the policy
' flag, then asks the user to confirm. Inside one read-committed transaction it rejects a
' duplicate header, may take the next running number from the Docno table, and inserts the header.
' It then inserts rows from the detail, policy and file grids, writes an audit log entry and
' commits. EscapeSqlValue and SqlNumberValue turn control and cell values into literal text placed
' into the SQL strings, and both depend on myDatabasetype. The shared fields myConn, myCmd,
' mySqldr and myTr are reused by every statement in the transaction.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Serializing
Imports Stimulsoft.Base
Imports System.Security.Cryptography

Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

#Region "Procedure"

    ''' <summary>
    ''' The order of the opening checks matters: rights, then the typed number, then the policy,
    ''' then the confirmation prompt. No connection is opened until all of them pass.
    ''' </summary>
    Private Sub AddData()
        Dim mySql As String = ""
        ' When adding is not allowed the method returns silently, with no message.
        If mCanadd = "N" Then
            Exit Sub
        End If

        ' A number must be typed even when running numbers are on and the text will be replaced
        ' further down.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ChkPolicy is called for its side effect, and its result is read from mChkPolicy right
        ' after.
        ChkPolicy()
        If Me.mChkPolicy = False Then
            MessageBox.Show(mNotPolicyaddMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' Values 0, 1 and 2 select OleDb, SqlClient or MySQL objects. Any other value leaves
        ' whatever objects those fields already hold.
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


        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below sets .Transaction = myTr. A command on a connection with a
            ' pending transaction must carry that transaction, or execution fails.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The duplicate check uses the number exactly as it stands in TxtDocno at this point.
            mySql = "Select * From  Arappointhead Where Docno='" & EscapeSqlValue(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows. A single matching header is enough to stop the save.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                ' Exit Sub inside the Try still runs the Finally block, which closes the
                ' connection again.
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            Dim newid As Integer
            ' A number is generated only when both flags are "Y"; otherwise the typed number is
            ' kept.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mySql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the stored prefix plus RunDigit of the stored counter
                        ' plus one. A counter of 41 gives the prefix followed by RunDigit(42), and
                        ' 42 is written back.
                        TxtDocno.Text = mySqldr.Item("Arappointdocref") & myModule.RunDigit(mySqldr.Item("Arappointdocrun") + 1)
                        newid = mySqldr.Item("Arappointdocrun")
                        newid = newid + 1
                        mySqldr.Close()
                        ' The update has no WHERE clause, so it sets the counter on every row of
                        ' Docno. It runs inside the transaction, so a later failure rolls the
                        ' counter back too.
                        mySql = "Update Docno Set Arappointdocrun=" & newid & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' This also closes the reader when Docno had no rows. Closing a reader that is
                    ' already closed does nothing.
                    mySqldr.Close()
                End If
            End If

            ' The header columns are filled in the order listed here. Each text value is escaped
            ' and quoted.
            mySql = "Insert Into Arappointhead (Docno,Days,Times,Subject,Location,Appointcode,Appointdes,Appointstatus,Arsectorcode,"
            mySql = mySql & " Arsectordes,Arcode,Artitle,Arname,Araddr1,Araddr2,Arprovince,Arpostcode,Artel,Armobile,Arfax,Armail,Arweb,Arcontacttitle,Arcontactname,"
            mySql = mySql & " Appointlevel,Usercode,Policylevel )"
            mySql = mySql & " Values ('" & EscapeSqlValue(TxtDocno.Text) & "',"
            mySql = mySql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mySql = mySql & "'" & EscapeSqlValue(Me.ComboTimes.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtSubject.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtLocation.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtAppointcode.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtAppointdes.Text) & "',"
            ' Only the first character of each status, level and policy-level combo is stored. A
            ' combo text of "2 ..." is saved as "2".
            mySql = mySql & "'" & EscapeSqlValue(Mid(ComboAppointstatus.Text, 1, 1)) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArsectorcode.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArsectordes.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArcode.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArtitle.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArname.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtAraddr1.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtAraddr2.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(ComboArprovince.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArpostcode.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArtel.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArmobile.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArfax.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArmail.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArweb.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArcontacttitle.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(TxtArcontactname.Text) & "',"
            mySql = mySql & "'" & EscapeSqlValue(Mid(ComboAppointlevel.Text, 1, 1)) & "',"
            ' The header records the signed-in user code.
            mySql = mySql & "'" & EscapeSqlValue(myUserCode) & "',"
            mySql = mySql & "'" & EscapeSqlValue(Mid(ComboPolicylevel.Text, 1, 1)) & "')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            Dim I As Integer

            ' Rows are read by moving focus through the grid, from MoveFirst through RowCount
            ' calls to MoveNext. Focus is reset to the first row afterwards, so the visible
            ' selection changes during the save.
            GridViewDetail.MoveFirst()
            For I = 0 To GridViewDetail.RowCount - 1
                ' Detail rows whose text is blank after trimming are skipped, so empty grid lines
                ' leave no records.
                If Trim(EscapeSqlValue(GridViewDetail.GetFocusedRowCellValue("Appointdetail"))).Length > 0 Then
                    mySql = "Insert Into Arappointdetail(Docno,AppointItem,Appointdetail)"
                    mySql = mySql & " Values ('" & EscapeSqlValue(TxtDocno.Text) & "',"
                    ' The item number is written unquoted as an invariant-culture decimal.
                    mySql = mySql & "" & SqlNumberValue(GridViewDetail.GetFocusedRowCellValue("AppointItem")) & ","
                    mySql = mySql & "'" & EscapeSqlValue(GridViewDetail.GetFocusedRowCellValue("Appointdetail")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()

            GridViewPolicy.MoveFirst()
            For I = 0 To GridViewPolicy.RowCount - 1
                ' Only policy rows with a person code are saved.
                If EscapeSqlValue(GridViewPolicy.GetFocusedRowCellValue("Personcode")) <> "" Then
                    mySql = "Insert Into Arappointpolicy(Docno,Personcode,Personname)"
                    mySql = mySql & " Values ('" & EscapeSqlValue(TxtDocno.Text) & "',"
                    mySql = mySql & "'" & EscapeSqlValue(GridViewPolicy.GetFocusedRowCellValue("Personcode")) & "',"
                    mySql = mySql & "'" & EscapeSqlValue(GridViewPolicy.GetFocusedRowCellValue("Personname")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()


            Dim myPath As String
            GridViewFile.MoveFirst()
            For I = 0 To GridViewFile.RowCount - 1
                ' A file row is saved if it has either a description or a path.
                If EscapeSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfiledes")) <> "" Or EscapeSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfilepath")) <> "" Then
                    mySql = "Insert Into Arappointfile(Docno,Attnfileitem,Attnfiledes,Attnfilepath)"
                    mySql = mySql & " Values ('" & EscapeSqlValue(TxtDocno.Text) & "',"
                    mySql = mySql & "" & SqlNumberValue(GridViewFile.GetFocusedRowCellValue("Attnfileitem")) & ","
                    mySql = mySql & "'" & EscapeSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfiledes")) & "',"
                    ' For MySQL the path has its backslashes doubled and then its quotes doubled.
                    ' This gives the same text EscapeSqlValue produces for this database type.
                    If myDatabasetype = 2 Then
                        myPath = Replace(Convert.ToString(GridViewFile.GetFocusedRowCellValue("Attnfilepath")), "\", "\\")
                        mySql = mySql & "'" & Replace(myPath, "'", "''") & "')"
                    Else
                        mySql = mySql & "'" & EscapeSqlValue(GridViewFile.GetFocusedRowCellValue("Attnfilepath")) & "')"
                    End If

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()


            ' The log entry uses action "A" and the same connection, command and transaction, so
            ' it is committed or rolled back together with the inserts.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Nothing is committed until every insert and the log entry have succeeded.
            myTr.Commit()

            ' The form is cleared only after a successful commit.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' Any failure, including a failed connection Open, ends here.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback sits in its own Try because it can throw. For example, myTr may not
                ' exist when the connection never opened, and that exception is swallowed so
                ' Finally still runs.
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Nothing and DBNull become an empty string, so callers can pass raw grid cells. For MySQL,
    ''' backslashes are doubled because that server treats them as escapes. Single quotes are always
    ''' doubled, so O'Brien becomes O''Brien.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal value As Object) As String
        Dim text As String = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
        If myDatabasetype = 2 Then
            text = text.Replace("\", "\\")
        End If
        Return text.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Nothing is replaced with DBNull before conversion, so both kinds of missing value reach
    ''' Convert.ToDecimal as DBNull.
    ''' </summary>
    Private Function SqlNumberValue(ByVal value As Object) As String
        If value Is Nothing Then
            value = DBNull.Value
        End If
        ' The value is parsed with the current culture and written with the invariant one, so the
        ' SQL always uses a dot. Under a comma-decimal culture, "1,5" becomes 1.5.
        Return Convert.ToDecimal(value, Globalization.CultureInfo.CurrentCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region


End Class
