' Saves a new tracking record. AddData checks the header fields and the detail grid, asks the user
' to confirm, then opens a connection for one of three database types. Inside one transaction it
' checks the reference document for a duplicate, inserts one Trackhead row, inserts one
' Trackdetail row per grid row that has a Part, writes a log entry and commits. AddParam adds each
' parameter to the shared myCmd, so the parameters are cleared before each statement and added in
' the same order as their placeholders. An exception shows the error and rolls back, and the
' Finally block closes the connection.
Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    Private Function AddParam(ByVal mValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = mValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

    Private Sub AddData()

        ' A value of "N" in mCanadd makes the save do nothing.
        If mCanadd = "N" Then
            Exit Sub
        End If
        ' When the status starts with "N" and the track code is not "01", opportunities must be
        ' zero. For example, status "N", code "02" and 3 opportunities are rejected.
        If Mid(ComboTrackstatus.Text, 1, 1) = "N" Then
            If Trim(TxtTrackcode.Text) <> "01" Then
                If TxtOpportunities.Value > 0 Then
                    MessageBox.Show(mNotContactMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
        End If
        If Trim(TxtRefdoc.Text).Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' An empty grid is rejected here, and the loop below also needs at least one row with a
        ' non-blank Part.
        If GridViewDetail.RowCount = 0 Then
            MessageBox.Show(mNotDetailMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' track code required
        If Trim(TxtTrackcode.Text).Length = 0 Then
            MessageBox.Show(mNotContactMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' opportunity value required
        If TxtOppvalue.Value = 0 Then
            MessageBox.Show(mNotValueMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim I As Integer
        Dim mPart As String = "N"

        ' The grid is read through the focused row, so the loop moves focus one row per pass.
        ' mPart becomes "Y" if any row has a non-blank Part.
        GridViewDetail.MoveFirst()
        For I = 0 To Me.GridViewDetail.RowCount - 1
            If Trim("" & GridViewDetail.GetFocusedRowCellValue("Part")).Length > 0 Then
                mPart = "Y"
            End If
            GridViewDetail.MoveNext()
        Next

        ' The last row's Nextday is copied into TxtLastday, which later fills the Lastday column.
        ' This happens before the Part check, so the field changes even when that check rejects
        ' the save.
        GridViewDetail.MoveLast()
        TxtLastday.DateTime = GridViewDetail.GetFocusedRowCellValue("Nextday")
        GridViewDetail.MoveFirst()

        If mPart = "N" Then
            MessageBox.Show(mNotDetailMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' add data 
        '//// Add new code
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Any other value of myDatabasetype leaves myConn and myCmd as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySqlstr As String = ""

        Try
            With myConn
                If myConn.State = ConnectionState.Open Then myConn.Close()
                .ConnectionString = myStrConn : .Open() : End With
            ' Every command below is attached to this transaction, so the header, the details and
            ' the log commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            mySqlstr = "Select * From  Trackhead Where Refdoc=" & AddParam(TxtRefdoc.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' Any existing row with the same Refdoc stops the save. Exit Sub still runs Finally,
            ' which closes the connection; nothing has been written at this point.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' Clearing restarts the numbering at @p0 for the insert, since the duplicate check
            ' used @p0 too.
            myCmd.Parameters.Clear()
            mySqlstr = "Insert Into Trackhead (Refdoc,Refday,Arcode,Artitle,Arname,Araddr1,Araddr2,Arprovince,"
            mySqlstr = mySqlstr & " Arpostcode,Artel,Armobile,Arfax,Armail,Arweb,Contactcode,Contactdes,Usercode,Username,"
            mySqlstr = mySqlstr & " Trackstatus,Trackcode,Trackdes,Opportunities,Oppvalue,Quotationdoc,Comments1,Comments2,Lastday)"
            mySqlstr = mySqlstr & " Values (" & AddParam(TxtRefdoc.Text) & ","
            ' Dates and the two numbers are put into the text as literals through CheckDate or
            ' string conversion, so they take no parameter. Only AddParam calls count toward the
            ' "?" order for type 0.
            mySqlstr = mySqlstr & "'" & CheckDate(TxtRefday.DateTime) & "',"
            mySqlstr = mySqlstr & AddParam(TxtArcode.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArtitle.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArname.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtAraddr1.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtAraddr2.Text) & ","
            mySqlstr = mySqlstr & AddParam(ComboArprovince.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArpostcode.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArtel.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArmobile.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArfax.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArmail.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtArweb.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtContactcode.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtContactdes.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtUsercode.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtUsername.Text) & ","
            ' Only the first character of the status is stored, the same character tested in the
            ' validation above.
            mySqlstr = mySqlstr & AddParam(Mid(ComboTrackstatus.Text, 1, 1)) & ","
            mySqlstr = mySqlstr & AddParam(TxtTrackcode.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtTrackdes.Text) & ","
            mySqlstr = mySqlstr & "" & TxtOpportunities.Value & ","
            mySqlstr = mySqlstr & "" & TxtOppvalue.Value & ","
            mySqlstr = mySqlstr & AddParam(TxtQuotationdoc.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtComments1.Text) & ","
            mySqlstr = mySqlstr & AddParam(TxtComments2.Text) & ","
            mySqlstr = mySqlstr & "'" & CheckDate(TxtLastday.DateTime) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' insert detail information
            GridViewDetail.MoveFirst()
            ' Add data detail ****
            For I = 0 To Me.GridViewDetail.RowCount - 1
                ' Rows with a blank Part are skipped, so the stored Item values can have gaps.
                If Trim("" & GridViewDetail.GetFocusedRowCellValue("Part")).Length > 0 Then
                    myCmd.Parameters.Clear()
                    mySqlstr = "Insert Into Trackdetail(Refdoc,Item,Trackday,Tracktime,Part,Nextday)"
                    mySqlstr = mySqlstr & " Values (" & AddParam(TxtRefdoc.Text) & ","
                    mySqlstr = mySqlstr & AddParam(GridViewDetail.GetFocusedRowCellValue("Item")) & ","
                    mySqlstr = mySqlstr & "'" & (CheckDate(GridViewDetail.GetFocusedRowCellValue("Trackday"))) & "',"
                    mySqlstr = mySqlstr & AddParam("" & GridViewDetail.GetFocusedRowCellValue("Tracktime")) & ","
                    mySqlstr = mySqlstr & AddParam("" & GridViewDetail.GetFocusedRowCellValue("Part")) & ","
                    mySqlstr = mySqlstr & "'" & CheckDate(GridViewDetail.GetFocusedRowCellValue("Nextday")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlstr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()

            ' The log routine gets the same connection, command and transaction. Its entry is
            ' therefore committed or rolled back with the data, and the routine is chosen by
            ' database type.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, TxtRefdoc.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtRefdoc.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtRefdoc.Text, "A", "", myConn, myCmd, myTr)
            End Select
            ' The commit runs only after all inserts and the log succeed. If any of them throws,
            ' control goes to the Catch.
            myTr.Commit()

            ' The form is reset only when myClearText is "Y". Otherwise the saved values stay on
            ' screen.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own Try, so a failing rollback cannot raise a second error
            ' after the message has been shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on success, on failure and on the duplicate exit alike.
            myConn.Close()
        End Try

    End Sub

End Class
