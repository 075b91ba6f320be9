''' <summary>
''' The one writer of the Permission table. For a person code the grid lists every screen key that
''' Frm_main's OpenPermission or a screen's CleckPermission asks for, with its six Y/N rights.
''' Save replaces that person's rows in one transaction; a screen with no row keeps every right.
''' </summary>
Public Class Frm_permission

    ''' <summary>
    ''' This form reads only four flags; print and design rights are not checked for it.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mFormtext As String = ""

    ''' <summary>
    ''' These are the default texts; SetLanguage replaces any that have a matching MSG line.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' Every key passed to OpenPermission or used as Me.Name by a CleckPermission.
    ''' </summary>
    Dim mFormlist() As String = {"Frm_appointcode", "Frm_arappoint", "Frm_arcode", "Frm_argroup", "Frm_arhistory",
        "Frm_arlevelcode", "Frm_arsectorcode", "Frm_backup", "Frm_businesscode", "Frm_calendar", "Frm_callcenter",
        "Frm_callcenterinformation", "Frm_company", "Frm_contactcode", "Frm_department", "Frm_directmail", "Frm_docno",
        "Frm_fastdata", "Frm_hobby", "Frm_likecode", "Frm_login", "Frm_makplan", "Frm_mediacode", "Frm_message",
        "Frm_nationality", "Frm_note", "Frm_occupation", "Frm_origin", "Frm_permission", "Frm_personcode",
        "Frm_persontarget", "Frm_problemcode", "Frm_programlog", "Frm_province", "Frm_quotation", "Frm_relegation",
        "Frm_repappoint", "Frm_repappointanalysis", "Frm_repappointdetail", "Frm_reparcode", "Frm_reparcodeanalysis",
        "Frm_repcallanalysis", "Frm_repcallcenter", "Frm_repcallcenterdetail", "Frm_repnote", "Frm_repquotation",
        "Frm_repquotationdetail", "Frm_repsaleanalysis", "Frm_repservicecard", "Frm_reptask", "Frm_reptaskanalysis",
        "Frm_reptaskdetail", "Frm_reptrack", "Frm_saleteam", "Frm_servicecard", "Frm_showanalysis",
        "Frm_showcallcenter", "Frm_showphonelist", "Frm_showtoday", "Frm_stcode", "Frm_task", "Frm_taskcode",
        "Frm_track", "Frm_trackcode", "Frm_unlikecode", "Frm_unregister"}
    ''' <summary>
    ''' Order and count matter. SetTemp makes one column per entry after Formname and fills seven
    ''' values per row. SaveData adds one parameter per entry after Personcode and Formname, in the
    ''' same order as the Insert column list.
    ''' </summary>
    Dim mRights() As String = {"Canopen", "Canadd", "Canedit", "Candelete", "Canprint", "Candesign"}

    ''' <summary>
    ''' Same start-up order as the other screens. ClearText ends by building the default grid
    ''' through SetTemp("").
    ''' </summary>
    Private Sub Frm_permission_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        mFormtext = Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' These handlers only fire while KeyPreview is on. The grid focus handlers below switch
    ''' KeyPreview off and on again. Unlike Frm_occupation, there are no print keys here.
    ''' </summary>
    Private Sub Frm_permission_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}") : Exit Sub
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myForm As New Frm_language
                myForm.Location = New Point(129, 101)
                myForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_permission_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same file format and stopping rule as the other screens. This form takes no DUP message.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFilename) Then Exit Sub
        Dim mTextline As String
        Dim mVar() As String
        Dim mTrimstr As String
        Using mReader As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            mTextline = mReader.ReadLine()
            Do While Not mTextline Is Nothing
                mVar = Split(mTextline, ",")
                mTrimstr = Trim$(mVar(0))
                If mTrimstr = "LAB" Or mTrimstr = "BTN" Or mTrimstr = "CKB" Or mTrimstr = "TOT" Or mTrimstr = "GRB" Or mTrimstr = "TAB" Then Call ShowLangText(Me, TabControl, ToolTip, mVar)
                If mTrimstr = "FRM" Then Call ShowLangForm(Me, mVar)
                If mTrimstr = "TST" Or mTrimstr = "TSP" Then Call ShowLangToolStrip(Me, mVar)
                If mTrimstr = "MSG" Then
                    If mVar(1) = "ADD" Then mAddMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "EDT" Then mEditMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "WAN" Then mWarningMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "ERR" Then mErrorMsg = ShowLangMSG(mVar(1), mVar)
                End If
                If mTrimstr = "GRD" Then Call ShowLangGrid(Me, GridView, mVar)
                mTextline = mReader.ReadLine()
                If Trim$(mTextline).Length = 0 Then Exit Do
            Loop
            ' The explicit Close is followed by the Using block's own disposal of the reader.
            mReader.Close()
        End Using
    End Sub

    Private Function ParamMarker(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Unlike the shared OpenConn pattern, this builds its own connection and command and closes
    ''' any connection still open. Only Save and Delete are disabled by the flags read here.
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
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Permission Where Personcode=" & ParamMarker("Personcode") & " And Formname=" & ParamMarker("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
                mySqldr = .ExecuteReader
            End With
            ' Read is called first so that, when HasRows is true, Item reads the first returned
            ' row.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with every screen key at "Y", then lays the person's stored rows over it
    ''' (a stored key missing from the list gets its own row, so Save keeps it). Stored rows put
    ''' the form in Edit mode.
    ''' </summary>
    Private Sub SetTemp(ByVal mPersoncode As String)
        ' The table has Formname plus the six right columns, all strings. The primary key on
        ' Formname is what lets Rows.Find match stored rows later.
        Dim mTable As New DataTable("Permission")
        mTable.Columns.Add("Formname", GetType(String))
        For Each mRight As String In mRights
            mTable.Columns.Add(mRight, GetType(String))
        Next
        mTable.PrimaryKey = New DataColumn() {mTable.Columns("Formname")}
        For Each mName As String In mFormlist
            mTable.Rows.Add(mName, "Y", "Y", "Y", "Y", "Y", "Y")
        Next
        Text = SetMode(mFormtext, "Add")
        ' An empty code, as ClearText passes, skips the database entirely and leaves the all-"Y"
        ' defaults in Add mode.
        If mPersoncode.Length > 0 Then
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDb.OleDbConnection
                Case 1
                    myConn = New SqlClient.SqlConnection
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
            End Select
            Dim mSQL As String = "Select * From Permission Where Personcode=" & ParamMarker("Personcode")
            Try
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", mPersoncode)
                Dim ds As New DataSet
                myAdapter.Fill(ds, "Permission")
                ' For example, a stored Frm_hobby row with Canadd "n" turns the default row's
                ' Canadd into "N". A stored key missing from mFormlist gets a new row whose rights
                ' all come from the stored values. A null right becomes "" through ToString, and
                ' SaveData later writes that as "Y".
                For Each mStored As DataRow In ds.Tables("Permission").Rows
                    Dim mRow As DataRow = mTable.Rows.Find(mStored.Item("Formname"))
                    If mRow Is Nothing Then mRow = mTable.Rows.Add(mStored.Item("Formname"))
                    For Each mRight As String In mRights
                        mRow.Item(mRight) = mStored.Item(mRight).ToString.ToUpper
                    Next
                Next
                ' The form enters Edit mode only when the person has at least one stored row. An
                ' error leaves Add mode, and the default table is still bound below.
                If ds.Tables("Permission").Rows.Count > 0 Then Text = SetMode(mFormtext, "Edit")
                myConn.Close()
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
            End Try
        End If
        ' Binding happens outside the Try, so even a failed read shows the defaults.
        GridControl.DataSource = mTable
        GridView.MoveFirst()
    End Sub

    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Add and Edit both store the whole grid: the person's rows are deleted and every grid row
    ''' inserted again, with the log entry, in one transaction.
    ''' </summary>
    Private Sub SaveData()
        ' A ChkMode result of "A" counts as add and anything else as edit. The log later receives
        ' "A" or "E".
        Dim mMode As String = ChkMode(Text)
        If mMode = "A" And mCanadd = "N" Then Exit Sub
        If mMode <> "A" And mCanedit = "N" Then Exit Sub
        If Trim(TxtPersoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' IIf picks the confirmation text that matches the mode.
        If MessageBox.Show(IIf(mMode = "A", mAddMsg, mEditMsg), "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        If mMode <> "A" Then mMode = "E"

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
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The delete, the inserts and the log entry share this transaction, so a failure
            ' anywhere rolls back everything and the person's old rows stay.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSQL = "Delete From Permission Where Personcode=" & ParamMarker("Personcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .ExecuteNonQuery()
            End With

            ' The SQL is built once, before the loop. For type 1 it ends "Values
            ' (@Personcode,@Formname,@Canopen,@Canadd,@Canedit,@Candelete,@Canprint,@Candesign)".
            ' For type 0 it ends with eight "?" markers bound by position, so the parameters below
            ' must be added in mRights order.
            mSQL = "Insert Into Permission(Personcode,Formname,Canopen,Canadd,Canedit,Candelete,Canprint,Candesign) Values ("
            mSQL = mSQL & ParamMarker("Personcode") & "," & ParamMarker("Formname")
            For Each mRight As String In mRights
                mSQL = mSQL & "," & ParamMarker(mRight)
            Next
            mSQL = mSQL & ")"
            GridView.MoveFirst()
            ' Every grid row is inserted, changed or not, so after a save the person has exactly
            ' one stored row per grid row. Values are read from the focused row, which MoveNext
            ' advances on each pass.
            For i As Integer = 0 To GridView.RowCount - 1
                With myCmd
                    .CommandText = mSQL
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                    .Parameters.AddWithValue("@Formname", GridView.GetFocusedRowCellValue("Formname"))
                    ' Appending "" turns a null cell into an empty string before UCase. So "n" is
                    ' stored as "N" and a blank cell as "Y".
                    For Each mRight As String In mRights
                        ' Anything but "N" grants the right, as every CleckPermission reads it.
                        .Parameters.AddWithValue("@" & mRight, IIf(UCase(GridView.GetFocusedRowCellValue(mRight) & "") = "N", "N", "Y"))
                    Next
                    .ExecuteNonQuery()
                End With
                GridView.MoveNext()
            Next
            ' Clearing here means the log call receives the shared command without the last row's
            ' parameters.
            myCmd.Parameters.Clear()

            ' The log routine is chosen by provider. It receives the caption, form name, person
            ' code and mode, plus the same connection, command and transaction, so its entry
            ' commits or rolls back together with the permission rows.
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, TxtPersoncode.Text, mMode, "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtPersoncode.Text, mMode, "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtPersoncode.Text, mMode, "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' When myClearText is "Y" the form resets. Otherwise it stays on this person in Edit
            ' mode, since stored rows now exist.
            If myClearText = "Y" Then
                Call ClearText()
            Else
                Text = SetMode(mFormtext, "Edit")
            End If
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

    Private Sub ToolStripDel_Click(sender As Object, e As EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' Removes the person's rows, which gives that person every right again.
    ''' </summary>
    Private Sub DeleteData()
        ' This needs the delete right and a non-blank person code.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtPersoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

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
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Delete From Permission Where Personcode=" & ParamMarker("Personcode")
            Dim mCount As Integer
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                mCount = .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' A count of 0 means the person had no rows: the transaction is rolled back and no log
            ' entry is written. The Finally closes the connection.
            If mCount = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myTr.Rollback()
                Exit Sub
            End If
            Select Case myDatabasetype
                Case 0
                    ' The "D" log entry is written inside the same transaction as the delete.
                    Call SaveLogAccess(Me.Text, Me.Name, TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            Call ClearText()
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
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Clears both text boxes and rebuilds the default all-"Y" grid in Add mode, then puts the
    ''' cursor in the code box.
    ''' </summary>
    Private Sub ClearText()
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        Call SetTemp("")
        TxtPersoncode.Focus()
    End Sub

    ''' <summary>
    ''' After the dialog closes, a non-blank value in myFormParameterStrA is taken as the chosen
    ''' person code and loaded.
    ''' </summary>
    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        Dim MyForm As New Frm_seekpersoncode
        MyForm.Location = New Point(129, 101)
        MyForm.ShowDialog(Me)
        MyForm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowPersoncode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the code box with any text reloads the name and the rights grid. Any grid edits not
    ''' yet saved are replaced at that point.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(sender As Object, e As EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text.Length > 0 Then Call ShowPersoncode(TxtPersoncode.Text)
    End Sub

    ''' <summary>
    ''' Shows the person's name, then that person's rights.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        ' When the code is not found the name is cleared but the typed code is kept, so SetTemp
        ' still loads any Permission rows stored under it. SetTemp runs after the Try, so it also
        ' runs when the lookup failed.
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
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = "Select * From Personcode Where Personcode=" & ParamMarker("Personcode")
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The code box takes the stored spelling of the code, which SetTemp then uses for
                ' its lookup.
                TxtPersoncode.Text = mySqldr.Item("Personcode").ToString
                TxtPersonname.Text = mySqldr.Item("Personname").ToString
            Else
                TxtPersonname.Text = ""
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        Call SetTemp(TxtPersoncode.Text)
    End Sub

    ''' <summary>
    ''' With KeyPreview off while the grid has focus, Enter, the arrow keys and the function keys
    ''' reach the grid editor instead of the form's KeyDown. LostFocus turns KeyPreview back on.
    ''' </summary>
    Private Sub GridView_GotFocus(sender As Object, e As EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(sender As Object, e As EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
