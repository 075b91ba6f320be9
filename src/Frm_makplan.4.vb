' Saves a new plan document and its detail, file and policy rows in one database transaction,
' after checking the form's inputs. The save method opens a connection and command of the type
' chosen by myDatabasetype. It can take the next running document number, then rejects a document
' number that already exists. It inserts the header row and then each grid's non-empty rows,
' writes a log entry, and commits. AddParam binds every user-supplied text value to the shared
' command, so each statement clears the command's parameters before it is built.
Partial Public Class Frm_makplan

    Private Function AddParam(ByVal value As Object) As String
        Dim myParam As IDbDataParameter = myCmd.CreateParameter()
        Dim myName As String = "@p" & myCmd.Parameters.Count
        myParam.ParameterName = myName
        myParam.Value = value
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return myName
    End Function

    Private Sub AddData()

        Dim i, j As Integer
        Dim vCheck, vChk As Boolean

        ' Each early return happens before any connection is opened, so nothing needs undoing.
        If mCanadd = "N" Then
            Return
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        GridViewDetail.Focus()
        TxtDays.Focus()
        vCheck = False
        GridViewDetail.MoveFirst()
        ' Rows are read by moving the grid's focus and reading the focused row, which is why each
        ' scan starts with MoveFirst and the grid is put back on its first row afterward.
        For i = 0 To GridViewDetail.RowCount - 1
            If Trim(GridViewDetail.GetFocusedRowCellValue("Plandes")).Length > 0 Then
                vCheck = True
            End If
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
        If vCheck = False Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' Only the second policy level requires at least one person code in the policy grid.
        If ComboPolicylevel.SelectedIndex = 1 Then
            GridViewPolicy.MoveFirst()
            vCheck = False
            For i = 0 To GridViewPolicy.RowCount - 1
                If Trim(GridViewPolicy.GetFocusedRowCellValue("Personcode")).Length > 0 Then
                    vCheck = True
                    Exit For
                End If
                GridViewPolicy.MoveNext()
            Next
            If vCheck = False Then
                GridViewPolicy.MoveFirst()
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        End If

        ' ChkPolicy reports its result through mChkPolicy, which is read straight after the call.
        ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Any value other than 0, 1 or 2 leaves myConn and myCmd as they already were.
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

        Dim mySql As String = ""
        Dim myRunning As Integer

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The running-number update and every insert share this transaction, so they are
            ' committed together or not at all.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mySql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    ' HasRows is checked after Read, so an empty Docno table leaves the typed
                    ' document number unchanged.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the stored prefix followed by RunDigit of the counter
                        ' plus one. For example, a counter of 41 makes the document end in
                        ' RunDigit(42), and the counter is then stored as 42.
                        TxtDocno.Text = mySqldr.Item("Makplandocref") & RunDigit(mySqldr.Item("Makplandocrun") + 1)
                        myRunning = mySqldr.Item("Makplandocrun")
                        myRunning += 1
                        mySqldr.Close()

                        ' With no WHERE clause, every row of Docno gets the new counter value.
                        mySql = "Update Docno Set Makplandocrun=" & myRunning & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If

            myCmd.Parameters.Clear()
            mySql = "Select * From Makplanhead Where Docno=" & AddParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' On a duplicate, the method leaves without calling Commit, so the running-number
            ' update made above is not committed.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            myCmd.Parameters.Clear()
            mySql = "Insert Into Makplanhead (Docno,Days,Beginday,Endday,Plantopic,Plantaget1,Plantaget2,Plantaget3,Plantaget4,Plantaget5,Planbudget,Plancomment,Usercode,Policylevel)"
            mySql &= " Values (" & AddParam(TxtDocno.Text) & ","
            ' The three dates and the budget below are written into the SQL text rather than
            ' bound, so their formatting comes from CheckDate and from the budget value's string
            ' conversion.
            mySql &= "'" & CheckDate(TxtDays.DateTime) & "',"
            mySql &= "'" & CheckDate(TxtBeginday.DateTime) & "',"
            mySql &= "'" & CheckDate(TxtEndday.DateTime) & "',"
            mySql &= AddParam(TxtPlantopic.Text) & ","
            mySql &= AddParam(TxtPlantaget1.Text) & ","
            mySql &= AddParam(TxtPlantaget2.Text) & ","
            mySql &= AddParam(TxtPlantaget3.Text) & ","
            mySql &= AddParam(TxtPlantaget4.Text) & ","
            mySql &= AddParam(TxtPlantaget5.Text) & ","
            mySql &= "" & TxtPlanbudget.Value & ","
            mySql &= AddParam(TxtPlancomment.Text) & ","
            mySql &= AddParam(myUserCode) & ","
            ' Only the first character of the combo text is stored as the policy level.
            mySql &= AddParam(Mid(ComboPolicylevel.Text, 1, 1)) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewDetail.MoveFirst()
            For i = 0 To GridViewDetail.RowCount - 1
                ' A null cell compares equal to "" in VB, so both blank and empty cells are
                ' skipped.
                If GridViewDetail.GetFocusedRowCellValue("Plandes") <> "" Then
                    myCmd.Parameters.Clear()
                    mySql = "Insert Into Makplandetail(Docno,Planitem,Plandes)"
                    mySql &= " Values (" & AddParam(TxtDocno.Text) & ","
                    ' The item number is the row's grid position plus one, not a count of saved
                    ' rows. For example, if only rows 1 and 3 are filled, the items saved are 1
                    ' and 3.
                    mySql &= "" & i + 1 & ","
                    mySql &= AddParam(GridViewDetail.GetFocusedRowCellValue("Plandes") & "") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()

            GridViewFile.MoveFirst()
            For i = 0 To GridViewFile.RowCount - 1
                ' A file row is kept when either its description or its path is filled in.
                If GridViewFile.GetFocusedRowCellValue("Makplanfiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Makplanfilepath") <> "" Then
                    myCmd.Parameters.Clear()
                    mySql = "Insert Into Makplanfile(Docno,Makplanfileitem,Makplanfiledes,Makplanfilepath)"
                    mySql &= " Values (" & AddParam(TxtDocno.Text) & ","
                    mySql &= "" & i + 1 & ","
                    mySql &= AddParam(GridViewFile.GetFocusedRowCellValue("Makplanfiledes") & "") & ","
                    mySql &= AddParam(GridViewFile.GetFocusedRowCellValue("Makplanfilepath") & "") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()

            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1
                ' Policy rows are saved only when they have a person code. The name is stored as
                ' shown in the grid, even if it is empty.
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                    myCmd.Parameters.Clear()
                    mySql = "Insert Into Makplanpolicy(Docno,Personcode,Personname)"
                    mySql &= " Values (" & AddParam(TxtDocno.Text) & ","
                    mySql &= AddParam(GridViewPolicy.GetFocusedRowCellValue("Personcode") & "") & ","
                    mySql &= AddParam(GridViewPolicy.GetFocusedRowCellValue("Personname") & "") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()
            ' The parameters are cleared before the log call because the log writer receives this
            ' same command, connection and transaction, so the log entry commits or rolls back
            ' with the document.
            myCmd.Parameters.Clear()

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()

            ' The form is cleared only after a successful commit.
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Errors from Rollback are swallowed so that the connection is still closed in
            ' Finally.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

End Class
