' A maintenance form for the Province table: it loads every province name into a grid, lets the
' user edit the list, and saves it by replacing the whole table with the grid's non-blank rows. It
' can also empty the table or print or design a report from it. Load applies language text, reads
' this user's permissions, then fills the grid through ClearText and SetTemp. Every database
' action builds a fresh provider-specific connection in the shared myConn/myCmd variables from
' myDatabasetype, where 0 means OleDb, 1 means SqlClient and 2 means MySQL. Each action opens that
' connection and closes it again before it returns.
Imports MySql.Data.MySqlClient

Public Class Frm_province
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed unless CleckPermission finds
    ''' a Permission row that sets a flag to "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    ''' <summary>
    ''' Holds the form title after the language file has been applied; ClearText builds the
    ''' mode-tagged title from it.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one that has a matching MSG entry in the
    ''' form's language file.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Keyboard shortcuts for the form's actions; the three navigation keys exit at once so they
    ''' never fall through to the function-key checks.
    ''' </summary>
    Private Sub Frm_province_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter and Down both move to the next control by sending Tab, and Up sends Shift+Tab
            ' to move back.
            SendKeys.SendWait("{Tab}") : Exit Sub
        End If

        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}") : Exit Sub
        End If

        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}") : Exit Sub
        End If

        If e.KeyCode = Keys.F2 Then SaveData()

        If e.KeyCode = Keys.F3 Then DeleteData()

        If e.KeyCode = Keys.F4 Then ClearText()

        If e.KeyCode = Keys.F5 Then PrintData("P")

        If e.KeyCode = Keys.F6 Then PrintData("D")

        If e.KeyCode = Keys.F9 Then Me.Close()

        ' F12 replaces the title with whatever SwitchMode returns; SaveData only saves while
        ' ChkMode reads "A" from that title.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)

        ' The comparison binds before And, so this is Ctrl held together with L; the language
        ' editor is skipped when myVersion is "SS" and gets this form's name through
        ' myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_province_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it does nothing further after KeyDown has
        ' already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Order matters: language text is applied before the title is captured in mFormtext, and
    ''' permissions are read before ClearText loads the grid.
    ''' </summary>
    Private Sub Frm_province_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Me.Text

        CleckPermission()
        ClearText()
        CheckFocusGrid()

    End Sub

    ''' <summary>
    ''' Puts the grid ready for typing: with data it opens the editor on the last row, and with an
    ''' empty table it first adds a row with a blank Province.
    ''' </summary>
    Private Sub CheckFocusGrid()
        GridView.MoveFirst()
        If GridView.RowCount > 0 Then
            GridView.MoveLast()
            GridView.ShowEditor()
        Else
            ' On an empty table a blank row is added, then a second new row is added and deleted
            ' at once, and the editor is opened after that.
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Province"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
        End If
    End Sub

    ''' <summary>
    ''' Reads the comma-separated file Language\&lt;form name&gt;.ns beside the program, and each
    ''' line's first field selects which helper applies it; without the file the built-in texts
    ''' stay.
    ''' </summary>
    Public Sub SetLanguage()
        Dim str As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(str) Then
            Exit Sub
        End If
        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(str)
        Try
            Dim sline As String
            Dim sb As String
            sline = sr.ReadLine()
            Do Until sline Is Nothing
                ' Field 0 is the entry type such as LAB, MSG or GRD, and the remaining fields are
                ' passed unchanged to the helper for that type.
                Dim word() As String = Split(sline, ",")
                sb = Trim(word(0))

                ''Show Language Text
                If sb = "LAB" Or _
                       sb = "BTN" Or _
                       sb = "CKB" Or _
                       sb = "TOT" Or _
                       sb = "GRB" Or _
                       sb = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, word)
                End If

                ''Show Language Radio
                If sb = "RBT" Then ShowLangRadio(Me, TabControl, word)

                ''Show Language Combo
                If sb = "CMB" Then ShowLangCombo(Me, TabControl, word)

                ''Show Form text
                If sb = "FRM" Then ShowLangForm(Me, word)

                ''Show ToolStrip Text
                If sb = "TST" Or sb = "TSP" Then ShowLangToolStrip(Me, word)

                ''Message
                If sb = "MSG" Then
                    ' For MSG lines, field 1 is a code that selects which message variable
                    ' receives the text ShowLangMSG returns.
                    If word(1) = "ADD" Then mAddMsg = ShowLangMSG(word(1), word)
                    If word(1) = "EDT" Then mEditMsg = ShowLangMSG(word(1), word)
                    If word(1) = "DEL" Then mDeleteMsg = ShowLangMSG(word(1), word)
                    If word(1) = "WAN" Then mWarningMsg = ShowLangMSG(word(1), word)
                    If word(1) = "DUP" Then mDupMsg = ShowLangMSG(word(1), word)
                    If word(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(word(1), word)
                    If word(1) = "ERR" Then mErrorMsg = ShowLangMSG(word(1), word)
                End If

                ''Show Grid
                If sb = "GRD" Then ShowLangGrid(Me, GridView, word)

                sline = sr.ReadLine()
                ' Reading stops at the end of the file and also at the first blank or
                ' whitespace-only line, so entries after a blank line are ignored.
                If Trim(sline).Length = 0 Then Exit Do
            Loop
            sr.Close()
        Finally
            If Not sr Is Nothing Then
                CType(sr, IDisposable).Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the Permission row for myUserCode and this form's name, copies its six upper-cased
    ''' flags into the m-flags, and disables the matching toolbar buttons.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mStr As String = ""
        Dim mFormname As String
        mFormname = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb takes only positional "?" markers, so the values are added in the same order
            ' as the markers appear: Personcode first, then Formname.
            mStr = "Select * From Permission Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " "
            mStr &= "And Formname=" & If(myDatabasetype = 0, "?", "@Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read; with no row the flags keep their "Y" defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both add and edit are denied, matching the check at
                ' the top of SaveData.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False

                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid with every column of every Province row, using an adapter of the same
    ''' provider as the connection.
    ''' </summary>
    Private Sub SetTemp()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = "Select * From Province"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mStr, CType(myConn, OleDb.OleDbConnection))

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mStr, CType(myConn, SqlClient.SqlConnection))

                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mStr, CType(myConn, MySqlConnection))
            End Select

            Dim dts As New DataSet
            myAdapter.Fill(dts, "Province")
            ' The grid is bound to the filled DataTable, so rows added or deleted in the grid only
            ' change that table until AddData writes it back.
            GridControl.DataSource = dts.Tables("Province")

            GridView.MoveFirst()
            GridView.Focus()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Adds a grid row whose Province starts as an empty string rather than null.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Province"), "")
    End Sub

    ''' <summary>
    ''' Removes only the focused grid row; the database changes only when the list is saved.
    ''' </summary>
    Private Sub BtnRemoveItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' Only the add mode "A" leads to a write; in any other mode this does nothing.
        If ChkMode(Me.Text) = "A" Then AddData()
    End Sub

    ''' <summary>
    ''' Saves the grid by replacing the whole Province table inside one transaction: it counts the
    ''' rows, deletes all of them if any exist, then inserts one row for each non-blank grid row.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' An empty grid stops here with the warning, so the delete below never runs without rows
        ' to insert after it.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The delete and the inserts share this transaction, so if any insert fails the
            ' rollback restores the old rows.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mStr = "Select Count(*) As mCount From  Province"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            Dim mCount As Integer = 0
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then
                    mCount = CInt(mySqldr.Item("mCount"))
                Else
                    mCount = 0
                End If
            Else
                mCount = 0
            End If
            mySqldr.Close()
            ' Example: a table of 77 rows is fully deleted, and if the grid holds 78 rows with 2
            ' blank, 76 rows are inserted.
            If mCount > 0 Then
                mStr = "Delete From Province"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            ' Rows are walked by moving the grid focus from the first row, reading each value
            ' through the focused row, so after the loop focus sits on the last row.
            GridView.MoveFirst()
            For i As Integer = 0 To GridView.RowCount - 1
                ' Rows whose Province is empty or only spaces are skipped, so blank rows added
                ' with BtnAddItem are never written.
                If Trim(GridView.GetFocusedRowCellValue("Province")).Length > 0 Then
                    mStr = "Insert Into Province(Province)"
                    mStr &= " Values (" & If(myDatabasetype = 0, "?", "@Province") & ") "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Province", GridView.GetFocusedRowCellValue("Province"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' Committed only after every insert succeeds; any exception goes to the catch block,
            ' which tries a rollback and ignores a failure of that rollback.
            myTr.Commit()

            GridView.MoveFirst()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                         MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try : myTr.Rollback() : Catch : End Try
        Finally
            myConn.Close()

        End Try

    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Empties the whole Province table after a confirmation, not just the focused row, and then
    ''' reloads the grid.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If MessageBox.Show(mDeleteMsg, "Message", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStr = "Select Count(*) As mCount From  Province"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            Dim mCount As Integer = 0
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then
                    mCount = CInt(mySqldr.Item("mCount"))
                Else
                    mCount = 0
                End If
            Else
                mCount = 0
            End If
            mySqldr.Close()
            ' With no rows there is nothing to delete, so the not-found message is shown and no
            ' delete is run.
            If mCount = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", _
                  MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            mStr = "Delete From Province"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' Reloads the grid, which is now empty, and resets the title to add mode.
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try : myTr.Rollback() : Catch : End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' Resets the title to add mode from the saved title, then reloads the grid from the
        ' database, dropping any unsaved grid edits.
        Me.Text = SetMode(mFormtext, "Add")
        SetTemp()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' "P" previews the report and needs print permission; any other value opens the report
    ''' designer and needs design permission.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only a connection is created here because the data is read through myAdapter and no
        ' command is run.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mreport As New Stimulsoft.Report.StiReport

        Dim mReportname As String
        ' The report layout Rep_province.mrt is loaded from myReportPath.
        mReportname = myReportPath & "\Rep_province.mrt"
        Dim mStr As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = "Select * From Province"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mStr, CType(myConn, OleDb.OleDbConnection))

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mStr, CType(myConn, SqlClient.SqlConnection))

                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mStr, CType(myConn, MySqlConnection))
            End Select

            Dim dts As New DataSet

            myAdapter.Fill(dts, "Province")
            ' An empty table shows the not-found message and never loads the report.
            If dts.Tables("Province").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", _
                                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            mreport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The layout is loaded and compiled before its variables are set, so the report
            ' variables exist when Companyname and Printname are assigned.
            mreport.Load(mReportname)
            mreport.Compile()

            mreport("Companyname") = myCompanyName
            mreport("Printname") = myUserName

            ' Registers the filled DataSet, whose table is named "Province", as the report's data.
            mreport.RegData(dts)

            ' Both the preview and the designer receive the same compiled report with its data and
            ' variables.
            If mChkprintdata = "P" Then
                mreport.Show()
            Else
                mreport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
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

End Class
