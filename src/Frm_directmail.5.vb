' Edits and deletes a direct-mail record, which is one Directmailhead row plus its
' Directmaildetail rows, against Access, SQL Server or MySQL as chosen by myDatabasetype. EditData
' and DeleteData follow the same path: build a connection and command for that backend, open a
' ReadCommitted transaction, confirm the header exists, change the rows, write a log entry through
' the matching SaveLog routine, then commit. On any exception they show the error and roll back.
' The myConn, myCmd, myTr and mySqldr fields are shared by both and rebuilt on each call. BtnSeek
' and leaving the code box load a record through ShowDirectmail.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the description and replaces every detail row with what the grid holds, so the stored
    ''' details always match the grid after a successful commit.
    ''' </summary>
    Private Sub EditData()

        ' A value of "N" means no edit right; the method returns without any message.
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' Focus moves into the grid and then out to the description box before any grid cell is
        ' read further down.
        Me.GridViewDetail.Focus()
        Me.TxtDirectmaildes.Focus()
        If Me.TxtDirectmailcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Values 0, 1 and 2 pick OleDb, SqlClient and MySql. The command and connection must come
        ' from the same provider because the command is bound to myConn below.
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
        Dim mySql As String
        mySql = ""

        Try
            With myConn
                ' ConnectionString can only be set on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below sets Transaction to myTr, which SqlClient requires while a
            ' transaction is pending on the connection.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySql = "Select * From Directmailhead Where Directmailcode=" & ParamMarker("Directmailcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query returned any row. On the early exit, closing the
            ' connection ends the uncommitted transaction without writing anything.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the next command can run on the same connection.
            mySqldr.Close()

            mySql = "Update Directmailhead Set "
            mySql = mySql & " Directmaildes=" & ParamMarker("Directmaildes") & " "
            mySql = mySql & " Where Directmailcode=" & ParamMarker("Directmailcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' With Access the "?" markers bind by position, so the parameters are added in
                ' marker order: description first, then code.
                .Parameters.AddWithValue("@Directmaildes", Me.TxtDirectmaildes.Text)
                .Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)
                .ExecuteNonQuery()
            End With

            ' Details are replaced rather than matched: all old rows for the code are deleted,
            ' then the grid rows are inserted again.
            mySql = "Delete From Directmaildetail "
            mySql = mySql & "Where Directmailcode=" & ParamMarker("Directmailcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)
                .ExecuteNonQuery()
            End With

            ' The loop reads values through the focused row, so it starts at the first row and
            ' calls MoveNext on each of the RowCount passes. For example, three rows where the
            ' second has a blank Arcode give two inserts.
            Me.GridViewDetail.MoveFirst()
            For i As Integer = 0 To Me.GridViewDetail.RowCount - 1
                If Me.GridViewDetail.GetFocusedRowCellValue("Arcode") <> "" Then
                    mySql = "Insert Into Directmaildetail(Directmailcode,Arcode,Artitle,Arname)"
                    mySql = mySql & " Values (" & ParamMarker("Directmailcode") & ","
                    mySql = mySql & ParamMarker("Arcode") & ","
                    mySql = mySql & ParamMarker("Artitle") & ","
                    mySql = mySql & ParamMarker("Arname") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)
                        ' Prefixing "" turns an empty cell (Nothing) into an empty string, so the
                        ' parameter always gets a string value.
                        .Parameters.AddWithValue("@Arcode", "" & Me.GridViewDetail.GetFocusedRowCellValue("Arcode"))
                        .Parameters.AddWithValue("@Artitle", "" & Me.GridViewDetail.GetFocusedRowCellValue("Artitle"))
                        .Parameters.AddWithValue("@Arname", "" & Me.GridViewDetail.GetFocusedRowCellValue("Arname"))
                        .ExecuteNonQuery()
                    End With
                End If
                Me.GridViewDetail.MoveNext()
            Next
            ' The focus goes back to the first row so the grid does not stay on the last row.
            Me.GridViewDetail.MoveFirst()
            ' Parameters are cleared before myCmd is handed to the log routine, so it starts with
            ' no leftover values.
            myCmd.Parameters.Clear()

            ' The log entry is written inside the same transaction with action code "E", so it
            ' commits or rolls back together with the data.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            ' Clearing the form after an edit depends on the myClearText setting.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback can itself throw, for example when the failure happened before
            ' BeginTransaction. The empty Catch keeps the error already shown as the only message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every path, including after the earlier Close calls; closing an already
            ' closed connection is allowed.
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click

        Call DeleteData()

    End Sub

    ''' <summary>
    ''' Removes the header and all its details in one transaction after the same permission, input,
    ''' confirmation and existence checks that EditData uses.
    ''' </summary>
    Private Sub DeleteData()

        ' Without delete rights ("N") the method returns silently.
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Me.TxtDirectmailcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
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
        Dim mySql As String
        mySql = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySql = "Select * From Directmailhead  Where Directmailcode=" & ParamMarker("Directmailcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' Header and details are deleted in one transaction, so the order of these two
            ' statements does not affect the outcome on failure.
            mySql = "Delete From Directmailhead "
            mySql = mySql & "Where Directmailcode=" & ParamMarker("Directmailcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)
                .ExecuteNonQuery()
            End With

            mySql = "Delete From Directmaildetail "
            mySql = mySql & "Where Directmailcode=" & ParamMarker("Directmailcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()

            Select Case myDatabasetype
                Case 0
                    ' Action code "D" marks the log entry as a delete.
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            ' Unlike EditData, the form is always cleared after a delete, whatever myClearText
            ' holds.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The seek dialog passes the chosen code back through myFormParameterStrA. A blank or
    ''' whitespace-only value means no record is loaded.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click

        Dim myfrm As New Frm_seekdirectmail
        ' The dialog opens at a fixed position in screen coordinates.
        myfrm.Location = New System.Drawing.Point(129, 101)
        myfrm.ShowDialog(Me)
        myfrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowDirectmail(myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Any non-empty code loads the record when the box loses focus, so typing a code and tabbing
    ''' out fills the form.
    ''' </summary>
    Private Sub TxtDirectmailcode_Leave(sender As Object, e As System.EventArgs) Handles TxtDirectmailcode.Leave
        If TxtDirectmailcode.Text.Length > 0 Then Call ShowDirectmail(TxtDirectmailcode.Text)
    End Sub

    Private Function ParamMarker(ByVal name As String) As String
        ' Access (OleDb) uses positional markers; SQL Server and MySQL use named ones
        If myDatabasetype = 0 Then Return "?"
        ' For example, ParamMarker("Arcode") gives "?" for Access and "@Arcode" for the other two.
        ' This is why parameter order matters only on Access.
        Return "@" & name
    End Function

End Class
