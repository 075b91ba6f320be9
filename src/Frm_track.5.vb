' Saves edits to an existing tracking document: its head row in Trackhead and its detail rows in
' Trackdetail, built from the form fields and the GridViewDetail grid. EditData first validates
' the form and grid and asks for confirmation. It then opens a connection for the provider picked
' by myDatabasetype (0 OLE DB, 1 SQL Server, 2 MySQL) into the shared myConn, myCmd and myTr
' fields. In one ReadCommitted transaction it checks that the document exists, updates the head,
' replaces all detail rows, writes an "E" log entry and commits, and any failure rolls it all
' back. SqlText prepares each text value before it is concatenated into SQL.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a cell or field value into text for a quoted SQL literal. Nothing and DBNull become an
    ''' empty string and single quotes are doubled. For MySQL (type 2) backslashes are doubled as
    ''' well. Example: it's becomes it''s, and on MySQL a\b' becomes a\\b''.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim text As String = ""
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then text = CStr(value)
        If myDatabasetype = 2 Then text = Replace(text, "\", "\\")
        Return Replace(text, "'", "''")
    End Function

    ''' <summary>
    ''' Validates the form, then rewrites the document's head and detail rows in one transaction. It
    ''' returns early with a warning at each failed check and does nothing when mCanedit is "N".
    ''' </summary>
    Private Sub EditData()
        '***************************************************
        Dim myDatagrid As String
        Dim mySql As String
        Dim i As Integer
        Dim myReader As OleDbDataReader
        Dim myTrans As OleDbTransaction
        Dim myReader1 As SqlDataReader
        Dim myTrans1 As SqlTransaction
        Dim myReader2 As MySqlDataReader
        Dim myTrans2 As MySqlTransaction
        Dim j As Integer
        Dim ex As Exception
        '***************************************************
        If mCanedit = "N" Then Exit Sub
        '***************************************************
        If Mid(ComboTrackstatus.Text, 1, 1) = "N" Then
            ' When the status begins with "N", a track code other than "01" may not carry
            ' opportunities. For example, status N, code 02 and Opportunities 3 stops the save,
            ' while code 01 or Opportunities 0 lets it through.
            If Trim(TxtTrackcode.Text) <> "01" Then
                If TxtOpportunities.Value > 0 Then
                    MessageBox.Show(mNotContactMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
        End If
        '******************************************************
        If Trim(TxtRefdoc.Text).Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '******************************************************
        If GridViewDetail.RowCount = 0 Then
            MessageBox.Show(mNotDetailMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '***********************************************************************************
        If Trim(TxtTrackcode.Text).Length = 0 Then
            MessageBox.Show(mNotContactMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '***********************************************************************************
        If TxtOppvalue.Value = 0 Then
            ' Only exactly zero is rejected here, so negative values pass this check.
            MessageBox.Show(mNotValueMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '**************************************************************************************
        '** Set last track day
        '**************************************************************************************
        myDatagrid = "N"
        ' The grid is walked by moving the focused row, because GetFocusedRowCellValue reads only
        ' that row. The detail counts as present only if at least one row has a non-blank Part.
        GridViewDetail.MoveFirst()
        For i = 0 To GridViewDetail.RowCount - 1
            If Trim(SqlText(GridViewDetail.GetFocusedRowCellValue("Part"))).Length > 0 Then
                myDatagrid = "Y"
            End If
            GridViewDetail.MoveNext()
        Next i

        GridViewDetail.MoveLast()
        ' The last grid row's Nextday becomes the head's Lastday, even when that row's Part is
        ' blank and the row will not be saved.
        TxtLastday.DateTime = GridViewDetail.GetFocusedRowCellValue("Nextday")

        ' Focus returns to the first row so the later insert loop starts from the top.
        GridViewDetail.MoveFirst()
        '***************************************************
        If myDatagrid = "N" Then
            MessageBox.Show(mNotDetailMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '***************************************************
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        '***********************************************************************************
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
        mySql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every statement below runs in this transaction, so the head update, the detail
            ' replacement and the log entry commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySql = "Select * From  Trackhead Where Refdoc='" & SqlText(TxtRefdoc.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' Read runs before HasRows is checked, and HasRows tells whether any Trackhead row
            ' matched Refdoc. The Exit Sub inside Try still runs the Finally block.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader is closed before the same connection runs further commands.
            mySqldr.Close()
            '***************************************
            '** Update head
            '***************************************
            mySql = "Update Trackhead Set "
            ' Text fields go through SqlText, Opportunities and Oppvalue are appended as plain
            ' numbers, and Lastday is formatted by CheckDate.
            mySql = mySql & "Arcode='" & SqlText(TxtArcode.Text) & "',"
            mySql = mySql & "Artitle='" & SqlText(TxtArtitle.Text) & "',"
            mySql = mySql & "Arname='" & SqlText(TxtArname.Text) & "',"
            mySql = mySql & "Araddr1='" & SqlText(TxtAraddr1.Text) & "',"
            mySql = mySql & "Araddr2='" & SqlText(TxtAraddr2.Text) & "',"
            mySql = mySql & "Arprovince='" & SqlText(ComboArprovince.Text) & "',"
            mySql = mySql & "Arpostcode='" & SqlText(TxtArpostcode.Text) & "',"
            mySql = mySql & "Artel='" & SqlText(TxtArtel.Text) & "',"
            mySql = mySql & "Armobile='" & SqlText(TxtArmobile.Text) & "',"
            mySql = mySql & "Arfax='" & SqlText(TxtArfax.Text) & "',"
            mySql = mySql & "Armail='" & SqlText(TxtArmail.Text) & "',"
            mySql = mySql & "Arweb='" & SqlText(TxtArweb.Text) & "',"
            mySql = mySql & "Contactcode='" & SqlText(TxtContactcode.Text) & "',"
            mySql = mySql & "Contactdes='" & SqlText(TxtContactdes.Text) & "',"
            ' Only the first character of the status combo text is stored, the same character
            ' tested for "N" during validation.
            mySql = mySql & "Trackstatus='" & SqlText(Mid(ComboTrackstatus.Text, 1, 1)) & "',"
            mySql = mySql & "Trackcode='" & SqlText(TxtTrackcode.Text) & "',"
            mySql = mySql & "Trackdes='" & SqlText(TxtTrackdes.Text) & "',"
            mySql = mySql & "Opportunities=" & TxtOpportunities.Value & ","
            mySql = mySql & "Oppvalue=" & TxtOppvalue.Value & ","
            mySql = mySql & "Quotationdoc='" & SqlText(TxtQuotationdoc.Text) & "',"
            mySql = mySql & "Comments1='" & SqlText(TxtComments1.Text) & "',"
            mySql = mySql & "Comments2='" & SqlText(TxtComments2.Text) & "',"
            mySql = mySql & "Lastday='" & CheckDate(TxtLastday.DateTime) & "' "
            mySql = mySql & " Where Refdoc='" & SqlText(TxtRefdoc.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            '***************************************
            '** Delete detail
            '***************************************
            mySql = "Delete From Trackdetail "
            ' All existing detail rows for the document are deleted and rebuilt from the grid, so
            ' rows removed from the grid disappear from the table.
            mySql = mySql & "Where Refdoc='" & SqlText(TxtRefdoc.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridViewDetail.MoveFirst()
            For j = 0 To GridViewDetail.RowCount - 1
                ' Rows with a blank Part are skipped and so drop out of the saved detail. Item is
                ' converted with CDec, and both dates go through CheckDate.
                If Trim(SqlText(GridViewDetail.GetFocusedRowCellValue("Part"))).Length > 0 Then
                    '***************************************
                    '** Insert detail
                    '***************************************
                    mySql = "Insert Into Trackdetail(Refdoc,Item,Trackday,Tracktime,Part,Nextday)"
                    mySql = mySql & " Values ('" & SqlText(TxtRefdoc.Text) & "',"
                    mySql = mySql & "" & CDec(GridViewDetail.GetFocusedRowCellValue("Item")) & ","
                    mySql = mySql & "'" & CheckDate(GridViewDetail.GetFocusedRowCellValue("Trackday")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewDetail.GetFocusedRowCellValue("Tracktime")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewDetail.GetFocusedRowCellValue("Part")) & "',"
                    mySql = mySql & "'" & CheckDate(GridViewDetail.GetFocusedRowCellValue("Nextday")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next j
            GridViewDetail.MoveFirst()
            '************************************************************
            '** Save logfile
            '************************************************************
            Select Case myDatabasetype
                ' The log call receives the typed connection, command and transaction, so the log
                ' row is written inside the same transaction as the edit.
                Case 0
                    SaveLogAccess(Me.Text, Name, TxtRefdoc.Text, "E", "", CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Name, TxtRefdoc.Text, "E", "", CType(myConn, SqlConnection), CType(myCmd, SqlCommand), CType(myTr, SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Name, TxtRefdoc.Text, "E", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select
            ' The commit comes only after the log write succeeds. The form is cleared afterwards
            ' only when myClearText is "Y".
            myTr.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex
            ' A failure in opening, reading, updating, inserting or logging lands here. Errors
            ' from the rollback itself are swallowed, so this message is the only one shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs after success, after a failure and after the not-found exit alike.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        ' The Delete toolbar button hands the work to DeleteData.
        DeleteData()
    End Sub
End Class
