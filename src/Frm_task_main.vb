' Saves edits to an existing task document, with the database engine chosen by myDatabasetype: 0
' uses OleDb, 1 uses SqlClient and 2 uses MySQL. EditData checks permissions and input, then opens
' a connection and a read-committed transaction. It confirms the Taskhead row exists and rewrites
' it. It then replaces the Taskdetail, Taskpolicy and Taskfile rows from the three grids, writes a
' log entry and commits. BindValue adds each value as a parameter on the shared myCmd and returns
' the placeholder text, so that command's parameter list must be cleared between statements.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds text for embedding inside a quoted SQL literal by doubling single quotes, so O'Brien
    ''' becomes O''Brien. For MySQL (type 2), backslashes are doubled as well, because that engine
    ''' treats them as escapes inside string literals.
    ''' </summary>
    Private Function SqlStr(ByVal value As Object) As String
        Dim s As String = Convert.ToString(value)
        If myDatabasetype = 2 Then s = s.Replace("\", "\\")
        Return s.Replace("'", "''")
    End Function

    Private Function BindValue(ByVal value As Object) As String
        Dim prm As System.Data.IDbDataParameter = myCmd.CreateParameter()
        Dim name As String = "@p" & myCmd.Parameters.Count.ToString()
        prm.ParameterName = name
        ' Nothing becomes DBNull so the provider sends SQL NULL rather than rejecting an unset
        ' value.
        If value Is Nothing Then value = DBNull.Value
        prm.Value = value
        myCmd.Parameters.Add(prm)
        If myDatabasetype = 0 Then Return "?"
        Return name
    End Function

    Private Sub EditData()
        ' mCanedit of "N" blocks editing silently, with no message.
        If mCanedit = "N" Then
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim i As Integer
        Dim mSQL As String

        ' ChkPolicy sets mChkPolicy as a side effect, and that flag is read right after the call.
        Call ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicyeditMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' A fresh connection and command are created for each save, matched to the engine, so
        ' parameters built later by BindValue have the right provider type.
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

        mSQL = ""
        Try
            With myConn
                ' If an earlier connection was left open, it is closed before the connection
                ' string is reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' ****** Update Head ******
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Clearing first makes this statement's parameters start at @p0.
            myCmd.Parameters.Clear()
            mSQL = "Select * From  Taskhead Where Docno=" + BindValue(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' HasRows reports whether the query matched a document, independent of whether Read
            ' found a row. The reader must be closed before any other command runs on this
            ' connection.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                ' Exit Sub inside Try still runs the Finally block, which closes the connection
                ' again. Closing an already-closed connection is harmless.
                Exit Sub
            End If
            mySqldr.Close()

            mSQL = "Update Taskhead Set "
            ' Dates are not bound but inserted as quoted text produced by CheckDate.
            mSQL = mSQL + "Days='" + CheckDate(TxtDays.DateTime) + "',"
            mSQL = mSQL + "Dateline='" + CheckDate(TxtDateline.DateTime) + "',"
            mSQL = mSQL + "Dateupdate='" + CheckDate(TxtDateupdate.DateTime) + "',"
            ' Only the first character of the combo text is stored as the code. For example, a
            ' hypothetical item "1 - Something" would save "1".
            mSQL = mSQL + "Refdoctype=" + BindValue(Mid(ComboRefdoctype.Text, 1, 1)) + ","
            mSQL = mSQL + "Refdoc=" + BindValue(TxtRefdoc.Text) + ","
            mSQL = mSQL + "Arsectorcode=" + BindValue(TxtArsectorcode.Text) + ","
            mSQL = mSQL + "Arsectordes=" + BindValue(TxtArsectordes.Text) + ","
            mSQL = mSQL + "Arcode=" + BindValue(TxtArcode.Text) + ","
            mSQL = mSQL + "Artitle=" + BindValue(TxtArtitle.Text) + ","
            mSQL = mSQL + "Arname=" + BindValue(TxtArname.Text) + ","
            mSQL = mSQL + "Araddr1=" + BindValue(TxtAraddr1.Text) + ","
            mSQL = mSQL + "Araddr2=" + BindValue(TxtAraddr2.Text) + ","
            mSQL = mSQL + "Arprovince=" + BindValue(ComboArprovince.Text) + ","
            mSQL = mSQL + "Arpostcode=" + BindValue(TxtArpostcode.Text) + ","
            mSQL = mSQL + "Artel=" + BindValue(TxtArtel.Text) + ","
            mSQL = mSQL + "Armobile=" + BindValue(TxtArmobile.Text) + ","
            mSQL = mSQL + "Arfax=" + BindValue(TxtArfax.Text) + ","
            mSQL = mSQL + "Armail=" + BindValue(TxtArmail.Text) + ","
            mSQL = mSQL + "Arweb=" + BindValue(TxtArweb.Text) + ","
            mSQL = mSQL + "Arcontacttitle=" + BindValue(TxtArcontacttitle.Text) + ","
            mSQL = mSQL + "Arcontactname=" + BindValue(TxtArcontactname.Text) + ","
            mSQL = mSQL + "Taskcode=" + BindValue(TxtTaskcode.Text) + ","
            mSQL = mSQL + "Taskdes=" + BindValue(TxtTaskdes.Text) + ","
            mSQL = mSQL + "Taskdepartment=" + BindValue(ComboTaskdepartment.Text) + ","
            mSQL = mSQL + "Tasksubject=" + BindValue(TxtTasksubject.Text) + ","
            mSQL = mSQL + "Urgent=" + BindValue(Mid(ComboUrgent.Text, 1, 1)) + ","
            mSQL = mSQL + "Taskstatus=" + BindValue(Mid(ComboTaskstatus.Text, 1, 1)) + ","
            ' The numeric value is bound as an object, not as text, leaving the conversion to the
            ' provider.
            mSQL = mSQL & "Percentcomplete=" & BindValue(TxtPercentcomplete.Value) & ","
            mSQL = mSQL + "UserCode=" + BindValue(Convert.ToString(myUserCode)) + ","
            mSQL = mSQL + "Policylevel=" + BindValue(Mid(ComboPolicylevel.Text, 1, 1)) + " "
            ' The Docno placeholder is bound last because it appears last in the text, which keeps
            ' the OleDb positional order correct.
            mSQL = mSQL + " Where Docno=" + BindValue(TxtDocno.Text) + " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            '' ***** Insert detail *****
            mSQL = "Delete From Taskdetail "
            mSQL = mSQL + "Where Docno=" + BindValue(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Each pass reads the focused row and then moves focus down, so RowCount iterations
            ' visit each row once, starting from the first.
            GridViewDetail.MoveFirst()
            For i = 0 To GridViewDetail.RowCount - 1
                ' Rows with a blank description are skipped, so empty grid lines are not saved.
                If Convert.ToString(GridViewDetail.GetFocusedRowCellValue("Taskdes")) <> "" Then
                    mSQL = "Insert Into Taskdetail(Docno,Taskitem,Taskdes)"
                    mSQL = mSQL + " Values (" + BindValue(TxtDocno.Text) + ","
                    ' Taskitem is bound as the raw cell value, which keeps its numeric type.
                    mSQL = mSQL & "" & BindValue(GridViewDetail.GetFocusedRowCellValue("Taskitem")) & ","
                    mSQL = mSQL & "" & BindValue(Convert.ToString(GridViewDetail.GetFocusedRowCellValue("Taskdes"))) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            ' Focus is returned to the first row after the loop.
            GridViewDetail.MoveFirst()

            ' Policy rows follow the same delete-then-reinsert pattern. Only rows with a non-blank
            ' Personcode are written.
            mSQL = "Delete From Taskpolicy "
            mSQL = mSQL + "Where Docno=" + BindValue(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1
                If Convert.ToString(GridViewPolicy.GetFocusedRowCellValue("Personcode")) <> "" Then
                    mSQL = "Insert Into Taskpolicy(Docno,Personcode,Personname)"
                    mSQL = mSQL + " Values (" + BindValue(TxtDocno.Text) + ","
                    mSQL = mSQL & "" & BindValue(Convert.ToString(GridViewPolicy.GetFocusedRowCellValue("Personcode"))) & ","
                    mSQL = mSQL & "" & BindValue(Convert.ToString(GridViewPolicy.GetFocusedRowCellValue("Personname"))) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()

            mSQL = "Delete From Taskfile "
            mSQL = mSQL + "Where Docno=" + BindValue(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            GridViewFile.MoveFirst()
            For i = 0 To GridViewFile.RowCount - 1
                ' A file row is kept when either its description or its path is non-blank. It is
                ' dropped only when both are empty.
                If Convert.ToString(GridViewFile.GetFocusedRowCellValue("Taskfiledes")) <> "" Or _
                  Convert.ToString(GridViewFile.GetFocusedRowCellValue("Taskfilepath")) <> "" Then
                    mSQL = "Insert Into Taskfile(Docno,Taskfileitem,Taskfiledes,Taskfilepath)"
                    mSQL = mSQL + " Values (" + BindValue(TxtDocno.Text) + ","
                    mSQL = mSQL & "" & BindValue(GridViewFile.GetFocusedRowCellValue("Taskfileitem")) & ","
                    mSQL = mSQL & "" & BindValue(Convert.ToString(GridViewFile.GetFocusedRowCellValue("Taskfiledes"))) & ","
                    mSQL = mSQL & "" & BindValue(Convert.ToString(GridViewFile.GetFocusedRowCellValue("Taskfilepath"))) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()

            ' The log entry uses action "E" and shares the connection, command and transaction, so
            ' it is committed or rolled back together with the edit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            ' The form is cleared only after a successful commit, and only when the myClearText
            ' setting is "Y".
            If myClearText = "Y" Then Call ClearText()


        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try so that a failure there, such as when the
            ' transaction never began, does not replace the original error that was already shown.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' The connection is closed on every path: success, error, or early exit.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar delete button hands straight off to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

End Class
