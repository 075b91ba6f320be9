' Decides whether the current user may work on the call-center document in TxtDocno, and sends
' saves to adding or editing. ChkPolicy opens a connection of the provider chosen by
' myDatabasetype and leaves its answer in mChkPolicy: level "A" users pass outright, documents not
' found in Callcenterhead pass, and other documents pass only if the policy view has a row for the
' user or a level-1 policy. SaveData stops when both mCanadd and mCanedit are "N"; otherwise it
' calls AddData or EditData depending on ChkMode of the form caption.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    Private Sub ChkPolicy()
        Dim docnoParam As String = "@Docno"
        Dim userParam As String = "@Personcode"

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                ' OLE DB takes positional "?" placeholders, so parameter names are ignored and
                ' values bind in the order they are added.
                docnoParam = "?"
                userParam = "?"
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim sql As String = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" skips both queries, though the connection is still opened.
            If myUserLevel = "A" Then
                mChkPolicy = True
            Else

                sql = "Select * From Callcenterhead" & _
                " Where Docno=" & docnoParam & " "


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    mySqldr = .ExecuteReader

                End With

                mySqldr.Read()
                ' No row in Callcenterhead means the document is not stored yet, so it is allowed
                ' (the Else branch).
                If mySqldr.HasRows = True Then

                    mySqldr.Close()

                    sql = "Select * From View_callcenterpolicy" & _
                    " Where (Personcode=" & userParam & " Or Policylevel='1') "

                    sql = sql & " And Docno=" & docnoParam & " "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        .Parameters.Clear()
                        ' Personcode is added before Docno to match the placeholder order in the
                        ' SQL under OLE DB.
                        .Parameters.AddWithValue("@Personcode", myUserCode)
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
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
            ' Any exception, including a failed connection, denies access.
            mChkPolicy = False
            MessageBox.Show(mNotFoundMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on every path, so the connection never stays open after the check.
            myConn.Close()

        End Try
    End Sub

    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()

        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        ' Only a mode of "A" adds; any other value edits.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
