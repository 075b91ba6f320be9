Imports Stimulsoft.Report

''' <summary>One-column list of occupations (table Occupation), written after Frm_hobby: F2 replaces the
''' whole table with the grid's non-blank rows, F3 empties it.</summary>
Public Class Frm_occupation
    ''' <summary>
    ''' Each permission flag starts at "Y". CleckPermission overwrites the flags only when a
    ''' Permission row exists for this user and form. Every check compares against "N", so any other
    ''' stored value grants the right.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' These dialog texts are the built-in defaults. SetLanguage replaces each one that has a
    ''' matching MSG line in the form's language file.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab. Each of these returns at once, so the
    ''' function-key tests below are skipped for them. Ctrl+L opens Frm_language with this form's
    ''' name passed in myFormParameterStrA, except when myVersion is "SS".
    ''' </summary>
    Private Sub Frm_occupation_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}") : Exit Sub
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
        ' "And" binds after "=", so this tests e.Control combined with whether the key is L.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myForm As New Frm_language
                myForm.Location = New Point(129, 101)
                myForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character itself, since KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_occupation_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Order matters here. SetLanguage runs before mFormtext copies Text, so the caption that
    ''' SetMode later decorates is the translated one. The permission flags are read before
    ''' ClearText loads the grid and CheckFocusGrid places the editor.
    ''' </summary>
    Private Sub Frm_occupation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Text
        CleckPermission()
        ClearText()
        CheckFocusGrid()
    End Sub

    ''' <summary>Opens the editor on the last row, or on a new blank row when the list is empty.</summary>
    Private Sub CheckFocusGrid()
        ' With rows, focus ends on the last row. With none, a row is added and its Occupation cell
        ' set to "", so the cell holds an empty string rather than no value.
        GridView.MoveFirst()
        If GridView.RowCount > 0 Then
            GridView.MoveLast()
        Else
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Occupation"), "")
        End If
        GridView.ShowEditor()
    End Sub

    Public Sub SetLanguage()
        ' The language file is <startup path>\Language\<form name>.ns; without it the built-in
        ' texts stay. Each line is split on commas and dispatched by its first field, and MSG
        ' lines choose a message by their second field.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFilename) Then Exit Sub
        Dim mVar() As String
        Dim mTrimstr As String
        Using mReader As IO.StreamReader = IO.File.OpenText(mFilename)
            Dim mTextline As String = mReader.ReadLine()
            Do While Not mTextline Is Nothing
                mVar = Split(mTextline, ",")
                mTrimstr = Trim$(mVar(0))
                If mTrimstr = "LAB" Or mTrimstr = "BTN" Or mTrimstr = "CKB" Or mTrimstr = "TOT" Or mTrimstr = "GRB" Or mTrimstr = "TAB" Then ShowLangText(Me, TabControl, ToolTip, mVar)
                If mTrimstr = "FRM" Then ShowLangForm(Me, mVar)
                If mTrimstr = "TST" Or mTrimstr = "TSP" Then ShowLangToolStrip(Me, mVar)
                If mTrimstr = "MSG" Then
                    If mVar(1) = "ADD" Then mAddMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "EDT" Then mEditMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "WAN" Then mWarningMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "DUP" Then mDupMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "ERR" Then mErrorMsg = ShowLangMSG(mVar(1), mVar)
                End If
                If mTrimstr = "GRD" Then ShowLangGrid(Me, GridView, mVar)
                mTextline = mReader.ReadLine()
                ' Reading stops at end of file or at the first blank line. Trim$ turns the Nothing
                ' returned at end of file into "", so both cases exit here.
                If Trim$(mTextline).Length = 0 Then Exit Do
            Loop
        End Using
    End Sub

    ''' <summary>Makes and opens the shared connection and command for the database type.</summary>
    Private Sub OpenConn()
        ' myConn and myCmd are shared by every method in this form. myDatabasetype picks the
        ' provider: 0 OleDb, 1 SQL Server, 2 MySQL. Any other value creates nothing and leaves
        ' myConn and myCmd as they were.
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
        myConn.ConnectionString = myStrConn
        myConn.Open()
        myCmd.CommandType = CommandType.Text
        myCmd.Connection = myConn
    End Sub

    ''' <summary>Fills a data set with the whole Occupation table.</summary>
    Private Function ReadTable() As DataSet
        ' Call OpenConn first, because this reuses myCmd and its open connection. Fill loads every
        ' row into a table named "Occupation", which ClearText and PrintData look up by that name.
        Select Case myDatabasetype
            Case 0
                myAdapter = New OleDb.OleDbDataAdapter
            Case 1
                myAdapter = New SqlClient.SqlDataAdapter
            Case 2
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
        End Select
        myCmd.CommandText = "Select * From Occupation"
        myAdapter.SelectCommand = myCmd
        ReadTable = New DataSet
        myAdapter.Fill(ReadTable, "Occupation")
    End Function

    ''' <summary>
    ''' Reads this user's Permission row for this form's name; with no row all flags stay "Y". Save
    ''' is disabled only when both add and edit are "N", the same test SaveData makes. Clearing the
    ''' parameters keeps them off later commands on the shared myCmd. Finally closes the connection
    ''' on both the success and error paths.
    ''' </summary>
    Private Sub CleckPermission()
        Try
            OpenConn()
            With myCmd
                .CommandText = "Select * From Permission Where Personcode=@Personcode And Formname=@Formname"
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
                mySqldr = .ExecuteReader
            End With
            If mySqldr.Read() Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The new row's Occupation cell is set to "" so the Trim in AddData always sees a string.
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Occupation"), "")
    End Sub

    ''' <summary>
    ''' Removes the row from the grid only. The table changes at the next save, which rewrites it
    ''' from the grid.
    ''' </summary>
    Private Sub BtnRemoveItem_Click(sender As Object, e As EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Saving happens only when ChkMode reports "A"; in any other mode this does nothing.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Text) = "A" Then AddData()
    End Sub

    ''' <summary>
    ''' Saving replaces the whole table. Every stored row is deleted, then each grid row with
    ''' non-blank text is inserted, all in one ReadCommitted transaction, so a failure rolls back
    ''' and the old list remains. An empty grid is refused with mWarningMsg. A grid holding only
    ''' blank rows passes that check and leaves the table empty.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Transaction = myTr
            myCmd.CommandText = "Delete From Occupation"
            myCmd.ExecuteNonQuery()
            ' Rows are walked by moving the focus, because values are read with
            ' GetFocusedRowCellValue; each of the RowCount passes ends with MoveNext. For example,
            ' a grid of "Farmer", "  ", "Teacher" inserts two rows and skips the blank middle row.
            ' Only the test trims: the inserted value is the cell text as it stands.
            GridView.MoveFirst()
            For i As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Occupation")).Length > 0 Then
                    With myCmd
                        .CommandText = "Insert Into Occupation(Occupation) Values (@Occupation)"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Occupation", GridView.GetFocusedRowCellValue("Occupation"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            myTr.Commit()
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' Rollback sits in its own Try so an error from it is swallowed and the Finally
                ' still closes the connection.
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(sender As Object, e As EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>Empties the whole table; an empty table gives mNotFoundMsg.</summary>
    Private Sub DeleteData()
        ' Deletes every row whatever the grid shows. A count of 0 means the table was already
        ' empty. In that case the message is shown and Exit Sub leaves without committing; the
        ' Finally still closes the connection. After a commit, ClearText reloads the now empty
        ' grid.
        If mCandelete = "N" Then Exit Sub
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Transaction = myTr
            myCmd.CommandText = "Delete From Occupation"
            If myCmd.ExecuteNonQuery() = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myTr.Commit()
            myConn.Close()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>Add mode, and the grid reloaded from the table.</summary>
    Private Sub ClearText()
        ' Puts the caption back in Add mode, then reloads the grid from the database, discarding
        ' any unsaved grid edits.
        Text = SetMode(mFormtext, "Add")
        Try
            OpenConn()
            GridControl.DataSource = ReadTable().Tables("Occupation")
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>"P" previews, any other value opens the designer; both refused when the table is empty.</summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" is checked against Canprint; any other value is checked against Candesign.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Dim mReport As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            OpenConn()
            Dim ds As DataSet = ReadTable()
            ' Exit Sub here still passes through the Finally, which resets the cursor and closes
            ' the connection.
            If ds.Tables("Occupation").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The report definition Rep_occupation.mrt is loaded from myReportPath and compiled as
            ' VB. The company name and user name are then set on it by name, and the whole data
            ' set is registered before showing or designing.
            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(myReportPath & "\Rep_occupation.mrt")
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(ds)
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
