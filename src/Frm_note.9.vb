' Event handlers for a note form that previews or designs a Stimulsoft report for the current
' document, edits three DevExpress grids (detail items, policy persons and attached files), looks
' up person names and picks or opens attached files. Database work picks its provider from
' myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and reuses the shared fields myConn, myCmd,
' myAdapter, myTr and mySqldr. mChkLoop is the shared guard: code that writes grid cells sets it
' False so GridViewPolicy_CellValueChanged ignores those writes. While a grid has focus,
' KeyPreview is off and the grid's own KeyDown handler runs the same function-key map.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mChkprintdata "P" opens the report preview and any other value opens the designer. Each mode
    ''' is checked against its own permission flag, and either mode writes an access-log row inside
    ''' a transaction after the report window is shown.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            ' Only the exact value "N" blocks; any other value of mCanprint or mCandesign lets the
            ' call go on.
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' ChkPolicy is expected to set mChkPolicy, which is read right after the call.
        Call ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mReport As New StiReport
        ' The report layout file is always Rep_note.mrt inside the folder held in myReportPath.
        Dim mPath As String = myReportPath & "\Rep_note.mrt"
        Dim sqlStr As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The document number from TxtDocno is passed as a parameter for each provider rather
            ' than joined into the SQL text.
            sqlStr = "Select * From View_note where Docno=@Docno" & " Order By Docno"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(sqlStr, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sqlStr, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sqlStr, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End Select

            Dim ds As New DataSet
            myAdapter.Fill(ds, "View_note")
            ' With no rows for this Docno the report is never loaded and no log row is written;
            ' the Finally block still resets the cursor and closes the connection.
            If ds.Tables("View_note").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(mPath)
            ' Compile comes before the variable assignments so that Companyname and Printname can
            ' be set on the compiled report.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(ds)
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If

            ' The transaction is opened only after Show or Design returns, so only a successful
            ' load produces a log entry.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Select Case myDatabasetype
                Case 0
                    ' The action code logged is "P" for preview and "S" for the designer path.
                    If mChkprintdata = "P" Then
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select

            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub BtnAutorun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Call Rundoc()
        TxtDocno.Focus()
    End Sub
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            ' Convert.ToString turns a null cell into an empty string and Val gives 0 for it, so
            ' blank or non-numeric item numbers count as 0. With items 1, 2 and 5 the new row gets
            ' 6.
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "Noteitem")))))
        Next
        GridViewDetail.AddNewRow()
        ' The item number is one above the highest existing item number. After a deletion,
        ' numbers can leave gaps until BtmAdj renumbers them.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Noteitem"), mMaxItem + 1)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Notedes"), "")
        mChkLoop = True
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemoveItem.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Renumbers Noteitem as 1 to RowCount in the grid's current row order, so items 1, 4 and 7
    ''' become 1, 2 and 3. It works by moving the focused row, so focus ends back on the first row.
    ''' </summary>
    Private Sub BtmAdj_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtmAdj.Click
        Dim mRowIndexAdj As Integer
        GridViewDetail.MoveFirst()
        For mRowIndexAdj = 1 To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Noteitem"), mRowIndexAdj)
            GridViewDetail.MoveNext()
        Next mRowIndexAdj
        GridViewDetail.MoveFirst()
    End Sub
    Private Sub BtnAdditemperson_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdditemperson.Click
        ' mChkLoop is False while the blank code is written, so GridViewPolicy_CellValueChanged
        ' does not run a lookup for it.
        mChkLoop = False
        GridViewPolicy.AddNewRow()
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemperson_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDeleteitemperson.Click
        GridViewPolicy.DeleteRow(GridViewPolicy.FocusedRowHandle)
    End Sub

    Private Sub BtnAdditemfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdditemfile.Click
        mChkLoop = False
        Dim mMaxItem As Integer = 0
        ' Same rule as the detail grid: the new file item is one above the highest Notefileitem,
        ' with blank values counted as 0.
        For i As Integer = 0 To GridViewFile.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewFile.GetRowCellValue(i, "Notefileitem")))))
        Next
        GridViewFile.AddNewRow()
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefileitem"), mMaxItem + 1)
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefiledes"), "")
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefilepath"), "")
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDeleteitemfile.Click
        GridViewFile.DeleteRow(GridViewFile.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Renumbers Notefileitem as 1 to RowCount in display order, the same way BtmAdj does for the
    ''' detail grid.
    ''' </summary>
    Private Sub BtnAdjitemfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdjitemfile.Click
        Dim mRowIndexAdj As Integer
        GridViewFile.MoveFirst()
        For mRowIndexAdj = 1 To GridViewFile.RowCount
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefileitem"), mRowIndexAdj)
            GridViewFile.MoveNext()
        Next mRowIndexAdj
        GridViewFile.MoveFirst()
    End Sub
    Private Sub RepositoryItemButtonEdit3_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        ' The lookup form hands back the chosen code through myFormParameterStrA, which is read
        ' after the dialog closes.
        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        ' A blank or whitespace-only result leaves the focused policy row as it is.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowPerson(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fills Personcode and Personname of the focused policy row from the Personcode table. Only
    ''' the first matching record is read, and with no match the row keeps whatever code was typed
    ''' and its old name.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        ' mChkLoop is False so that writing Personcode below does not send
        ' GridViewPolicy_CellValueChanged back into this method. The Finally block sets it True
        ' again even after an error.
        mChkLoop = False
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

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Personcode Where Personcode=@Personcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.AddWithValue("@Personcode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), mySqldr.Item("Personcode"))
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), mySqldr.Item("Personname"))
            End If

            mySqldr.Close()
            myConn.Close()

            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Turning KeyPreview off stops the form from seeing keys before the grid. LostFocus turns it
    ''' back on when the grid loses focus.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewPolicy_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewPolicy.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewPolicy_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewPolicy.LostFocus
        Me.KeyPreview = True
    End Sub
    Private Sub GridViewFile_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewFile.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewFile_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewFile.LostFocus
        Me.KeyPreview = True
    End Sub
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnfileSeek.ButtonClick
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        ' Cancelling the dialog or getting an empty file name changes nothing in the row.
        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso OpenFileDialog.FileName.Length > 0 Then
            ' The full file name becomes the description only when Notefiledes is empty, since Len
            ' of an empty or null cell is 0. A description already typed is kept, while
            ' Notefilepath is always replaced.
            If Len(GridViewFile.GetFocusedRowCellValue("Notefiledes")) = 0 Then GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefiledes"), OpenFileDialog.FileName)
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefilepath"), OpenFileDialog.FileName)
        End If
        ' After the dialog, KeyPreview is left False, the same state the grid GotFocus handlers
        ' set.
        Me.KeyPreview = False
    End Sub

    Private Sub RepositoryItemButtonEdit4_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnShowFile.ButtonClick
        Try
            ' The stored path is handed to Process.Start. Errors such as a missing file are shown
            ' with mWarningMsg4 and not raised further.
            If Len(GridViewFile.GetFocusedRowCellValue("Notefilepath")) > 0 Then
                Diagnostics.Process.Start(GridViewFile.GetFocusedRowCellValue("Notefilepath"))
            End If
        Catch ex As Exception
            MessageBox.Show(mWarningMsg4 & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub GridViewPolicy_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPolicy.CellValueChanged
        ' Writes made by code run with mChkLoop False, so only edits made while it is True trigger
        ' a lookup.
        If mChkLoop = False Then Exit Sub
        ' The test is on the column's Name, so the column must be named Personcode for a lookup to
        ' run.
        If e.Column.Name = "Personcode" Then
            Dim pm As String = e.Value.ToString
            Call ShowPerson(pm)
        End If
    End Sub

    ''' <summary>
    ''' Each key is tested on its own: F2 save, F3 delete, F4 clear, F5 preview, F6 design, F9 close
    ''' and F12 switch mode. The same map is repeated for the file and policy grids because
    ''' form-level KeyPreview is off while a grid has focus.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
    End Sub
    Private Sub GridViewFile_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridViewFile.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
    End Sub

    Private Sub GridViewPolicy_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridViewPolicy.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
    End Sub
End Class
