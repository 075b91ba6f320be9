' Maintains the Department table as a single editable grid column, with per-user permission
' checks, a translatable interface, audit logging and a printable report. On load the form applies
' its language file, captures its title, reads the user's Permission row to disable toolbar
' buttons, then reloads the grid and marks the title as Add or Edit mode depending on whether the
' table has rows. Saving always works on the whole table: Add mode inserts every non-blank grid
' row only while the table is still empty, and Edit mode deletes all rows and reinserts the grid
' in one transaction. Each database method builds a new provider-specific connection chosen by
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) into the shared myConn, myCmd and myTr variables,
' so each call replaces whatever the previous one left there.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Public Class Frm_department
    ''' <summary>
    ''' Permission flags default to "Y", so if the user has no Permission row for this form every
    ''' action stays allowed; CleckPermission overwrites them with upper-cased column values, and
    ''' only an exact "N" blocks an action.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Base window title captured after the language file is applied; SetMode builds the displayed
    ''' title from it, and the same value is passed to every SaveLog call.
    ''' </summary>
    Private mFormtext As String = ""
    ''' <summary>
    ''' Lowered while the grid's rows are being reloaded, added or removed, and raised again
    ''' afterwards (SetTemp raises it in Finally, so even a failed load leaves it True).
    ''' </summary>
    Private mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one when the language file has an MSG line
    ''' with the matching key (ERR, ADD, EDT, DEL, WAN, NFD, DUP).
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' The order matters: the language file must be applied before mFormtext is read so the
    ''' translated title becomes the base, and before CleckPermission so its error message uses the
    ''' translated text; ClearText must load the grid before CheckFocusGrid looks at its row count.
    ''' </summary>
    Private Sub Frm_department_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
        CheckFocusGrid()
    End Sub

    ''' <summary>
    ''' Puts the cursor in a usable grid cell after load: with data, focus goes to the last row and
    ''' opens its editor; with an empty table, the same add/blank/add/delete sequence as BtnAddItem
    ''' is run so a blank row is ready to type into.
    ''' </summary>
    Private Sub CheckFocusGrid()

        GridView.MoveFirst()
        If GridView.RowCount > 0 Then
            GridView.MoveLast()
            GridView.ShowEditor()

        Else
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Department"), "")

            ' The second AddNewRow moves focus to another new row, and that focused row is the one
            ' DeleteRow removes, leaving the first row with its blank Department value.
            GridView.AddNewRow()

            GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
        End If

    End Sub

    ''' <summary>
    ''' Form-level shortcuts only arrive here while KeyPreview is True, which the GridView focus
    ''' handlers switch off during grid editing so Enter and arrow keys stay with the grid.
    ''' </summary>
    Private Sub Frm_department_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move to the next control and Up to the previous one by sending Tab or
        ' Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim objfrm As New Frm_language
                objfrm.Location = New Point(129, 101)
                objfrm.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the Enter character handled so that, after KeyDown has turned Enter into Tab, the
    ''' character itself is not passed on to the focused control.
    ''' </summary>
    Private Sub Frm_department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then

            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads StartupPath\Language\&lt;form name&gt;.ns if it exists; each line is split on commas,
    ''' the first field selects which helper applies it, and for MSG lines the second field names
    ''' which message string to replace.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFindFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFindFile) Then
            Exit Sub

        End If

        Dim StrLine As String
        Dim tm() As String
        Dim mType As String
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(mFindFile)
            StrLine = objReader.ReadLine
            Do Until StrLine Is Nothing
                tm = Split(StrLine, ",")
                mType = Trim(tm(0))
                ' Several control type codes share one helper; a line whose code matches none of
                ' these checks is ignored.
                If mType = "LAB" Or mType = "BTN" Or mType = "CKB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, tm)
                End If
                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, tm)
                End If
                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, tm)
                End If
                If mType = "FRM" Then
                    ShowLangForm(Me, tm)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, tm)
                End If
                If mType = "MSG" Then
                    If tm(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(tm(1), tm)
                    End If
                    If tm(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(tm(1), tm)
                    End If
                    If tm(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(tm(1), tm)
                    End If
                    If tm(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(tm(1), tm)
                    End If
                    If tm(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(tm(1), tm)
                    End If
                    If tm(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(tm(1), tm)
                    End If
                    If tm(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(tm(1), tm)
                    End If
                End If

                StrLine = objReader.ReadLine
                ' Reading stops at the first blank line as well as at end of file: at end ReadLine
                ' returns Nothing, and VB's Trim turns Nothing into an empty string, so the length
                ' test ends the loop without an exception.
                If Trim(StrLine).Length = 0 Then Exit Do

            Loop
            objReader.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Loads the current user's rights for this form and disables the toolbar buttons they forbid;
    ''' a database error leaves the default "Y" values in place after showing the message.
    ''' </summary>
    Private Sub CleckPermission()
        ' A myDatabasetype outside 0 to 2 creates nothing, leaving myConn and myCmd as the
        ' previous code set them.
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
        Dim mSql As String = ""
        Dim mForm As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mPersonParam As String = "@Personcode"
            Dim mFormParam As String = "@Formname"
            ' OleDb takes positional "?" placeholders and ignores parameter names, so the values
            ' must be added in the same order as they appear in the SQL: person code first, then
            ' form name.
            If myDatabasetype = 0 Then
                mPersonParam = "?"
                mFormParam = "?"
            End If
            mSql = "Select * From Permission Where Personcode=" & _
                                        mPersonParam & " "
            mSql = mSql & "And Formname=" & mFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' always gets a value.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mForm)

                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' Only the first matching row is read; HasRows is True when the query returned at
            ' least one row, otherwise the defaults stay.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both add and edit are forbidden, because SaveData may
                ' route to either one.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the whole Department table into a new DataSet and binds the grid to it, discarding
    ''' any unsaved grid edits.
    ''' </summary>
    Private Sub SetTemp()
        Dim mSql As String = ""
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Department"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            Dim myTable As New DataSet()
            ' Fill runs on the connection opened above; the table name "Department" is what the
            ' grid binding below looks up.
            myAdapter.Fill(myTable, "Department")
            GridControl.DataSource = myTable.Tables("Department")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a blank row to the grid only; nothing reaches the database until SaveData runs.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Department"), "")
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Removes the focused row from the grid only; the database changes on the next save, when Edit
    ''' mode rewrites the table from the grid.
    ''' </summary>
    Private Sub BtnRemoveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemoveItem.Click
        mChkLoop = False
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Turning KeyPreview off while the grid has focus keeps the form's KeyDown handler from
    ''' turning Enter and arrows into Tab presses inside the grid; LostFocus turns it back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' ChkMode reads the mode from the window title that ClearText or AddData set with SetMode; "A"
    ''' goes to AddData and any other result goes to EditData.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts the grid rows only when the Department table has no rows at all, so it is meant for
    ''' the first entry after ClearText has set Add mode.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        GridView.MoveFirst()
        ' MoveFirst runs before the count check so the insert loop below starts from the top row.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mAddMsg, _
                           "Message", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The check, all inserts and the log entry share this ReadCommitted transaction, so
            ' they commit together or are rolled back together in the Catch.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select * From  Department"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Any existing row ends the method with no message and nothing inserted; the
            ' transaction is never committed, and the connection is closed.
            If mySqldr.HasRows = True Then
                mySqldr.Close()
                myConn.Close()

                Exit Sub
            Else
                mySqldr.Close()

            End If
            Dim mInserted As Boolean = False
            Dim mParamName As String = "@Department"
            If myDatabasetype = 0 Then mParamName = "?"
            GridView.MoveFirst()
            ' The loop walks the grid by focus: it reads the focused row, then MoveNext, RowCount
            ' times starting from MoveFirst. Rows whose Department is empty or only spaces are
            ' skipped; for example, rows "Sales", " " and "HR" insert two records.
            For k = 0 To GridView.RowCount - 1

                If Trim(GridView.GetFocusedRowCellValue("Department")).Length > 0 Then
                    mSql = "Insert Into Department(Department)"
                    mSql = mSql & " Values (" & mParamName & ") "

                    mInserted = True
                    ' Held as Object so the same late-bound calls work on the OleDb, SqlClient or
                    ' MySQL command chosen above.
                    Dim mCmd As Object = myCmd
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Department", GridView.GetFocusedRowCellValue("Department"))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' The log write gets the open transaction and runs before Commit; the action code "A"
            ' marks an add.
            Select Case myDatabasetype
                Case 0

                    SaveLogAccess(Me.Text, Me.Name, mFormtext, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, mFormtext, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, mFormtext, "A", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' When myClearText is "Y" the grid is reloaded from the database; otherwise the title
            ' is switched to Edit mode after any row was inserted, so the next save goes to
            ' EditData.
            If myClearText = "Y" Then
                ClearText()
            ElseIf mInserted Then
                Me.Text = SetMode(mFormtext, "Edit")
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try so a failure there does not hide the message
            ' already shown; the Finally still closes the connection.
            Try
                myTr.Rollback()
            Catch ex1 As Exception

            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the whole Department table with the current grid contents: it requires the table to
    ''' have at least one row, deletes every row, then inserts each non-blank grid row, all inside
    ''' one transaction.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        GridView.MoveFirst()
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, _
                           "Message", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Department"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With an empty table the edit is refused with the not-found message; that state
            ' belongs to Add mode.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            ' There is no WHERE clause, so every department row is removed before the reinsert; if
            ' any later step throws, the Catch rolls back and the previous rows remain. For
            ' example, a table holding "Sales" and "IT" with grid rows "Sales", "HR" ends up
            ' holding "Sales" and "HR".
            mSql = "Delete From Department "
            Dim mCmd1 As Object = myCmd
            With mCmd1
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' "?" for OleDb and "@Department" for the named-parameter providers; the parameter is
            ' added under the name "@Department" in both cases.
            Dim mParamName As String = "@Department"
            If myDatabasetype = 0 Then mParamName = "?"
            GridView.MoveFirst()
            For k = 0 To GridView.RowCount - 1

                If Trim(GridView.GetFocusedRowCellValue("Department")).Length > 0 Then
                    mSql = "Insert Into Department(Department)"
                    mSql = mSql & " Values (" & mParamName & ") "

                    Dim mCmd As Object = myCmd
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Department", GridView.GetFocusedRowCellValue("Department"))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            Select Case myDatabasetype
                Case 0

                    SaveLogAccess(Me.Text, Me.Name, mFormtext, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, mFormtext, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, mFormtext, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' Unlike AddData, the title is left in Edit mode when the grid is not cleared.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch ex1 As Exception

            End Try
        Finally
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes every row in the Department table, not only the focused grid row, after the user
    ''' confirms; an empty table gets the not-found message instead.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        Dim mRow As Integer = 0
        GridView.MoveFirst()
        ' The row count checked here is the grid's, while the not-found check below uses the
        ' database table, so both must hold rows for the delete to run.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, _
                           "Message", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Department "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If
            ' Same unfiltered DELETE as in EditData; the log entry with code "D" shares the
            ' transaction, so the delete and its log are committed together.
            mSql = "Delete From Department"
            Dim mCmd As Object = myCmd
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            Select Case myDatabasetype
                Case 0

                    SaveLogAccess(Me.Text, Me.Name, mFormtext, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, mFormtext, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, mFormtext, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()

            ' ClearText reloads the now empty table, which switches the title to Add mode.
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch ex1 As Exception

            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Reloads the grid from the database and sets the title mode from the row count: no rows means
    ''' Add, any rows means Edit, which decides where the next SaveData call goes.
    ''' </summary>
    Private Sub ClearText()
        SetTemp()
        GridView.MoveFirst()
        If GridView.RowCount = 0 Then
            Me.Text = SetMode(mFormtext, "Add")
        Else
            Me.Text = SetMode(mFormtext, "Edit")
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the report designer; each path is blocked
    ''' by its own permission flag (Canprint or Candesign).
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myRep As New Stimulsoft.Report.StiReport
        Dim mySql As String
        ' The report template is loaded from myReportPath; the report is filled with a fresh copy
        ' of the Department table, not with the grid's unsaved contents.
        Dim mPath As String = myReportPath & "\Rep_department.mrt"
        mySql = ""

        Try

            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Department"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            Dim myTable As New DataSet()
            myAdapter.Fill(myTable, "Department")
            ' The empty-table check applies only to printing, so the designer can still be opened
            ' when the table has no rows.
            If mChkprintdata = "P" Then
                If myTable.Tables("Department").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            myRep.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myRep.Load(mPath)
            ' Compile runs before the variables are assigned, and Companyname and Printname are
            ' then set on the compiled report from the shared company and user names.
            myRep.Compile()
            myRep("Companyname") = myCompanyName
            myRep("Printname") = myUserName
            myRep.RegData(myTable)
            If mChkprintdata = "P" Then
                myRep.Show()
            Else
                myRep.Design() '----- แสดงหน้าออกแบบ ---------
            End If
            ' The log transaction is started only after the preview or designer call returns; the
            ' action code is "P" for print and "S" for design.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, mFormtext, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, mFormtext, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, mFormtext, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, mFormtext, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, mFormtext, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, mFormtext, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            ' No rollback is attempted here, unlike the save and delete methods; the Finally
            ' restores the cursor and closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try


    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
