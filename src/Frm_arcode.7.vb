' Deletes the record in TxtArcode, along with its rows in the related Ar tables, and lets the user
' pick a code from a seek dialog or by leaving the text box. DeleteData first calls ChkPolicy,
' which opens and then closes the shared myConn and myCmd. DeleteData then creates a new
' connection and command of the same kind as myDatabasetype (0 Access, 1 SQL Server, 2 MySQL). It
' runs every delete and the log entry in one transaction, so all of them commit together or roll
' back together.
Imports MySql.Data

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        '============ลบข้อมูล
        DeleteData()
    End Sub
    ''' <summary>
    ''' Takes the command as Object so the same late-bound code can add parameters to OleDb,
    ''' SqlClient and MySql commands. OleDb binds parameters by position and ignores names, so
    ''' callers must add parameters in the same order as the placeholders in the SQL.
    ''' </summary>
    Private Sub AddParameter(ByVal vCmd As Object, ByVal vName As String, ByVal vValue As Object)
        Dim vParam As Object = vCmd.CreateParameter()
        vParam.ParameterName = vName
        vParam.Value = vValue
        vCmd.Parameters.Add(vParam)
    End Sub
    Private Sub DeleteData()
        ' Exits silently when deletion is disabled, without showing a message.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtArcode.Text).Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '=========ตรวจสอบสิทธิ์ในการลบเอกสาร=========
        If ChkPolicy() = False Then
            MessageBox.Show(mNotPolicydelMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The confirmation comes only after the permission check. ChkPolicy closes the shared
        ' connection, so the objects are recreated below.
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0 '=========Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 '=========SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 '=========MySQL
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' This ReadCommitted transaction covers the existence check, the eight deletes and the
            ' log insert.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '============DeleteArcode
            mySQL = "Select * From Arcode "
            mySQL = mySQL & " Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                mySqldr = .ExecuteReader
            End With
            ' Reads one row to check that the code still exists before anything is deleted.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Exit Sub still runs the Finally block, which closes the connection and discards
                ' the transaction that was never committed.
                Exit Sub
            Else
                ' The reader must be closed before the same connection can run the delete commands
                ' below.
                mySqldr.Close()
            End If
            '============ลบลูกค้า
            mySQL = "Delete From  Arcode  "
            mySQL = mySQL & "Where Arcode=@Arcode "
            ' Each block reuses myCmd. Parameters.Clear is needed because without it the @Arcode
            ' parameters from earlier statements would pile up on the command.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            '========DeleteArcontact
            mySQL = "Delete From Arcontact "
            mySQL = mySQL & "Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            '========Deletehistory
            mySQL = "Delete From Arhistory "
            mySQL = mySQL & "Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            '===========ลบ Arlike
            mySQL = "Delete From Arlike "
            mySQL = mySQL & "Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            '========DeleteArunlike
            mySQL = "Delete From  Arunlike "
            mySQL = mySQL & "Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            '========DeleteArcomments
            mySQL = "Delete From  Arcomments  "
            mySQL = mySQL & "Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            '========Deleteardoclink
            mySQL = "Delete From  Ardoclink  "
            mySQL = mySQL & "Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            '=========DeletePolicys
            mySQL = "Delete From  Arpolicy "
            mySQL = mySQL & " Where Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            ' Leaves the command with no parameters before it is handed to the log routine.
            myCmd.Parameters.Clear()
            '=============Save Log
            Select Case myDatabasetype
                Case 0 '=========Access
                    ' Passes the same connection, command and transaction with action "D", so the
                    ' log row is committed or rolled back together with the deletes.
                    SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "D", "", myConn, myCmd, myTr)
                Case 1 '=========SQL Server
                    SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "D", "", myConn, myCmd, myTr)
                Case 2 '=========MySQL
                    SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "D", "", myConn, myCmd, myTr)
            End Select
            '============
            myTr.Commit()
            ' The form is cleared only after a successful commit. On error it keeps the code so
            ' the user can see which record failed.
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback can itself throw, for example when the error happened before
            ' BeginTransaction. That exception is swallowed so the message already shown stays the
            ' only one.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the code box is empty or the user level is "A". Otherwise it returns True
    ''' only if View_arcodepolicy has a row for this code whose Personcode equals myUserCode or
    ''' whose Policylevel is '1'. For example, a user with level "U" and no matching row gets False.
    ''' If an exception occurs, the error is shown and the function falls through to its default of
    ''' False. Finally closes the connection on every path, including the early Returns.
    ''' </summary>
    Public Function ChkPolicy() As Boolean
        '=============ตรวจสอบสิทธิ์
        If TxtArcode.TextLength = 0 Then Return True
        Select Case myDatabasetype
            Case 0 '=========Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 '=========SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 '=========MySQL
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The administrator check comes after the connection is opened, so an administrator
            ' still needs a working connection. If Open throws, the result is False.
            If myUserLevel = "A" Then ' Administrator มีสิทธิ์ทั้งหมด
                Return True
            End If
            ' The Or is in parentheses so the Arcode filter applies to both the person match and
            ' the level '1' match.
            mySQL = "Select * From View_arcodepolicy Where (Personcode=@Personcode Or Policylevel='1') "
            mySQL = mySQL & " And Arcode=@Arcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                ' Parameters are added in the same order as their placeholders in the SQL, which
                ' OleDb needs because it binds by position.
                AddParameter(myCmd, "@Personcode", myUserCode)
                AddParameter(myCmd, "@Arcode", TxtArcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Any matching row grants permission, and its columns are not examined.
            If mySqldr.HasRows = True Then Return True Else Return False
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Function
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAr.Click
        '=====SeekArcode
        Dim vFrm_seekarcode As New Frm_seekarcode
        ' Opens the seek form at fixed screen coordinates, as a modal dialog owned by this form.
        vFrm_seekarcode.Location = New Point(129, 101)
        vFrm_seekarcode.ShowDialog(Me)
        vFrm_seekarcode.Dispose()
        ' The chosen code is read from the shared myFormParameterStrA after the dialog closes. A
        ' blank value means nothing was chosen, and the current record is left as it is.
        If Trim(myFormParameterStrA).Length > 0 Then ShowArcode(myFormParameterStrA)
        ' Moves focus to ComboArtype rather than back to TxtArcode, so its Leave handler does not
        ' run a second lookup.
        ComboArtype.Focus()
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        ' This runs on every Leave, even when the text is empty or has not changed.
        ShowArcode(TxtArcode.Text)
    End Sub
End Class
