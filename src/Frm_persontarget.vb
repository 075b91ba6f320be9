''' <summary>
''' Keeps monthly, quarterly and yearly target values for one person code in the Persontarget table,
''' behind the permissions in the Permission table. On load the form applies an optional language
''' file, stores its translated title in mFormtext, reads the current user's Permission row for this
''' form and then clears the inputs. Entering or seeking a code loads the person's title and name,
''' plus any target row, and sets Add or Edit mode in the window title; SaveData reads that mode
''' back to choose insert or update. Each database action builds a new myConn and myCmd for
''' myDatabasetype, and every write runs with its log entry inside one transaction.
''' </summary>
Public Class Frm_persontarget
    ''' <summary>
    ''' Permission flags start at "Y", so every action is allowed unless CleckPermission finds a
    ''' matching Permission row that holds "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Base window title, taken after SetLanguage has run, so SetMode builds the Add and Edit
    ''' titles from the translated text.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts. SetLanguage can replace each one from an MSG line in the language
    ''' file, and mErrorMsg is put in front of exception messages.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The order matters here. The language text must be applied before Me.Text is stored in
    ''' mFormtext, and mFormtext must be set before ClearText calls SetMode with it.
    ''' </summary>
    Private Sub Frm_persontarget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder, one comma-separated entry per
    ''' line. The first field is a tag that picks which helper applies the entry. When the file is
    ''' missing, every control keeps its designer text and every message keeps its default.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFileName As String
        Dim mTmpText As String
        Dim mChar As String
        Dim mSplitText() As String

        mFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFileName) Then
            Exit Sub
        End If
        Using mReadData As IO.StreamReader = IO.File.OpenText(mFileName)
            mTmpText = mReadData.ReadLine
            Do While mTmpText IsNot Nothing
                ' Split does no quoting, so a comma inside a translated text turns it into extra
                ' fields.
                mSplitText = Split(mTmpText, ",")
                mChar = Trim(mSplitText(0))
                If mChar = "LAB" Or mChar = "BTN" Or mChar = "CKB" Or mChar = "TOT" Or mChar = "GRB" Or mChar = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mSplitText)
                End If
                If mChar = "RBT" Then
                    ShowLangRadio(Me, TabControl, mSplitText)
                End If
                If mChar = "CMB" Then
                    ShowLangCombo(Me, TabControl, mSplitText)
                End If
                If mChar = "FRM" Then
                    ShowLangForm(Me, mSplitText)
                End If
                If mChar = "TST" Or mChar = "TSP" Then
                    ShowLangToolStrip(Me, mSplitText)
                End If
                If mChar = "MSG" Then
                    ' For MSG lines the second field picks which message field is replaced; for
                    ' example "MSG,DUP,..." sets mDupMsg. Any code not listed here is ignored.
                    If mSplitText(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mSplitText(1), mSplitText)
                    End If
                    If mSplitText(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mSplitText(1), mSplitText)
                    End If
                    If mSplitText(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mSplitText(1), mSplitText)
                    End If
                    If mSplitText(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mSplitText(1), mSplitText)
                    End If
                    If mSplitText(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mSplitText(1), mSplitText)
                    End If
                    If mSplitText(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mSplitText(1), mSplitText)
                    End If
                    If mSplitText(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mSplitText(1), mSplitText)
                    End If
                End If
                mTmpText = mReadData.ReadLine
                ' Trim turns Nothing into an empty string. Reading therefore stops at end of file
                ' and also at the first blank line, and any lines after a blank line are never
                ' applied.
                If Trim(mTmpText).Length = 0 Then
                    Exit Do
                End If
            Loop
            mReadData.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Enter and Down move focus to the next control and Up moves it back (Shift+Tab), which lets
    ''' the keyboard walk the fields. The F keys give shortcuts for the toolbar actions: F2 save, F3
    ''' delete, F4 clear, F5 preview, F6 design, F9 close.
    ''' </summary>
    Private Sub Frm_persontarget_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            Call DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' F12 changes the mode held in the title through SwitchMode, and that changes what the
            ' next SaveData does.
            Me.Text = SwitchMode(Me.Text)
        End If
        ' Ctrl+L opens the language editor for this form, except when myVersion is "SS". The form
        ' name is passed to it through the shared myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mForm As New Frm_language
                mForm.Location = New System.Drawing.Point(129, 101)
                mForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_persontarget_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the carriage return as handled, so the Enter that KeyDown already turned into a
        ' Tab is not processed again.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Function AddParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mParamName
        mParam.Value = mParamValue
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mParamName
    End Function

    Private Sub CleckPermission()
        ' A myDatabasetype outside 0 to 2 creates nothing, and the previous myConn and myCmd are
        ' used.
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
        Dim Mychk As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Looks up the row for the logged-in user (myUserCode) and this form's Name.
            Mychk = "Select * From Permission Where Personcode=" & AddParam("pPersoncode", myUserCode) & " "
            Mychk = Mychk & "And Formname=" & AddParam("pFormname", mFormname)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first matching row. HasRows then tells whether one exists, and
            ' with no row the flags stay "Y".
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Add and edit share the Save button, so it is disabled only when both are denied.
                If mCanadd = "N" And mCanedit = "N" Then
                    Me.ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    Me.ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    Me.ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    Me.ToolStripDesign.Enabled = False
                End If
                ' Canopen "N" overrides the other flags, disables every action button and closes
                ' the form. BeginInvoke queues Close to run after the Load handler has finished.
                If mCanopen = "N" Then
                    mCanadd = "N"
                    mCanedit = "N"
                    mCandelete = "N"
                    mCanprint = "N"
                    mCandesign = "N"
                    Me.ToolStripSave.Enabled = False
                    Me.ToolStripDel.Enabled = False
                    Me.ToolStripPrint.Enabled = False
                    Me.ToolStripDesign.Enabled = False
                    myConn.Close()
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            End If
            myCmd.Parameters.Clear()
            myConn.Close()
        Catch ex As Exception
            ' When the lookup fails, the message is shown and the flags keep their "Y" defaults.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Returns without a message when neither add nor edit is allowed. Otherwise the mode read from
    ''' the title decides the path: "A" inserts and any other mode updates.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

    ''' <summary>
    ''' Runs in this order: permission check, empty-code check, confirmation, then a duplicate
    ''' check, the insert and the log, all inside one ReadCommitted transaction.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then
            Exit Sub
        End If

        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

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

        Dim Mychk As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The transaction covers the duplicate check, the insert and the log entry, so they
            ' commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Mychk = "Select * From  Persontarget Where Personcode =" & AddParam("pPersoncode", TxtPersoncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' An existing row for the code stops the insert. The connection is closed without a
            ' commit, so nothing is written.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myCmd.Parameters.Clear()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' Clearing the select's pPersoncode here keeps it from coming before the insert's
            ' parameters. With positional OleDb parameters, a leftover would shift every value by
            ' one.
            myCmd.Parameters.Clear()

            Mychk = "Insert Into Persontarget (Personcode,Persontitle,Personname,Target_month,Target_quarter,Target_year)"
            Mychk = Mychk & " Values (" & AddParam("pPersoncode", Me.TxtPersoncode.Text) & ","
            Mychk = Mychk & AddParam("pPersontitle", Me.TxtPersontitle.Text) & ","
            Mychk = Mychk & AddParam("pPersonname", Me.TxtPersonname.Text) & ","
            ' The three targets are written into the SQL text, not bound as parameters, so only
            ' three placeholders appear. With type 0 and targets 1000, 3000 and 12000 the text
            ' ends "Values (?,?,?,1000,3000,12000)".
            Mychk = Mychk & "" & Me.TxtTarget_month.Value & ","
            Mychk = Mychk & "" & Me.TxtTarget_quarter.Value & ","
            Mychk = Mychk & "" & Me.TxtTarget_year.Value & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Logs action "A" through the routine for the active database type. It shares the
            ' connection, command and transaction, so the log entry commits with the insert.
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, Me.TxtPersoncode.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, Me.TxtPersoncode.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, Me.TxtPersoncode.Text, "A", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            ' The shared myClearText setting decides whether the inputs are cleared after a
            ' successful save.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback has its own Try, so a failing rollback (for example on a closed
            ' connection) does not raise a second error from inside the handler.
            Try
                myTr.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works like AddData, but the row must already exist. It updates title, name and targets and
    ''' logs action "E".
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then
            Exit Sub
        End If
        If Trim(TxtPersoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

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

        Dim Mychk As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Mychk = "Select * From  Persontarget Where Personcode=" & AddParam("pPersoncode", TxtPersoncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myCmd.Parameters.Clear()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()

            ' Parameters are added in the order title, name, then the code in the WHERE clause,
            ' which matches the order of the "?" placeholders for OleDb. The targets again go in
            ' as literal text.
            Mychk = " Update Persontarget Set Persontitle=" & AddParam("pPersontitle", Me.TxtPersontitle.Text) & ","
            Mychk = Mychk & " Personname=" & AddParam("pPersonname", Me.TxtPersonname.Text) & ","
            Mychk = Mychk & " Target_month=" & Me.TxtTarget_month.Value & ","
            Mychk = Mychk & " Target_quarter=" & Me.TxtTarget_quarter.Value & ","
            Mychk = Mychk & " Target_year=" & Me.TxtTarget_year.Value & " "
            Mychk = Mychk & " Where Personcode=" & AddParam("pPersoncode", Me.TxtPersoncode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, Me.TxtPersoncode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, Me.TxtPersoncode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, Me.TxtPersoncode.Text, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            ' Finally puts the title back to Add mode after every edit attempt that got past
            ' confirmation. That includes the not-found exit and failures, so the next F2 inserts
            ' unless a code is loaded again.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Clears every input, sets the targets to 0, sets Add mode and puts focus on the code box. The
    ''' code box is left empty, so its Leave handler does not start a lookup.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtPersoncode.Text = ""
        Me.TxtPersontitle.Text = ""
        Me.TxtPersonname.Text = ""
        Me.TxtTarget_month.Value = 0
        Me.TxtTarget_quarter.Value = 0
        Me.TxtTarget_year.Value = 0
        Me.TxtPersoncode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Same checks and transaction pattern as EditData. It deletes the row for the code, logs
    ''' action "D" and always clears the inputs afterwards, whatever myClearText holds.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(TxtPersoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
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
        Dim Mychk As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Mychk = "Select * From Persontarget  Where Personcode=" & AddParam("pPersoncode", TxtPersoncode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myCmd.Parameters.Clear()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()

            Mychk = "Delete From Persontarget "
            Mychk = Mychk & "Where Personcode=" & AddParam("pPersoncode", TxtPersoncode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, Me.TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, Me.TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, Me.TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The lookup dialog returns its choice through myFormParameterStrA. A blank value means
    ''' nothing is loaded.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim MyForm As New Frm_seekpersoncode
        MyForm.Location = New System.Drawing.Point(129, 101)
        MyForm.ShowDialog(Me)
        MyForm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowPersoncode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Loading the record when focus leaves the code box is what switches the form to Edit mode for
    ''' codes that already have targets, before the user presses F2.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If Me.TxtPersoncode.Text.Length > 0 Then
            Call ShowPersoncode(Me.TxtPersoncode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Two lookups run on one connection. The Personcode table fills code, title and name, then
    ''' Persontarget decides the mode. A found target row switches to Edit mode with its values; no
    ''' row zeroes the targets and returns to Add mode. A code missing from Personcode leaves the
    ''' name fields as they were.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        ' An empty code returns before any connection is opened.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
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
        Dim Mychk As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Both lookups only read, so they run without a transaction.
            Mychk = "Select * From Personcode Where Personcode=" & AddParam("pPersoncode", SeekCode)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.TxtPersoncode.Text = mySqldr.Item("Personcode")
                Me.TxtPersontitle.Text = mySqldr.Item("Persontitle")
                Me.TxtPersonname.Text = mySqldr.Item("Personname")
            End If
            mySqldr.Close()
            ' Clearing here leaves the second query's pPersoncode as the only bound parameter.
            myCmd.Parameters.Clear()

            Mychk = "Select * From Persontarget Where Personcode=" & AddParam("pPersoncode", SeekCode)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mychk
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                Me.TxtTarget_month.Value = mySqldr.Item("Target_month")
                Me.TxtTarget_quarter.Value = mySqldr.Item("Target_quarter")
                Me.TxtTarget_year.Value = mySqldr.Item("Target_year")
            Else
                ' No target row means the code is new to Persontarget, so Add mode makes the next
                ' save insert it.
                Me.Text = SetMode(mFormtext, "Add")
                Me.TxtTarget_month.Value = 0
                Me.TxtTarget_quarter.Value = 0
                Me.TxtTarget_year.Value = 0
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report and any other value opens the designer. The matching flag, Canprint
    ''' or Candesign, must not be "N".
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

        ' Only a connection is created here. The logging calls further down get whatever myCmd the
        ' last action left behind.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim MyReport As New Stimulsoft.Report.StiReport
        Dim mReportFilename As String = myReportPath & "\Rep_persontarget.mrt"
        Dim Mychk As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The report gets every Persontarget row, ordered by code, not only the code on
            ' screen.
            Mychk = "Select * From Persontarget Order By Personcode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Mychk, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(Mychk, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Mychk, myConn)
            End Select
            Dim Mydset As New DataSet
            ' The DataTable is named "Persontarget", and RegData registers it under that name for
            ' the report's data source.
            myAdapter.Fill(Mydset, "Persontarget")
            ' An empty table stops a preview with the not-found message, but the designer still
            ' opens, so the layout can be edited without data.
            If mChkprintdata = "P" Then
                If Mydset.Tables("Persontarget").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The layout comes from Rep_persontarget.mrt under myReportPath. It is compiled before
            ' the Companyname and Printname variables are set.
            MyReport.Load(mReportFilename)
            MyReport.Compile()
            MyReport("Companyname") = myCompanyName
            MyReport("Printname") = myUserName
            MyReport.RegData(Mydset)
            If mChkprintdata = "P" Then
                MyReport.Show()
            Else
                MyReport.Design()
            End If

            ' The log entry is written after the report has been shown, in its own transaction:
            ' "P" for preview and "S" for design, with the code currently on screen.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        Call SaveLogAccess(Me.Text, Me.Name, Me.TxtPersoncode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogAccess(Me.Text, Me.Name, Me.TxtPersoncode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        Call SaveLogSQLServer(Me.Text, Me.Name, Me.TxtPersoncode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogSQLServer(Me.Text, Me.Name, Me.TxtPersoncode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        Call SaveLogMySQL(Me.Text, Me.Name, Me.TxtPersoncode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogMySQL(Me.Text, Me.Name, Me.TxtPersoncode.Text, "S", "", myConn, myCmd, myTr)
                    End If

            End Select
            myTr.Commit()


            myConn.Close()
        Catch ex As Exception
            ' This handler has no rollback step. A failure before the commit is shown, and the
            ' connection is closed in Finally.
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
