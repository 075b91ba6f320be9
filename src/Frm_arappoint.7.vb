' Deletes an appointment document and its related rows from the configured database type, and lets
' the user look up or type a document number to load. DeleteData first checks permission, a blank
' number, policy and user confirmation. It then opens a connection and runs an existence check and
' four deletes keyed on one document number inside a single ReadCommitted transaction. It writes a
' delete log through that transaction and commits. The connection, command, transaction and reader
' are shared fields. The seek button and leaving the number box both end in ShowArappoint.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    ' Delete Data
    Private Sub DeleteData()
        Dim mySql As String = ""

        Dim Reader1 As OleDbDataReader
        Dim Tx1 As OleDbTransaction
        Dim Reader2 As SqlDataReader
        Dim Tx2 As SqlTransaction
        Dim Reader3 As MySqlDataReader
        Dim Tx3 As MySqlTransaction

        ' A value of "N" blocks deleting; any other value lets it continue.
        If mCandelete = "N" Then
            Exit Sub
        End If

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ตรวจสอบ Policy ยัง
        ChkPolicy()
        ' ChkPolicy runs first because it sets mChkPolicy, which is tested here; a false result
        ' stops before any connection is opened.
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicydelMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ถามก่อนการลบ
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value creates nothing, so the
        ' existing myConn and myCmd are reused.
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

        Try
            With myConn
                ' Closing an already open connection lets its connection string be reassigned
                ' before reopening.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' begin Transaction 
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Check Arappointhead
            mySql = "Select * From Arappointhead " & _
                    " Where Docno=@Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' This one @Docno parameter stays on the command through all four deletes below,
                ' so it is added only here.
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With no header row the sub exits without deleting anything; the Finally block still
            ' closes the connection.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mySqldr.Close()

            ' Arappointhead
            mySql = "Delete From Arappointhead "
            mySql = mySql & "Where Docno=@Docno "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Arappointdetail
            mySql = "Delete From Arappointdetail "
            mySql = mySql & "Where Docno=@Docno "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Arappointpolicy
            mySql = "Delete From Arappointpolicy "
            mySql = mySql & "Where Docno=@Docno "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Arappointfile
            mySql = "Delete From Arappointfile "
            mySql = mySql & "Where Docno=@Docno "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Parameters are cleared before the shared command is passed to the log routine.
            myCmd.Parameters.Clear()

            ' Save Log
            Select Case myDatabasetype
                Case 0
                    ' The log uses the same connection and transaction, so it commits or rolls
                    ' back together with the deletes; "D" marks a delete.
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback errors are swallowed so that the message shown is the one from the
                ' original error.
                myTr.Rollback()
            Catch
            End Try

        Finally
            myConn.Close()
        End Try

    End Sub
    '
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCallcenter.Click
        Dim myFrm As Frm_seekarappoint = New Frm_seekarappoint
        myFrm.Location = New System.Drawing.Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        ' myFormParameterStrA is read after the dialog closes; only a non-blank value loads a
        ' document.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArappoint(myFormParameterStrA)
        End If
        TxtDocno.Focus()

    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Runs every time focus leaves the box, even if the text did not change.
        ShowArappoint(TxtDocno.Text)
    End Sub
End Class
