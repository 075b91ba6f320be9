' Proposes the next document number, decides whether the current user may work on the note shown
' in TxtDocno, and routes the save toolbar action to adding or editing. Each database routine
' first replaces myConn and myCmd with OleDb, SQL Server or MySQL objects chosen by
' myDatabasetype. It then opens myStrConn and reads through the shared mySqldr. SqlParam and
' AddSqlParam let one SQL text carry the right placeholders for the active provider. ChkPolicy
' reports only through mChkPolicy, which callers read afterwards.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports DevExpress.XtraGrid.Columns


Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form

    Private Sub Rundoc()
        Dim ua As OleDbDataReader
        Dim usql As SqlClient.SqlDataReader
        Dim uc As MySqlDataReader
        Dim sql As String
        Dim i As Integer

        ' A run flag of "N" leaves TxtDocno untouched, so no number is proposed.
        If myRunDoc = "N" Then
            Exit Sub
        End If

        ' Codes 0, 1 and 2 select OleDb, SQL Server and MySQL, the same mapping SqlParam uses for
        ' placeholders.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        sql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Only the first Docno row is used: the shown number is its prefix followed by
                ' RunDigit of the stored counter plus one, so a counter of 41 gives the prefix and
                ' RunDigit(42); the stored counter itself is not changed here.
                TxtDocno.Text = mySqldr("Notedocref") & RunDigit(mySqldr("Notedocrun") + 1)
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Function SqlParam(ByVal name As String) As String
        Select Case myDatabasetype
            Case 0
                Return "?"
            Case 2
                Return "?" & name
            Case Else
                Return "@" & name
        End Select
    End Function

    Private Sub AddSqlParam(ByVal name As String, ByVal value As Object)
        ' CreateParameter is called late-bound on whatever command myCmd holds, so myCmd must
        ' already be created for the current provider.
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = SqlParam(name)
        prm.Value = value
        myCmd.Parameters.Add(prm)
    End Sub

    Private Sub ChkPolicy()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim ua As OleDbDataReader
        Dim usql As SqlClient.SqlDataReader
        Dim uc As MySqlDataReader
        Dim sql As String
        Dim i As Integer
        sql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If myUserLevel = "A" Then
                mChkPolicy = True
            Else
                sql = "Select * From Notehead Where Docno=" & SqlParam("docno") & " "
                myCmd.Parameters.Clear()
                AddSqlParam("docno", TxtDocno.Text)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' A document not yet in Notehead is treated as allowed, so a new note passes
                ' before it is saved.
                If mySqldr.HasRows = True Then
                    mySqldr.Close()
                    ' Access is granted when the view has any row for this document that names the
                    ' user or has policy level '1'.
                    sql = "Select * From View_notepolicy Where (Personcode=" & SqlParam("usercode") & " Or Policylevel='1') "
                    sql = sql & " And Docno=" & SqlParam("docno") & " "
                    myCmd.Parameters.Clear()
                    ' Added as usercode then docno to match placeholder order, since OleDb binds
                    ' by position.
                    AddSqlParam("usercode", myUserCode)
                    AddSqlParam("docno", TxtDocno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = False Then
                        mChkPolicy = False
                    Else
                        mChkPolicy = True
                    End If
                    mySqldr.Close()
                Else
                    mChkPolicy = True
                End If
                mySqldr.Close()
            End If
        Catch ex As Exception
            ' Any failure leaves the user denied.
            mChkPolicy = False
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        ' Saving stops only when both add and edit rights are "N"; either right alone lets it
        ' continue.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        ' ChkMode of the form caption picks the path: "A" adds a new note, any other result edits
        ' the current one.
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
End Class
