' Deletes the quotation whose number is in TxtDocno and loads quotations chosen by the user, on a
' form that can run against OLE DB, SQL Server or MySQL depending on myDatabasetype. DeleteData
' passes the permission, blank-number, policy and confirmation checks. It then opens a connection
' of the matching provider and, in one read-committed transaction, confirms the header exists,
' deletes the header, detail, file and policy rows, writes a log entry and commits. The shared
' fields myConn, myCmd, myTr and mySqldr carry state between DeleteData and the parameter helpers,
' which act on whichever command DeleteData last created.
Imports DevExpress.XtraCharts
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()
        Dim StrSql As String
        Dim DocnoMarker As String

        ' A value of "N" blocks deletion silently, with no message shown.
        If mCandelete = "N" Then
            Exit Sub
        End If

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ChkPolicy sets mChkPolicy, so it must run before the test below reads that field.
        Call ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicydelMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' 0 selects OLE DB, 1 SQL Server and 2 MySQL; any other value leaves myConn and myCmd as
        ' they already were.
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
        ' OLE DB binds by position with "?", while the other providers bind the named "@Docno"
        ' that AddDocnoParameter creates.
        If myDatabasetype = 0 Then
            DocnoMarker = "?"
        Else
            DocnoMarker = "@Docno"
        End If
        StrSql = ""
        Try
            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to change while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' All four deletes and the log write share this transaction, so a failure in any of
            ' them rolls back every one.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Header
            StrSql = "Select * From Quotationhead  " & "Where Docno=" & DocnoMarker & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                ' AddDocnoParameter clears the collection first, so each statement carries exactly
                ' one Docno value, read from TxtDocno at that moment.
                AddDocnoParameter()
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            ' Exiting here deletes nothing, and the Finally block still closes the connection.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader must be closed before another command can run on the same connection.
            mySqldr.Close()

            ' All four tables are matched on the same Docno, so one number removes the quotation
            ' and all of its child rows.
            StrSql = "Delete From Quotationhead "
            StrSql = StrSql & "Where Docno=" & DocnoMarker & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                .ExecuteNonQuery()
            End With

            'Detail
            StrSql = "Delete From Quotationdetail "
            StrSql = StrSql & "Where Docno=" & DocnoMarker & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                .ExecuteNonQuery()
            End With

            'File
            StrSql = "Delete From Quotationfile "
            StrSql = StrSql & "Where Docno=" & DocnoMarker & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                .ExecuteNonQuery()
            End With

            'Policy
            StrSql = "Delete From Quotationpolicy "
            StrSql = StrSql & "Where Docno=" & DocnoMarker & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                AddDocnoParameter()
                .ExecuteNonQuery()
            End With
            ' This clears the Docno parameter so that myCmd reaches the log helpers with no
            ' leftover parameter.
            CType(myCmd, IDbCommand).Parameters.Clear()

            ' The entry is logged inside myTr with action "D", so it commits or rolls back
            ' together with the deletes.
            Select Case myDatabasetype
                Case 0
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
            ' Rollback can itself throw; that error is swallowed, so the user sees only the
            ' original message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every path, including the early exit when no header is found.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Working through IDbCommand lets the same code build the parameter for all three provider
    ''' command types.
    ''' </summary>
    Private Sub AddDocnoParameter()
        Dim Cmd As IDbCommand = CType(myCmd, IDbCommand)
        Dim Prm As IDbDataParameter = Cmd.CreateParameter()
        Prm.ParameterName = "@Docno"
        Prm.Value = TxtDocno.Text
        Cmd.Parameters.Clear()
        Cmd.Parameters.Add(Prm)
    End Sub

    ' Adds the value to myCmd as its next parameter and returns the marker to write in the
    ' statement. OLE DB binds by position, so values are added in the order they appear.
    Private Function AddSqlParameter(ByVal Value As Object) As String
        Dim Cmd As IDbCommand = CType(myCmd, IDbCommand)
        Dim Prm As IDbDataParameter = Cmd.CreateParameter()
        ' Names follow the current count; for example, with two parameters already added the new
        ' one is "@p2", and Mid strips the "@" so SqlParam receives "p2".
        Prm.ParameterName = "@p" & Cmd.Parameters.Count
        Prm.Value = Value
        Cmd.Parameters.Add(Prm)
        Return SqlParam(Mid(Prm.ParameterName, 2))
    End Function

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim Frm_seekquotation As New Frm_seekquotation
        Frm_seekquotation.Location = New Point(129, 101)
        Frm_seekquotation.ShowDialog(Me)
        Frm_seekquotation.Dispose()
        ' This is read after the modal dialog closes; a non-blank value loads that quotation.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowQuotation(myFormParameterStrA)
        End If
    End Sub

    Private Sub TxtDocno_Leave(sender As Object, e As EventArgs) Handles TxtDocno.Leave
        ' Unlike DeleteData, this check does not trim, so text made only of spaces still triggers
        ' a load.
        If TxtDocno.Text.Length > 0 Then
            ShowQuotation(TxtDocno.Text)
        End If
    End Sub
End Class
