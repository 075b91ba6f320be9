' Provides document numbering, an access check on the current document and the save dispatch for
' this form. Rundoc and ChkPolicy each build a fresh connection and command for the provider
' picked by myDatabasetype, open it with myStrConn and read through the shared mySqldr reader.
' ChkPolicy leaves its verdict in mChkPolicy for other code to read. SaveData sends a save to
' AddData or EditData based on the form's caption mode.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Proposes the next document number: the Arappointdocref prefix joined to RunDigit of
    ''' Arappointdocrun plus one, so a stored run of 41 is passed to RunDigit as 42.
    ''' </summary>
    Private Sub Rundoc()
        ' Values 0, 1 and 2 pick Access, SQL Server or MySQL; any other value keeps whatever
        ' myConn and myCmd already held.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 ' MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySqlStr As String = ""
        Dim myOledr As OleDbDataReader
        Dim mySqldr1 As SqlDataReader
        Dim mySqldr2 As MySqlDataReader
        Dim ex As Exception
        Dim I As Integer
        Try
            With myConn
                ' The connection string is set only on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Docno row is read; with no rows the text box keeps its current value.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Arappointdocref") & RunDigit(mySqldr.Item("Arappointdocrun") + 1)
            End If
            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets mChkPolicy, and errors set it to False.
    ''' </summary>
    Private Sub ChkPolicy()
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 ' MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySqlStr As String = ""
        Dim myOledr As OleDbDataReader
        Dim mySqldr1 As SqlDataReader
        Dim mySqldr2 As MySqlDataReader
        Dim ex As Exception
        Dim I As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Level "A" users always pass; Exit Sub still runs the Finally block, so the
            ' connection gets closed.
            If myUserLevel = "A" Then
                mChkPolicy = True
                Exit Sub
            End If

            mySqlStr = "Select * From Arappointhead Where Docno=@Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' A document number not yet in Arappointhead is treated as new and is allowed.
            If mySqldr.HasRows = True Then
                mySqldr.Close()
                ' The user passes only if a policy row for this document names them as Personcode
                ' or has Policylevel '1'.
                mySqlStr = "Select * From View_arappointpolicy Where (Personcode=@Usercode Or Policylevel='1') "
                mySqlStr = mySqlStr & " And Docno=@Docno "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySqlStr
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Usercode", myUserCode)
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

        Catch ex
            mChkPolicy = False
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving stops only when both add and edit rights are "N".
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        ' Mode "A" from the caption means a new record; every other mode edits.
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub


End Class
