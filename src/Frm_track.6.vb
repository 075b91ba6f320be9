' Deletes and looks up tracking records keyed by the reference text box, against whichever of
' three ADO.NET providers myDatabasetype selects. Each operation puts new connection and command
' objects into shared form-level fields, opens them with myStrConn, and binds the box text as
' @Refdoc through one helper. Deletion runs its existence check, both deletes and the log write
' inside one read-committed transaction, and commits only at the end. Leaving the box, or picking
' from the search dialog, loads the record and falls back to ShowCallcenter when no Trackhead row
' matches.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors

Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the parameter from whatever command myCmd currently holds, so its type matches the
    ''' active provider. Each query clears Parameters first, so each call creates a fresh object.
    ''' The value is the raw, untrimmed box text.
    ''' </summary>
    Private Function NewRefdocParameter() As Object
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@Refdoc"
        mParam.Value = TxtRefdoc.Text
        Return mParam
    End Function

    Private Sub DeleteData()
        Dim mStr As String

        ' Only the value "N" blocks deletion, and it does so without any message.
        If mCandelete = "N" Then
            Exit Sub
        End If
        ' Whitespace-only input counts as blank here, but the queries below use the untrimmed
        ' text.
        If Trim(TxtRefdoc.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any other value keeps the previous myConn
        ' and myCmd.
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

        mStr = ""
        Try

            With myConn
                '  Making sure the connection is closed before opening it. 
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The transaction starts before the existence check, so every later statement must
            ' carry it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStr = "Select * From Trackhead  Where Refdoc=@Refdoc "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(NewRefdocParameter())
                mySqldr = .ExecuteReader
            End With

            ' HasRows reports whether the query matched at all. Exit Sub below still runs Finally,
            ' which closes the connection.
            mySqldr.Read()

            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The reader must be closed before the same connection can run another command.
            mySqldr.Close()

            ' The head and detail deletes share one transaction, so they commit or roll back
            ' together whatever their order.
            mStr = "Delete From Trackhead "
            mStr = mStr & "Where Refdoc=@Refdoc "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(NewRefdocParameter())
                .ExecuteNonQuery()
            End With


            mStr = "Delete From Trackdetail "
            mStr = mStr & "Where Refdoc=@Refdoc "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(NewRefdocParameter())
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The log entry goes through the same connection, command and transaction, so it
            ' stands or falls with the deletes.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Name, TxtRefdoc.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Name, TxtRefdoc.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Name, TxtRefdoc.Text, "D", "", myConn, myCmd, myTr)
            End Select
            ' ClearText runs only after a successful commit.
            myTr.Commit()

            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The empty Catch stops a failing rollback from hiding the original error. This can
            ' happen when the failure came before BeginTransaction.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekTrack.Click
        Dim f_seek As Frm_seektrack
        f_seek = New Frm_seektrack
        f_seek.Location = New Point(129, 101)
        f_seek.ShowDialog(Me)
        f_seek.Dispose()

        ' The search dialog hands back its choice through myFormParameterStrA. A blank value means
        ' nothing gets loaded.
        If Trim(myModule.myFormParameterStrA).Length > 0 Then
            Call ShowTrack(myFormParameterStrA)
        End If

        TxtRefdoc.Focus()
    End Sub


    ''' <summary>
    ''' Leave fires on every focus exit, so the lookup reruns even when the text is unchanged.
    ''' </summary>
    Private Sub TxtRefdoc_Leave(sender As System.Object, e As System.EventArgs) Handles TxtRefdoc.Leave
        ShowTrackData()
    End Sub
    Private Sub ShowTrackData()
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

        Dim mDs As DataSet
        Dim mStr As String

        mStr = ""
        Try

            With myConn
                '  Making sure the connection is closed before opening it. 
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mStr = "Select * From Trackhead Where Refdoc=@Refdoc "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.Add(NewRefdocParameter())
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' HasRows is captured before the reader and connection close, so ShowTrack and
            ' ShowCallcenter start with the connection closed.
            Dim mHasRows As Boolean = mySqldr.HasRows
            mySqldr.Close()
            myConn.Close()
            If mHasRows = True Then
                ShowTrack(TxtRefdoc.Text)
            Else
                ' This branch runs whenever no Trackhead row matches, including for blank text.
                ShowCallcenter(TxtRefdoc.Text)
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

End Class
