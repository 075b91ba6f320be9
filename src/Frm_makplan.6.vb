' Deletes a plan document by its number and lets the user look one up, against whichever of three
' database providers myDatabasetype selects. DeleteData checks the delete flag, a non-empty number
' and ChkPolicy, then asks the user to confirm. It then opens a fresh connection and transaction,
' confirms the header row exists, and removes that Docno from the head, detail, file and policy
' tables. Finally it writes a log entry and commits. DocnoMarker and SetDocnoParameter supply the
' placeholder and bound value for each statement. The seek button and leaving the number box both
' load a document through ShowMakplan.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_makplan
    Inherits System.Windows.Forms.Form

#Region "DeleteData"
    Private Sub DeleteData()
        ' A value of "N" leaves without any message.
        If mCandelete = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ChkPolicy()
        If Not mChkPolicy Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Provider codes: 0 is OleDb, 1 is SqlClient, 2 is MySQL; the same code picks the log
        ' routine below.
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
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The lookup, all four deletes and the log call share this one transaction, so a
            ' failure at any step can be rolled back as a whole.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            With myCmd
                mySql = "Select * From Makplanhead  Where Docno=" & DocnoMarker() & " "
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                ' SetDocnoParameter clears the collection before adding, so reusing myCmd for each
                ' statement never stacks duplicate parameters.
                SetDocnoParameter()
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query returned anything at all; the reader must be
            ' closed before the same connection runs the deletes.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close() : myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mySql = "Delete From Makplanhead "
            mySql = mySql & "Where Docno=" & DocnoMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                SetDocnoParameter()
                .ExecuteNonQuery()
            End With

            mySql = "Delete From Makplandetail "
            mySql = mySql & "Where Docno=" & DocnoMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                SetDocnoParameter()
                .ExecuteNonQuery()
            End With

            mySql = "Delete From Makplanfile "
            mySql = mySql & "Where Docno=" & DocnoMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                SetDocnoParameter()
                .ExecuteNonQuery()
            End With

            mySql = "Delete From Makplanpolicy "
            mySql = mySql & "Where Docno=" & DocnoMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                SetDocnoParameter()
                .ExecuteNonQuery()
            End With
            ' Cleared so the log call receives myCmd with no leftover @Docno parameter.
            myCmd.Parameters.Clear()

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", CType(myConn, OleDb.OleDbConnection), CType(myCmd, OleDb.OleDbCommand), CType(myTr, OleDb.OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select
            ' The commit comes only after the log entry is written; ClearText then empties the
            ' form.
            myTr.Commit() : myConn.Close()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Any error from Rollback itself is swallowed, so the message already shown is the
            ' only one the user sees.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Function DocnoMarker() As String
        ' OleDb binds parameters by position with "?", so the name is not used there; SqlClient
        ' and MySQL match by name. For example, code 0 builds "Where Docno=? " and code 2 builds
        ' "Where Docno=@Docno ".
        If myDatabasetype = 0 Then Return "?"
        Return "@Docno"
    End Function

    Private Sub SetDocnoParameter()
        myCmd.Parameters.Clear()
        ' Held as Object and set late-bound, so one routine can fill a parameter of any of the
        ' three provider types.
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = "@Docno"
        prm.Value = TxtDocno.Text
        myCmd.Parameters.Add(prm)
    End Sub
#End Region
    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click

        Dim frm As New Frm_seekmakplan
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        ' The seek dialog returns its choice in the shared myFormParameterStrA; a blank or
        ' whitespace value means nothing is loaded.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowMakplan(myFormParameterStrA)
        End If
        TxtDocno.Focus()
    End Sub
    Private Sub TxtDocno_Leave(sender As Object, e As System.EventArgs) Handles TxtDocno.Leave
        ' Each time focus leaves a non-empty box, the document is loaded again.
        If TxtDocno.Text.Length > 0 Then
            ShowMakplan(TxtDocno.Text)
        End If
    End Sub


End Class
