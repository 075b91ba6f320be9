' Deletes a note document and loads one into the form, either from a seek dialog's result or when
' the document number box loses focus. DeleteData runs several guards first: the delete-permission
' flag, a non-empty document number, the policy check and a Yes/No confirmation. It then opens a
' fresh connection for the configured database type and confirms the Notehead row exists. Inside
' one transaction it deletes rows from Notehead, Notedetail, Notepolicy and Notefile, writes a log
' entry and commits.
Imports MySql.Data.MySqlClient

Imports Stimulsoft.Report

Imports System.IO

Imports System.Math

Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form


    Private Sub DeleteData()

        Dim mSql As String
        Dim myDr As OleDb.OleDbDataReader
        Dim myTrOleDb As OleDb.OleDbTransaction
        Dim myDrSQLServer As SqlClient.SqlDataReader
        Dim myTrSQLServer As SqlClient.SqlTransaction
        Dim myDrMYSQL As MySqlDataReader
        Dim myTrMySQL As MySqlTransaction

        Dim myEx As System.Exception

        Dim I As Integer
        Dim mParam As String
        ' A value of "N" leaves without any message, unlike the other guards below.
        If mCandelete = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' ChkPolicy sets mChkPolicy, so it must run before the flag is read.
        Call ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value leaves myConn and myCmd as
        ' they already were.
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

        ' OleDb binds "?" placeholders by position, so the "@Docno" name passed to AddWithValue is
        ' only matched by name for SqlClient and MySQL. For example, type 0 builds "Where Docno=?
        ' ".
        If myDatabasetype = 0 Then mParam = "?" Else mParam = "@Docno"

        mSql = ""
        Try
            With myConn
                ' The shared connection may still be open from earlier work, and its
                ' ConnectionString can only be changed while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every delete and the log entry run under this one transaction, so they are committed
            ' together or rolled back together in the Catch block.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'เอกสารหลัก 
            mSql = "Select * From Notehead " & _
                   " Where Docno=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows is checked after Read; when no head row exists, nothing has been written
            ' yet, and the method returns before any delete.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()


            mSql = "Delete From Notehead "
            mSql = mSql & _
                   "Where Docno=" & mParam & " "

            ' Each statement clears and re-adds the same parameter because myCmd is reused for
            ' every command.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'รายการ

            mSql = "Delete From Notedetail "
            mSql = mSql & _
                   "Where Docno=" & mParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'policy

            mSql = "Delete From Notepolicy "
            mSql = mSql & _
                   "Where Docno=" & mParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'file 

            mSql = "Delete From Notefile "
            mSql = mSql & _
                   "Where Docno=" & mParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With


            ' The "D" log entry is written inside the same transaction, so it is kept only if the
            ' deletes commit.
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select


            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit; on failure the fields keep the
            ' document.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failure while rolling back is swallowed so the error message above stays the only
            ' report; Finally still closes the connection.
            Try
                myTr.Rollback()
            Catch

            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim CallForm As New Frm_seeknote
        CallForm.Location = New Point(129, 101)
        ' The seek dialog hands back its choice through myFormParameterStrA, which is read after
        ' the dialog is disposed.
        CallForm.ShowDialog(Me)
        CallForm.Dispose()
        ' A blank or all-space value means nothing was chosen, so no note is loaded.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowNote(myFormParameterStrA)
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Leave fires whenever focus moves away, so any non-empty number triggers a lookup even if
        ' it was not edited.
        If TxtDocno.Text.Length > 0 Then Call ShowNote(TxtDocno.Text)
    End Sub


End Class
