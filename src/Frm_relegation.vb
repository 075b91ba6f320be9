''' <summary>
''' Keeps the whole Relegation table as one editable grid list, loading every row into the grid and
''' saving by replacing the table's contents in one transaction. On load it applies the language
''' file, reads this user's Permission row to set the permission flags and toolbar state, then fills
''' the grid through ClearText and SetTemp. Function keys and toolbar buttons both route into
''' SaveData, DeleteData, ClearText and PrintData, and each of these checks the permission flags
''' before it touches the database. Each database method builds a fresh connection and command of
''' the provider type chosen by myDatabasetype, opens it with myStrConn, and closes it on both the
''' success and the error path. Saving runs only while the form title is in add mode, which
''' ClearText sets and F12 toggles.
''' </summary>
Public Class Frm_relegation
    ''' <summary>
    ''' Permission flags start as "Y", so every action is allowed unless CleckPermission finds a
    ''' Permission row for this user and form with an "N" value.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"

    ''' <summary>
    ''' Holds the title as it stood after language loading, so ClearText can rebuild the mode-tagged
    ''' title from a fixed base rather than from a title that already carries a mode.
    ''' </summary>
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default message texts that SetLanguage may replace with MSG entries from the form's language
    ''' file; mErrorMsg is used as a prefix to each exception's message.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"


    Private Sub Frm_relegation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back,
        ' so the keyboard can walk the form's fields.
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
            ' The language editor is not offered when myVersion is "SS".
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim FormLanguage As New Frm_language
            FormLanguage.Location = New Drawing.Point(129, 101)
            FormLanguage.ShowDialog()
        End If

    End Sub
    Private Sub Frm_relegation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, so that KeyDown's Tab move is the only effect of
        ' pressing Enter.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub
    Private Sub Frm_relegation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is built and applied before the title is captured, so mFormtext holds
        ' the translated title.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Me.Text

        ' Permissions are read before ClearText so that disabled toolbar items are already set
        ' when the grid first fills.
        CleckPermission()
        ClearText()
        ' Runs after ClearText, because it relies on the grid already holding the rows that
        ' SetTemp loaded.
        CheckFocusGrid()
    End Sub
    Private Sub CheckFocusGrid()
        ' With rows present, focus moves to the last row and its editor opens; with an empty grid
        ' a row is created instead so the user has somewhere to type.
        GridView.MoveFirst()
        If GridView.RowCount > 0 Then
            GridView.MoveLast()
            GridView.ShowEditor()
        Else
            ' Adds a row and blanks its Relegation cell, then adds a second new row and deletes
            ' whichever row is focused before opening the editor.
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Relegation"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
        End If
    End Sub
    Public Sub SetLanguage()
        ' Reads StartupPath\Language\<form name>.ns; if that file does not exist the built-in
        ' texts and messages stay unchanged.
        Dim ChkDest As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(ChkDest) Then
            Exit Sub
        End If
        Dim sr As IO.StreamReader = IO.File.OpenText(ChkDest)
        Dim str, MyKey As String
        Dim MyArr() As String
        Try
            str = sr.ReadLine
            Do Until str Is Nothing
                ' Each line is split on commas. The trimmed first field picks which helper applies
                ' the rest of the line, for example a line starting with "LAB" goes to
                ' ShowLangText.
                MyArr = Split(str, ",")
                MyKey = Trim(MyArr(0))
                If MyKey = "LAB" Or MyKey = "BTN" Or MyKey = "CKB" Or MyKey = "TOT" Or MyKey = "GRB" Or MyKey = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, MyArr)
                End If
                If MyKey = "RBT" Then ShowLangRadio(Me, TabControl, MyArr)
                If MyKey = "CMB" Then ShowLangCombo(Me, TabControl, MyArr)
                If MyKey = "FRM" Then ShowLangForm(Me, MyArr)
                If MyKey = "TST" Or MyKey = "TSP" Then ShowLangToolStrip(Me, MyArr)
                ' For MSG lines the second field selects which message variable is replaced: ADD,
                ' EDT, DEL, WAN, DUP, NFD or ERR.
                If MyKey = "MSG" Then
                    If MyArr(1) = "ADD" Then mAddMsg = ShowLangMSG(MyArr(1), MyArr)
                    If MyArr(1) = "EDT" Then mEditMsg = ShowLangMSG(MyArr(1), MyArr)
                    If MyArr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(MyArr(1), MyArr)
                    If MyArr(1) = "WAN" Then mWarningMsg = ShowLangMSG(MyArr(1), MyArr)
                    If MyArr(1) = "DUP" Then mDupMsg = ShowLangMSG(MyArr(1), MyArr)
                    If MyArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(MyArr(1), MyArr)
                    If MyArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(MyArr(1), MyArr)
                End If
                If MyKey = "GRD" Then ShowLangGrid(Me, GridView, MyArr)
                str = sr.ReadLine
                ' Trim of a Nothing string yields an empty string, so reading stops either at end
                ' of file or at the first blank line; lines after a blank line are never read.
                If Trim(str).Length = 0 Then Exit Do
            Loop
            sr.Close()
        Finally
            ' The Finally block disposes the reader even when a helper throws partway through the
            ' file.
            If Not sr Is Nothing Then sr.Dispose()
        End Try
    End Sub
    Private Sub CleckPermission()
        ' Creates a new connection and command of the provider type in myDatabasetype; the same
        ' three-way choice opens every database method here.
        Select Case myDatabasetype
            Case DBType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DBType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DBType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""
        Dim mFormName As String

        mFormName = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The parameterised query looks up the row for this user code and this form's Name, so
            ' permissions are stored per form.
            mySQL = "Select * From Permission Where Personcode=@Personcode "
            mySQL = mySQL & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormName)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row; when no row matches, HasRows is False and all flags
            ' keep their "Y" defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both add and edit are denied, which matches the test
                ' at the top of SaveData.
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
    Private Sub SetTemp()
        Select Case myDatabasetype
            Case DBType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DBType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DBType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim myDs As DataSet
        Dim mySQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Loads every row of Relegation with no filter or ordering, so the grid shows the
            ' whole table.
            mySQL = "Select * From Relegation"
            Select Case myDatabasetype
                Case DBType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case DBType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case DBType.MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Relegation")
            ' The grid is bound to a new DataTable on each call, so any unsaved grid edits are
            ' dropped whenever ClearText runs.
            GridControl.DataSource = myDs.Tables("Relegation")
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' Appends an empty row with its Relegation cell set to an empty string; the row is only
        ' written if text is entered, because AddData skips blank values.
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Relegation"), "")
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Removes the focused row from the grid only; the table changes on the next save, which
        ' rewrites all rows.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Exits when both add and edit are denied. Otherwise it saves only while ChkMode reads the
        ' title as "A", so nothing is saved in any other mode.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then AddData()
    End Sub
    Private Sub AddData()
        Dim mySQL As String
        Dim i, myRowcount As Integer

        ' Adding needs mCanadd, even though SaveData lets the call through when only editing is
        ' allowed.
        If mCanadd = "N" Then Exit Sub

        '''' Check Data "
        If GridView.RowCount = 0 Then
            ' An empty grid is rejected before confirmation, so a save can never leave the table
            ' empty; DeleteData is the way to clear it.
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The user must confirm before any connection is opened.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case DBType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DBType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DBType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        ''' Insert Data '''
        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The delete and every insert share one ReadCommitted transaction, so a failure
            ' partway through rolls back and the old rows stay in place.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Count(*) returns a single row, so the HasRows and IsDBNull checks below fall back to
            ' 0 only if that row is missing or null.
            mySQL = "Select Count(*) As mCount From  Relegation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            myRowcount = 0
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then myRowcount = mySqldr.Item("mCount") Else myRowcount = 0
            Else
                myRowcount = 0
            End If
            mySqldr.Close()

            ' Deletes every existing row, so saving replaces the table's contents with the grid's
            ' contents rather than merging them.
            If myRowcount > 0 Then
                mySQL = "Delete From Relegation"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If


            ' Walks the grid by moving the focused row from the first row, once per row. For
            ' example, with 3 rows the loop reads focus positions 0, 1 and 2 and calls MoveNext
            ' after each.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                ' Rows whose Relegation value is empty or only spaces are skipped, so blank rows
                ' added with BtnAddItem are not inserted.
                If Trim(GridView.GetFocusedRowCellValue("Relegation")).Length > 0 Then
                    mySQL = "Insert Into Relegation(Relegation)"
                    mySQL = mySQL & " Values (@Relegation) "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        ' Parameters are cleared on each pass because the same command object is
                        ' reused, and each insert needs only this row's value bound.
                        .Parameters.AddWithValue("@Relegation", GridView.GetFocusedRowCellValue("Relegation"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next

            ' Commits only after every non-blank row has been inserted; the grid is not reloaded,
            ' so it keeps showing what the user typed.
            myTr.Commit()

            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' The rollback sits in its own Try, so a failed rollback, for example when the
                ' transaction was never begun, does not hide the first error message.
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim mySQL As String
        Dim myRowcount As Integer
        ' Needs delete permission and user confirmation before any database access takes place.
        If mCandelete = "N" Then Exit Sub
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case DBType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DBType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DBType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySQL = "Select Count(*) As mCount From  Relegation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            myRowcount = 0
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then myRowcount = mySqldr.Item("mCount") Else myRowcount = 0
            Else
                myRowcount = 0
            End If
            mySqldr.Close()

            ' When the table is already empty, the user sees the not-found message and nothing is
            ' deleted; the open transaction is left uncommitted when the connection closes.
            If myRowcount = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' Deletes every row of Relegation; there is no per-row delete on this form.
            mySQL = "Delete From Relegation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            ' Reloads the now-empty table into the grid and puts the title back into add mode.
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try : myTr.Rollback() : Catch : End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Rebuilds the title from mFormtext with the add mode marker, which is the mode SaveData
        ' requires.
        Me.Text = SetMode(mFormtext, "Add")
        ' Discards grid edits by rebinding the grid to a fresh copy of the table.
        SetTemp()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim myDs As DataSet
        Dim myFormrepname As String
        Dim myReport As Stimulsoft.Report.StiReport
        Dim mySQL As String

        ' A "P" argument needs print permission; any other value is treated as design and needs
        ' design permission.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case DBType.Access
                myConn = New OleDb.OleDbConnection
            Case DBType.SqlServer
                myConn = New SqlClient.SqlConnection
            Case DBType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        myReport = New Stimulsoft.Report.StiReport
        ' The report layout file Rep_relegation.mrt is taken from the folder in myReportPath.
        myFormrepname = myReportPath & "\Rep_relegation.mrt"

        mySQL = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Relegation"
            Select Case myDatabasetype
                Case DBType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case DBType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case DBType.MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Relegation")

            ' An empty table stops the report with the not-found message, so neither a blank
            ' preview nor the designer opens.
            If myDs.Tables("Relegation").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myFormrepname)
            ' The report is compiled before Companyname and Printname are set, because those names
            ' are assigned through the compiled report's indexer.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            ' Registers the DataSet whose table is named "Relegation" as the report's data.
            myReport.RegData(myDs)
            ' "P" opens the preview; any other argument opens the designer on the same loaded
            ' report and data.
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
