' Handles the task form's toolbar and grid buttons: it prints or designs the report for the
' current document number, edits the task-item, person and file grids, looks up person and sector
' codes, and opens attached files. PrintData opens a connection of the kind chosen by
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL). It loads View_task rows for TxtDocno, binds them
' to a Stimulsoft report, writes an access log row in a transaction and then shows or designs the
' report. Lookups open a modal search form and read the chosen code back from myFormParameterStrA.
' The shared fields myConn, myCmd, myAdapter, mySqldr and myTr are reassigned by each method
' before use.
Imports System.Diagnostics.Process

Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes "P" so PrintData checks print rights and policy, logs action "P" and shows the
    ''' finished report.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' Any value other than "P" is treated as design: only mCandesign is checked, the log action is
    ''' "S" and the report designer opens instead of the viewer.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
            ChkPolicy()
            If mChkPolicy = False Then
                MessageBox.Show(mNotPolicyprintMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' A myDatabasetype outside 0 to 2 leaves myConn as whatever object the field last held.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim ReportDoc As New Stimulsoft.Report.StiReport
        Dim i As Integer
        Dim vfilename As String : vfilename = myReportPath & "\Rep_task.mrt"
        Dim mSql As String : mSql = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' myConn is a shared field, so it is closed if open before its ConnectionString is
                ' replaced.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From View_task where Docno=@Docno Order By Docno"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' OleDb only takes positional "?" placeholders, so @Docno is swapped for "?";
                    ' the named parameter added below is then matched by position.
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Replace(mSql, "@Docno", "?"), myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            ' The raw text of TxtDocno is the only filter, so an empty box simply finds no rows.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
            Dim myDataSet As New DataSet
            myAdapter.Fill(myDataSet, "View_task")

            ' With no matching rows the user is warned and nothing is logged or opened; the
            ' Finally block still runs and closes the connection again.
            If myDataSet.Tables("View_task").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ReportDoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ReportDoc.Load(vfilename)
            ReportDoc.Compile()
            ' Companyname and Printname are assigned after Compile, so they set variables in the
            ' compiled report rather than in the loaded template.
            ReportDoc("Companyname") = myCompanyName
            ReportDoc("Printname") = myUserName
            ReportDoc.RegData(myDataSet)
            ' The log row is written inside this transaction and committed before Show or
            ' Design opens, so no lock is held while the window is open.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Both branches write the log row and commit before the viewer or designer opens; only
            ' the action code differs, "P" here and "S" below.
            If mChkprintdata = "P" Then
                Select Case myDatabasetype
                    Case 0 : SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 1 : SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 2 : SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                ReportDoc.Show()
            Else
                Select Case myDatabasetype
                    Case 0 : SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 1 : SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 2 : SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                ReportDoc.Design()
            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure in loading, compiling, querying or logging ends up here, and no report
            ' window is opened.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets mChkrundoc to "Y" before calling Rundoc, then returns the cursor to the document number
    ''' box.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
        TxtDocno.Focus()
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            ' Val reads the leading number of each cell. An empty or DBNull cell becomes an empty
            ' string and gives 0, so a grid with no rows starts at 1, and items 1, 2 and 5 give 6.
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "Taskitem")))))
        Next
        GridViewDetail.AddNewRow()
        ' The new item number is one above the highest existing one. After deletes, numbers can
        ' leave gaps until BtmAdj renumbers the rows.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Taskitem"), mMaxItem + 1)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Taskdes"), "")
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Removes only the focused row; item numbers of later rows are kept until BtmAdj is
        ' pressed.
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    Private Sub BtmAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmAdj.Click
        ' Walks the rows in display order, moving focus each time and writing 1 to RowCount, so
        ' items 1, 3 and 6 become 1, 2 and 3; focus returns to the first row at the end.
        GridViewDetail.MoveFirst()
        For i As Integer = 1 To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Taskitem"), i)
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
    End Sub

    Private Sub BtnAdditemperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemperson.Click
        ' mChkLoop stays False while the blank person cells are written and is set back to True
        ' afterward.
        mChkLoop = False
        GridViewPolicy.AddNewRow()
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemperson.Click
        GridViewPolicy.DeleteRow(GridViewPolicy.FocusedRowHandle)
    End Sub

    Private Sub BtnAdditemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemfile.Click
        ' Uses the same max-plus-one numbering as the task items: file items 2 and 4 give 5, and
        ' an empty grid gives 1.
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewFile.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewFile.GetRowCellValue(i, "Taskfileitem")))))
        Next
        GridViewFile.AddNewRow()
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfileitem"), mMaxItem + 1)
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfiledes"), "")
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfilepath"), "")
    End Sub

    Private Sub BtnDeleteitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemfile.Click
        GridViewFile.DeleteRow(GridViewFile.FocusedRowHandle)
    End Sub

    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemfile.Click
        ' Renumbers the file rows 1 to RowCount in display order, as BtmAdj does for task items.
        GridViewFile.MoveFirst()
        For i As Integer = 1 To GridViewFile.RowCount
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfileitem"), i)
            GridViewFile.MoveNext()
        Next
        GridViewFile.MoveFirst()
    End Sub

    Private Sub RepositoryItemButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        ' The search form returns its choice in myFormParameterStrA; a blank or whitespace-only
        ' result leaves the focused row unchanged.
        Dim frm = New Frm_seekpersoncode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPerson(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Fills Personcode and Personname of the focused policy row from the Personcode table; an
    ''' empty code returns before any connection opens.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Personcode Where Personcode=@Personcode"
            ' OleDb needs the positional "?" placeholder, while SqlClient and MySQL keep the
            ' @Personcode name.
            If myDatabasetype = 0 Then mSql = Replace(mSql, "@Personcode", "?")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read; if none match, HasRows is False and the grid
            ' cells keep their values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), mySqldr.Item("Personcode"))
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), mySqldr.Item("Personname"))
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        ' KeyPreview is off while a grid has focus so the form's key handling does not see keys
        ' typed into grid cells; each LostFocus handler turns it back on.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewPolicy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewPolicy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewFile_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewFile.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewFile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewFile.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        ' The dialog must return OK and FileName must not be empty.
        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso OpenFileDialog.FileName.Length > 0 Then
            ' The description is filled with the chosen path only when it is empty, but the path
            ' cell is always overwritten.
            If Len(GridViewFile.GetFocusedRowCellValue("Taskfiledes")) = 0 Then GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfiledes"), OpenFileDialog.FileName)
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfilepath"), OpenFileDialog.FileName)
        End If
        ' Focus is back in the file grid after the dialog, so KeyPreview is turned off again as
        ' the grid's GotFocus handler does.
        Me.KeyPreview = False
    End Sub

    Private Sub RepositoryItemButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit4.ButtonClick
        Try
            ' Len of an empty or Nothing cell is 0, so a row without a path does nothing; Start is
            ' Process.Start through the Imports, and opens the path with its associated program.
            If Len(GridViewFile.GetFocusedRowCellValue("Taskfilepath")) > 0 Then
                Start(GridViewFile.GetFocusedRowCellValue("Taskfilepath"))
            End If
        Catch ex As Exception
            ' Failures such as a missing file or no associated program are reported with
            ' mNotOpenMsg instead of escaping the handler.
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BtnSeekArsector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArsector.Click
        Dim frm = New Frm_seekarsectorcode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        ' As with the person search, only a non-blank code from the search form is looked up.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArsectorcode(myFormParameterStrA)
        End If
        ' Focus goes back to TxtArsectorcode, so its Leave handler looks the code up again when
        ' the user moves on.
        TxtArsectorcode.Focus()
    End Sub

    Private Sub TxtArsectorcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArsectorcode.Leave
        ' Runs on every exit from the box with whatever text it holds, including empty text.
        ShowArsectorcode(TxtArsectorcode.Text)
    End Sub

End Class
