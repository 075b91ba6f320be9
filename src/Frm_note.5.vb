' AddData saves a new note entered on the form. It first checks add permission, a non-empty
' document number, the user's confirmation, at least one detail row with text and, for the second
' policy level, at least one policy person. ChkPolicy must also pass. It then opens a connection
' of the kind chosen by myDatabasetype, starts one transaction and may draw the next running
' document number. It refuses a number already in Notehead, then inserts the head, detail, policy
' and file rows and a log entry before committing. AddSqlParameter turns every value into a
' command parameter and returns the placeholder text that is spliced into each SQL string.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.IO.File
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Management
Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every validation failure exits before a connection is opened, so nothing is written until
    ''' all the checks above the database block pass.
    ''' </summary>
    Private Sub AddData()


        'Add Detail 
        Dim RsAdd As OleDbDataReader
        Dim TrnAdd As OleDbTransaction
        Dim RsSQLAdd As SqlDataReader
        Dim TrnSQLAdd As SqlTransaction
        Dim RsMySQLAdd As MySqlDataReader
        Dim TrnMySQLAdd As MySqlTransaction
        Dim I, J, Max As Integer
        Dim VRs As Object
        Dim VInsert As Object
        Dim VAns As Integer
        Dim VSql As String
        Dim I1, I2, I5 As Integer

        ''''''''''''''''Check User's Add Permission
        If mCanadd = "N" Then
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        VAns = MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If VAns = vbNo Then
            Exit Sub
        End If

        '---Check Notedetail Row
        GridViewDetail.Focus()
        TxtDays.Focus()
        Dim ChkDetailRow As Boolean = False
        ' The grid is walked by moving the focused row and reading it with GetFocusedRowCellValue.
        ' One Notedes that is non-blank after Trim is enough: for rows "", "  " and "Call back",
        ' only the third counts.
        GridViewDetail.MoveFirst()
        For I = 0 To GridViewDetail.RowCount - 1
            If Trim(GridViewDetail.GetFocusedRowCellValue("Notedes")).Length > 0 Then
                ChkDetailRow = True
            End If
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
        If ChkDetailRow = False Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '---Check Policy Row
        ChkDetailRow = False
        ' The policy grid is required only when the combo's second entry (index 1) is selected;
        ' other levels skip this check.
        If ComboPolicylevel.SelectedIndex = 1 Then
            GridViewPolicy.MoveFirst()
            For J = 0 To GridViewPolicy.RowCount - 1
                If Trim(GridViewPolicy.GetFocusedRowCellValue("Personcode")).Length > 0 Then
                    ChkDetailRow = True
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()
            If ChkDetailRow = False Then
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        '-----End Check Policy


        ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' A value of 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL. With no Case Else,
        ' any other value leaves myConn and myCmd as they already were.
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
        VSql = ""
        Try
            With myConn
                ' The shared connection is closed first so it can be reopened with the current
                ' myStrConn.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later read and write is bound to myTr, so the counter update and all the
            ' inserts commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A number is generated only when both flags are "Y"; otherwise the number typed in
            ' TxtDocno is saved.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    VSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = VSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the Notedocref prefix followed by RunDigit of the
                        ' stored counter plus one. If Notedocrun is 41, RunDigit(42) is appended
                        ' and the update below stores 42, so the next save gets 43.
                        TxtDocno.Text = mySqldr.Item("Notedocref") & myModule.RunDigit(mySqldr.Item("Notedocrun") + 1)
                        Dim VNotedocrun As Integer = mySqldr.Item("Notedocrun")
                        VNotedocrun += 1
                        mySqldr.Close()
                        ' The update has no Where clause, so every row of Docno receives the new
                        ' counter value.
                        VSql = "Update Docno Set Notedocrun=" & VNotedocrun & ""
                        VInsert = myCmd
                        With VInsert
                            .CommandType = CommandType.Text
                            .CommandText = VSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If

                    mySqldr.Close()
                End If
            End If


            ' VCmd, VRs and VInsert all refer to the same myCmd object. The IDbCommand view lets
            ' the parameter code work for all three providers.
            Dim VCmd As IDbCommand = CType(myCmd, IDbCommand)
            ' The parameters are cleared before each statement because AddSqlParameter numbers
            ' them from the current count. Leftover parameters would shift the names and, with
            ' positional "?", bind the wrong values.
            VCmd.Parameters.Clear()
            VSql = "Select * From Notehead Where Docno=" & AddSqlParameter(VCmd, TxtDocno.Text) & " "
            VRs = myCmd
            With VRs
                .CommandType = CommandType.Text
                .CommandText = VSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            '   skip record
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            '---- head
            VCmd.Parameters.Clear()
            ' Noteactive and Policylevel store only the first character of their combo box text.
            VSql = "Insert Into Notehead (Docno,Days,Notesubject,Noteactive,Usercode,Policylevel)"
            VSql = VSql & " Values (" & AddSqlParameter(VCmd, TxtDocno.Text) & ","
            VSql = VSql & AddSqlParameter(VCmd, CheckDate(TxtDays.DateTime)) & ","
            VSql = VSql & AddSqlParameter(VCmd, TxtNotesubject.Text) & ","
            VSql = VSql & AddSqlParameter(VCmd, Mid(ComboNoteactive.Text, 1, 1)) & ","
            VSql = VSql & AddSqlParameter(VCmd, myUserCode) & ","
            VSql = VSql & AddSqlParameter(VCmd, Mid(ComboPolicylevel.Text, 1, 1)) & ")"

            VInsert = myCmd
            With VInsert
                .CommandType = CommandType.Text
                .CommandText = VSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            '---- detail
            GridViewDetail.MoveFirst()
            ' Only rows whose Notedes is not empty are inserted. Noteitem is taken from the grid
            ' as it is, with no renumbering.
            For I1 = 0 To GridViewDetail.RowCount - 1
                If GridViewDetail.GetFocusedRowCellValue("Notedes") <> "" Then
                    VCmd.Parameters.Clear()
                    VSql = "Insert Into Notedetail(Docno,Noteitem,Notedes)"
                    VSql = VSql & " Values (" & AddSqlParameter(VCmd, TxtDocno.Text) & ","
                    VSql = VSql & AddSqlParameter(VCmd, GridViewDetail.GetFocusedRowCellValue("Noteitem")) & ","
                    VSql = VSql & AddSqlParameter(VCmd, GridViewDetail.GetFocusedRowCellValue("Notedes")) & ")"

                    VInsert = myCmd
                    With VInsert
                        .CommandType = CommandType.Text
                        .CommandText = VSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()

            ' Policy rows are inserted for any non-empty Personcode, whichever policy level is
            ' selected.
            GridViewPolicy.MoveFirst()
            For I2 = 0 To GridViewPolicy.RowCount - 1
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                    VCmd.Parameters.Clear()
                    VSql = "Insert Into Notepolicy(Docno,Personcode,Personname)"
                    VSql = VSql & " Values (" & AddSqlParameter(VCmd, TxtDocno.Text) & ","
                    VSql = VSql & AddSqlParameter(VCmd, GridViewPolicy.GetFocusedRowCellValue("Personcode")) & ","
                    VSql = VSql & AddSqlParameter(VCmd, GridViewPolicy.GetFocusedRowCellValue("Personname")) & ")"

                    VInsert = myCmd
                    With VInsert
                        .CommandType = CommandType.Text
                        .CommandText = VSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()


            '--File
            GridViewFile.MoveFirst()
            For I5 = 0 To GridViewFile.RowCount - 1
                ' A file row is saved when either its description or its path is filled in.
                If GridViewFile.GetFocusedRowCellValue("Notefiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Notefilepath") <> "" Then
                    VCmd.Parameters.Clear()
                    VSql = "Insert Into Notefile(Docno,Notefileitem,Notefiledes,Notefilepath)"
                    VSql = VSql & " Values (" & AddSqlParameter(VCmd, TxtDocno.Text) & ","
                    VSql = VSql & AddSqlParameter(VCmd, GridViewFile.GetFocusedRowCellValue("Notefileitem")) & ","
                    VSql = VSql & AddSqlParameter(VCmd, GridViewFile.GetFocusedRowCellValue("Notefiledes")) & ","
                    VSql = VSql & AddSqlParameter(VCmd, GridViewFile.GetFocusedRowCellValue("Notefilepath")) & ")"
                    VInsert = myCmd
                    With VInsert
                        .CommandType = CommandType.Text
                        .CommandText = VSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()

            '============    Save Log  
            VCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0   '  Access
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1   '  SQL Server
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2   '  My SQL
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)

            End Select

            ' The commit happens only after every insert and the log have succeeded. The fields
            ' are then cleared only when myClearText is "Y".
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback sits in its own Try so that a failing rollback does not hide the error
            ' message already shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs after success, a duplicate exit and an error alike. Closing an already
            ' closed connection is allowed.
            myConn.Close()
        End Try
    End Sub

    Private Function AddSqlParameter(ByVal Cmd As IDbCommand, ByVal Value As Object) As String
        Dim P As IDbDataParameter = Cmd.CreateParameter()
        Dim PName As String = "@p" & Cmd.Parameters.Count
        P.ParameterName = PName
        P.Value = If(Value Is Nothing, CObj(DBNull.Value), Value)
        Cmd.Parameters.Add(P)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return PName
    End Function

End Class
