' Prints or designs a report for the current plan document and edits its three grids: plan items,
' persons and attached files. PrintData reads the header and detail rows for the number in
' TxtDocno through the OleDb, SQL Server or MySQL provider chosen by myDatabasetype. It passes
' them to a report template and then writes an access-log row inside a transaction. New item and
' file rows are numbered one past the current maximum and can be renumbered in sequence. mChkLoop
' is cleared while code fills grid cells so that GridViewPolicy_CellValueChanged does not start a
' second person lookup. KeyPreview is turned off while a grid has focus, and each grid's KeyDown
' handler then maps the function keys itself.
Imports System.Data
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient

Partial Public Class Frm_makplan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "P" opens the report for printing; F5 in any grid does the same.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' "D" opens the report designer instead; F6 in any grid does the same.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Takes "P" to show the report or any other value to open it in the designer. Permission is
    ''' checked first: the print flag for "P", the design flag otherwise, and a value of "N" ends
    ''' the call silently.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' ChkPolicy sets mChkPolicy, and when it is False the report is refused with a warning
        ' before any connection is opened.
        ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL, and the parameter syntax and
        ' adapter types below follow the same choice.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mDS As DataSet
        Dim mDS2 As DataSet
        Dim report As StiReport
        Dim mSql As String
        Dim mReportName As String
        Dim mParamName As String

        ' OleDb binds parameters by position through "?", so the name "@Docno" passed to
        ' AddWithValue only matters for the other two providers.
        If myDatabasetype = 0 Then
            mParamName = "?"
        Else
            mParamName = "@Docno"
        End If

        report = New StiReport

        ' The template file is expected in myReportPath under a fixed name.
        mReportName = myReportPath + "\Rep_makplan.mrt"

        mSql = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' myConn is shared form state, so any connection still open is closed before the
                ' connection string is reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Makplanhead " & _
            "where Docno=" & mParamName & " Order By Docno"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            ' Both queries filter on the raw TxtDocno text, so an unknown or blank number simply
            ' yields no rows.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            mDS = New DataSet
            myAdapter.Fill(mDS, "Makplanhead")


            mSql = "Select * From Makplandetail " & _
            "where Docno=" & mParamName & " Order By Docno"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            mDS2 = New DataSet
            ' The detail rows are filled into mDS next to Makplanhead, so the single RegData call
            ' below registers both tables with the report.
            myAdapter.Fill(mDS, "Makplandetail")

            ' Only printing needs a header row; the designer still opens when the document does
            ' not exist, so a template can be edited with empty data.
            If mChkprintdata = "P" Then
                If mDS.Tables("Makplanhead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            report.ScriptLanguage = StiReportLanguageType.Vb
            report.Load(mReportName)
            ' The template is compiled before Companyname and Printname are assigned, so both
            ' variables are set on the compiled report.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report.RegData(mDS)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If


            ' The log row is written only after the report call returns, and any exception before
            ' this point skips logging entirely.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            ' Printing is logged as "P" and designing as "S", with the form caption, form name and
            ' document number, through the writer that matches the provider.
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            ' Every failure (connection, query, template load or logging) ends here with mErrorMsg
            ' plus the exception text, and no transaction is committed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The cursor is reset and the connection closed on every path, including the early
            ' exit for a missing header.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Example: with Planitem values 1, 3 and 4 the loop finds 4 and the new row gets 5. Blank or
    ''' non-numeric cells count as 0 through Val, so the first row in an empty grid gets 1.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "Planitem")))))
        Next
        ' AddNewRow focuses the new row, which is why the following calls write into it through
        ' the focused-row setters.
        GridViewDetail.AddNewRow()
        ' The item number is one above the highest existing item number. Deleting rows leaves gaps,
        ' for example 1,3 after removing 2 of 1,2,3. BtmAdj restores 1,2.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Planitem"), CType(mMaxItem + 1, Object))
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Plandes"), CType("", Object))
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Renumbers by walking the focused row from the first to the last visible row, so the numbers
    ''' follow the grid's current display order, including any sorting the user applied.
    ''' </summary>
    Private Sub BtmAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmAdj.Click
        Dim i As Integer
        GridViewDetail.MoveFirst()
        For i = 1 To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Planitem"), CType(i, Object))
            GridViewDetail.MoveNext()
        Next
        ' Focus is returned to the first row once renumbering is finished.
        GridViewDetail.MoveFirst()
    End Sub

    ''' <summary>
    ''' mChkLoop is cleared so that filling the blank Personcode does not trigger a person lookup
    ''' from CellValueChanged.
    ''' </summary>
    Private Sub BtnAdditemperson_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdditemperson.Click
        mChkLoop = False
        GridViewPolicy.AddNewRow()
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), CType("", Object))
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), CType("", Object))
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemperson_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDeleteitemperson.Click
        GridViewPolicy.DeleteRow(GridViewPolicy.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Uses the same numbering rule as BtnAddItem_Click, applied to Makplanfileitem.
    ''' </summary>
    Private Sub BtnAdditemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemfile.Click
        mChkLoop = False
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewFile.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewFile.GetRowCellValue(i, "Makplanfileitem")))))
        Next
        GridViewFile.AddNewRow()
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfileitem"), CType(mMaxItem + 1, Object))
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfiledes"), CType("", Object))
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfilepath"), CType("", Object))
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDeleteitemfile.Click
        GridViewFile.DeleteRow(GridViewFile.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Renumbers the file rows 1 to RowCount in display order, as BtmAdj_Click does for plan items.
    ''' </summary>
    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemfile.Click
        Dim i As Integer
        GridViewFile.MoveFirst()
        For i = 1 To GridViewFile.RowCount
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfileitem"), CType(i, Object))
            GridViewFile.MoveNext()
        Next
        GridViewFile.MoveFirst()
    End Sub

    Private Sub BtnMakplanfilepath_ButtonClick(ByVal sender As Object, _
                                               ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
                                               Handles BtnMakplanfilepath.ButtonClick

        ' Any file type can be chosen, and only the path is stored; the file itself is not copied.
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = DialogResult.OK AndAlso OpenFileDialog.FileName.Length > 0 Then
            ' The full file name becomes the description only when the description is still empty,
            ' so a description the user typed is kept.
            If Len(GridViewFile.GetFocusedRowCellValue("Makplanfiledes")) = 0 Then
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfiledes"), OpenFileDialog.FileName)
            End If
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfilepath"), OpenFileDialog.FileName)
        End If
        ' KeyPreview is left off after the dialog closes, matching the state used while a grid has
        ' focus.
        Me.KeyPreview = False

    End Sub

    Private Sub BtnMakplanfiledes_ButtonClick(ByVal sender As Object, _
                                              ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
                                              Handles BtnMakplanfiledes.ButtonClick
        Try
            ' Len returns 0 for a missing cell value, so rows without a path do nothing.
            If Len(GridViewFile.GetFocusedRowCellValue("Makplanfilepath")) > 0 Then
                ' Process.Start opens the stored path with the program the operating system
                ' associates with it. Errors such as a missing file are reported with mWarningMsg4
                ' and are not raised further.
                Process.Start(GridViewFile.GetFocusedRowCellValue("Makplanfilepath"))
            End If
        Catch ex As Exception
            MessageBox.Show(mWarningMsg4 & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The lookup form is shown modally at a fixed position. The code it selects is read from the
    ''' shared myFormParameterStrA after the form closes, and blank text means nothing was chosen.
    ''' </summary>
    Private Sub BtnPerson_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles BtnPerson.ButtonClick
        Dim mSeekform As New Frm_seekpersoncode
        mSeekform.Location = New Point(129, 101)
        mSeekform.ShowDialog(Me)
        mSeekform.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPerson(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Looks up SeekCode in Personcode and copies the code and name into the focused row of
    ''' GridViewPolicy, using the provider chosen by myDatabasetype.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mReader2 As SqlClient.SqlDataReader
        Dim mReader3 As MySqlDataReader
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        ' Writing Personcode below raises CellValueChanged again. With mChkLoop False that handler
        ' returns at once instead of calling this method recursively.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If myDatabasetype = 0 Then
                mSql = "Select * From Personcode " & _
                "Where Personcode=?"
            Else
                mSql = "Select * From Personcode " & _
                "Where Personcode=@Personcode"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' AddWithValue adds the parameter to myCmd, which was created fresh for this call,
                ' so it holds only this one parameter.
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With


            ' Read is called before HasRows is checked. When no row matches, HasRows is False, the
            ' focused row keeps the code the user typed, and the name is left unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), mySqldr.Item("Personcode"))
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), mySqldr.Item("Personname"))
            End If
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' mChkLoop is restored on every path so that later user edits trigger lookups again.
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' While a grid has focus, the form stops receiving keys first, so each function key is handled
    ''' once by the grid's KeyDown handler.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewDetail.GotFocus
        KeyPreview = False
    End Sub

    ''' <summary>
    ''' Form-level key handling resumes when focus leaves the grid.
    ''' </summary>
    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewDetail.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewPolicy_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewPolicy.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewPolicy_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewPolicy.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewFile_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewFile.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewFile_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewFile.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Fires on every cell edit in GridViewPolicy. Code that fills cells clears mChkLoop first, so
    ''' only user edits get through.
    ''' </summary>
    Private Sub GridViewPolicy_CellValueChanged(ByVal sender As Object, _
                                                ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) _
                                                Handles GridViewPolicy.CellValueChanged

        If mChkLoop = False Then
            Exit Sub
        End If

        Dim mpersoncode As String
        ' The check compares the column's Name, not its FieldName, so it applies only to a column
        ' whose Name is Personcode. The typed code is then replaced by the database values, or
        ' left unchanged if no person matches.
        If e.Column.Name = "Personcode" Then
            mpersoncode = e.Value.ToString()
            ShowPerson(mpersoncode)
        End If

    End Sub

    ''' <summary>
    ''' F2 saves, F3 deletes, F4 clears, F5 prints, F6 designs, F9 closes the form and F12 changes
    ''' the caption through SwitchMode.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If

        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Maps the same function keys as GridViewDetail_KeyDown, because KeyPreview is off while this
    ''' grid has focus.
    ''' </summary>
    Private Sub GridViewFile_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridViewFile.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If

        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Maps the same function keys for the person grid, for the same reason as the other two grids.
    ''' </summary>
    Private Sub GridViewPolicy_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridViewPolicy.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If

        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

End Class
