' Maintains the Origin table as one editable list. On load it applies translated captions and
' messages, reads the current user's permissions for this form, then loads every Origin row into
' the grid. Saving replaces the whole table inside one transaction: it deletes all rows, then
' inserts each non-blank grid value. Deleting empties the table and reloads the grid. Printing and
' designing fill a dataset from the same table and pass it to a Stimulsoft report. Each database
' step first rebuilds the shared myConn, myCmd and myAdapter globals for the provider in
' myDatabasetype.
Imports Stimulsoft.Report
Public Class Frm_origin
#Region "Variable"
    ''' <summary>
    ''' Permission flags start as "Y", so every action stays allowed when no Permission row matches;
    ''' only an uppercased "N" loaded by CleckPermission blocks an action.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form title as it was after translation. ClearText passes this to SetMode instead
    ''' of the current title, which may already carry a mode set by SetMode or SwitchMode.
    ''' </summary>
    Private mFormtext As String = ""

    ''' <summary>
    ''' Default message texts for the dialogs. SetLanguage overwrites each one when the language
    ''' file has a matching MSG entry (ERR, ADD, EDT, DEL, WAN, DUP, NFD). mErrorMsg is always shown
    ''' as a prefix to the exception text.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
#End Region
#Region "Form"
    ''' <summary>
    ''' Keyboard shortcuts: Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab
    ''' ("+" is the SendKeys shift prefix). F2 saves, F3 deletes, F4 clears, F5 previews, F6 opens
    ''' the report designer, F9 closes, F12 toggles the mode in the title, and Ctrl+L opens the
    ''' language editor.
    ''' </summary>
    Private Sub Frm_origin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' Frm_language learns which form to edit through the shared myFormParameterStrA,
                ' so it must be set before the dialog is shown.
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character after KeyDown has already turned the key into a Tab, so the
    ''' focused control does not also act on Enter.
    ''' </summary>
    Private Sub Frm_origin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The language file is created and applied before mFormtext is read, so
    ''' the saved title is the translated one. Permissions are read before ClearText sets add mode
    ''' and loads the grid, and CheckFocusGrid runs last because it needs the loaded rows.
    ''' </summary>
    Private Sub Frm_origin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me,  Me.TabControl, Me.GridControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
        Call CheckFocusGrid()
    End Sub

    ''' <summary>
    ''' Places the cursor where the user can type. With rows present, it focuses the last row and
    ''' opens its editor. With an empty table, it adds a row with an empty Origin, adds a second new
    ''' row and deletes that focused one, leaving a blank row with its editor open.
    ''' </summary>
    Private Sub CheckFocusGrid()
        GridView.MoveFirst()
        If GridView.RowCount > 0 Then
            GridView.MoveLast()
            GridView.ShowEditor()
        Else
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Origin"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
        End If
    End Sub

    Public Sub SetLanguage()
        ' Reads Language\<form name>.ns under the startup folder, one comma-separated entry per
        ' line, and routes each entry by its first field to the matching ShowLang helper. When the
        ' file does not exist, the built-in texts and captions stay.
        Dim langFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(langFileName) = False Then
            Exit Sub
        End If

        Dim strline As String
        Dim itemArray() As String
        ' Open the language file. 
        Using streamreader As System.IO.StreamReader = System.IO.File.OpenText(langFileName)
            ' From the beginning to the end of the stream. 
            strline = streamreader.ReadLine()
            Do Until strline Is Nothing
                itemArray = Split(strline, ",")
                ' The first field names the kind of item. For example, a line starting "MSG,DEL"
                ' passes the whole split line to ShowLangMSG and stores the result in mDeleteMsg.
                Select Case Trim(itemArray(0))
                    Case "LAB", "BTN", "CKB", "TOT", "GRB", "TAB"
                        Call ShowLangText(Me, Me.TabControl, Me.ToolTip, itemArray)
                    Case "RBT"
                        Call ShowLangRadio(Me, Me.TabControl, itemArray)
                    Case "CMB"
                        Call ShowLangCombo(Me, Me.TabControl, itemArray)
                    Case "FRM"
                        Call ShowLangForm(Me, itemArray)
                    Case "TST", "TSP"
                        Call ShowLangToolStrip(Me, itemArray)
                    Case "MSG"
                        If itemArray(1) = "ADD" Then
                            mAddMsg = ShowLangMSG(itemArray(1), itemArray)
                        End If
                        If itemArray(1) = "EDT" Then
                            mEditMsg = ShowLangMSG(itemArray(1), itemArray)
                        End If
                        If itemArray(1) = "DEL" Then
                            mDeleteMsg = ShowLangMSG(itemArray(1), itemArray)
                        End If
                        If itemArray(1) = "WAN" Then
                            mWarningMsg = ShowLangMSG(itemArray(1), itemArray)
                        End If
                        If itemArray(1) = "DUP" Then
                            mDupMsg = ShowLangMSG(itemArray(1), itemArray)
                        End If
                        If itemArray(1) = "NFD" Then
                            mNotFoundMsg = ShowLangMSG(itemArray(1), itemArray)
                        End If
                        If itemArray(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(itemArray(1), itemArray)
                        End If
                    Case "GRD"
                        Call ShowLangGrid(Me, GridView, itemArray)
                End Select
                strline = streamreader.ReadLine
                ' Reading stops at end of file or at the first blank or space-only line, because
                ' Trim of Nothing gives an empty string. Any entries after a blank line are never
                ' applied.
                If Trim(strline).Length = 0 Then
                    Exit Do
                End If
            Loop
            streamreader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Looks up the Permission row for myUserCode and this form's name, then copies its six flags,
    ''' uppercased so "n" also blocks. Toolbar buttons are disabled for denied actions, and Save is
    ''' disabled only when both add and edit are denied. With no matching row the "Y" defaults stay;
    ''' an error is reported with mErrorMsg.
    ''' </summary>
    Private Sub CleckPermission()
        '----------------------------------------------------------------------------
        Select Case myDatabasetype
            Case DatabaseType.Access
                'Connect Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SQL
                'Connect SQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySql As String = ""
        Dim myForm As String = Me.Name
        Try
            '--------------------------------------------------------------------------
            'Check Condition
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Permission Where Personcode=@Personcode "
            mySql = mySql & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myForm)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is tested; HasRows reports whether the query returned
            ' any row, and only the first row's values are used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                '--------------
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                '---------------
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        '-----------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Reloads the grid from the database. It fills a fresh DataSet with every Origin row and binds
    ''' its "Origin" table as the grid's data source, which replaces any unsaved grid edits, then
    ''' moves to the first row.
    ''' </summary>
    Private Sub SetTemp()
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySql As String = ""
        Dim ds As DataSet
        Try
            '--------------------------------------------------------------------
            'Check Condition
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------
            mySql = "Select * From Origin"
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case DatabaseType.SQL
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case DatabaseType.MYSQL
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            '-------------------------------------------------------------------------
            ds = New DataSet
            myAdapter.Fill(ds, "Origin")
            Me.GridControl.DataSource = ds.Tables("Origin")
            GridView.MoveFirst()
            '-----------------------------------------------------------------
            myConn.Close()
            '-----------------------------------------------------------------
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' New rows start with an empty string in Origin. AddData skips rows whose trimmed value is
    ''' empty, so a row left unfilled is never inserted.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Origin"), "")
    End Sub

    ''' <summary>
    ''' Removes only the grid row; the table changes on the next save, which rewrites it from the
    ''' grid.
    ''' </summary>
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Save acts only when ChkMode reads add mode ("A") from the title. ClearText always sets add
    ''' mode; in any other mode this method does nothing.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole Origin table with the grid contents. It first checks add permission, a
    ''' non-empty grid and the user's confirmation. It then opens a ReadCommitted transaction,
    ''' deletes every existing row when the count is above zero, and inserts each row's Origin
    ''' value. A failure rolls back the transaction, so the table keeps its previous rows.
    ''' </summary>
    Private Sub AddData()
        Dim mySql As String = ""
        Dim myCount As Integer
        If mCanadd = "N" Then Exit Sub
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        mySql = ""
        Try
            '--------------------------------------------------------------------
            'Check Condition
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------
            'Add Data
            'Begin Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '----------------------------------------------------------------
            'Check Error Tabel
            mySql = "Select Count(*) As mCount From  Origin"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            '----------------------------------------------------------------
            'Save Item
            myCount = 0
            ' Count(*) yields one row. A missing row or a DBNull count is treated as zero, and a
            ' zero count skips the Delete.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("mCount")) = False Then
                    myCount = mySqldr.Item("mCount")
                Else
                    myCount = 0
                End If
            Else
                myCount = 0
            End If
            mySqldr.Close()
            If myCount > 0 Then
                mySql = "Delete From Origin"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            ' The loop walks rows by moving focus rather than by index: MoveFirst, then MoveNext
            ' each pass, always reading the focused row. For example, rows "A", " ", "B" insert A
            ' and B and skip the blank one, since Trim(" ") has length 0.
            GridView.MoveFirst()
            For mRow As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Origin")).Length > 0 Then
                    mySql = "Insert Into Origin(Origin)"
                    mySql = mySql & " Values (@Origin) "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        ' Parameters are cleared on each pass because the same myCmd is reused for
                        ' every insert.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Origin", GridView.GetFocusedRowCellValue("Origin"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            '----------------------------------------------------------------------------
            'Commit Transaction
            myTr.Commit()
            ' After the commit, focus returns to the first row. The grid is not reloaded, so it
            ' still holds the rows as they were typed, including blank ones.
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' Empties the Origin table regardless of which grid row is focused, after a delete permission
    ''' check and a confirmation. It counts rows first inside a transaction; a count of zero shows
    ''' the not-found message and stops. After the commit, ClearText resets add mode and reloads the
    ''' now empty grid.
    ''' </summary>
    Private Sub DeleteData()
        Dim mySql As String = ""
        Dim myCount As Integer
        If mCandelete = "N" Then
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        mySql = ""
        Try
            '--------------------------------------------------------------------
            'Check Condition
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------
            'Begin Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '----------------------------------------------------------------
            'Check Error Tabel
            mySql = "Select Count(*) As mCount From  Origin"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            '----------------------------------------------------------------
            myCount = 0
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("mCount")) = False Then
                    myCount = mySqldr.Item("mCount")
                Else
                    myCount = 0
                End If
            Else
                myCount = 0
            End If
            mySqldr.Close()
            If myCount = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            mySql = "Delete From Origin"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            '----------------------------------------------------------------------------
            'Commit Transaction
            myTr.Commit()
            myConn.Close()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the title to add mode from the saved translated title and reloads the grid from the
    ''' database, discarding unsaved grid edits.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        Call SetTemp()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    ''' <summary>
    ''' "P" checks print permission and later opens the preview; any other value checks design
    ''' permission and opens the report designer. Both paths load every Origin row into a DataSet
    ''' and stop with the not-found message when it is empty. Otherwise they load Rep_origin.mrt
    ''' from myReportPath.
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
        '----------------------------------------------------------------------------
        Select Case myDatabasetype
            Case DatabaseType.Access
                'Connect Access
                myConn = New OleDb.OleDbConnection
            Case DatabaseType.SQL
                'Connect SQL
                myConn = New SqlClient.SqlConnection
            Case DatabaseType.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim rp2 As New StiReport
        Dim rpPath As String = myReportPath & "\Rep_origin.mrt"
        Dim mySql As String = ""

        '------------------------------------------------------------------------
        Dim ds As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor
            '--------------------------------------------------------------------
            'Check Condition
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------
            mySql = "Select * From Origin"
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case DatabaseType.SQL
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case DatabaseType.MYSQL
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            '-------------------------------------------------------------------------
            ds = New DataSet
            myAdapter.Fill(ds, "Origin")
            If ds.Tables("Origin").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' The report is compiled from VB script, and the Companyname and Printname variables
            ' are set on the compiled report. It then receives the DataSet, whose table is named
            ' "Origin" to match the Fill call above.
            With rp2
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(rpPath)
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                .RegData(ds)
                If mChkprintdata = "P" Then
                    .Show()
                Else
                    .Design()
                End If
            End With

            myConn.Close()
            '-----------------------------------------------------------------
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The normal cursor is restored and the connection closed whether the report opened,
            ' the table was empty or an error occurred.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
        '-----------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Same path as F6: opens the designer only when design is permitted.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' Same as F9: closes the form without saving pending grid edits.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region

End Class
