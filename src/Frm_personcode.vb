Imports System.IO
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Public Class Frm_personcode

    ''' <summary>
    ''' Permission flags for the current user on this form. They default to "Y" and keep that value
    ''' when no Permission row is found. Every check in the form compares against "N", so any other
    ''' stored value counts as allowed.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form title as it was at load time. SetMode rebuilds the visible title from it, so
    ''' the mode marker never stacks onto an already-marked title.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Set to "Y" only by BtnAutorun_Click. It tells AddData to take the next running number from
    ''' Docno inside its transaction. It goes back to "N" after a successful add and on every
    ''' ClearText.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mPathfile As String = ""
    Dim myDbType As Object
    ''' <summary>
    ''' Default message texts. SetLanguage replaces them from MSG lines in the language file.
    ''' mErrorMsg is always shown with the exception message appended to it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Startup order matters here. Translations are applied before mFormtext is captured, so the
    ''' stored title is the translated one. Permissions are read before ClearText, which loads the
    ''' department list and resets the combos and mode.
    ''' </summary>
    Private Sub Frm_personcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Passes the form and its TabControl to the shared language helper before SetLanguage
        ' reads this form's language file.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()

        ' SetMode later derives the Add and Edit titles from this saved text.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()

    End Sub

    Private Function ParamMark(ByVal mParamname As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mParamname
    End Function

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns from the application folder. Each line is
    ''' comma-separated, and its first field is a keyword that picks a helper. A missing file leaves
    ''' the built-in captions and the default messages unchanged.
    ''' </summary>
    Private Sub SetLanguage()
        Dim StringToOpen As String

        StringToOpen = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(StringToOpen) Then
            Exit Sub
        End If

        Using mReader As StreamReader = File.OpenText(StringToOpen)
            Dim mStringInput As String
            Dim mSplitstring() As String
            Dim mKeyword As String

            ' The three combos are emptied first so that CMB lines in the file can refill them.
            ' ClearText later sets SelectedIndex 0 on ComboPrguser and ComboPersonlevel, so those
            ' two need at least one item by then.
            ComboDepartment.Items.Clear()
            ComboPersonlevel.Items.Clear()
            ComboPrguser.Items.Clear()

            mStringInput = mReader.ReadLine
            Do While Not mStringInput Is Nothing
                ' Fields are split on plain commas, so no translated text can contain a comma. A
                ' MSG line needs at least a second field, because that field is read as the
                ' message key.
                mSplitstring = Split(mStringInput, ",")
                mKeyword = Trim(mSplitstring(0))

                ' Caption-style controls (labels, buttons, check boxes, tooltips, group boxes,
                ' tabs) all go through one helper. Radio buttons, combos, the form title and tool
                ' strip items each have their own.
                If mKeyword = "LAB" Or mKeyword = "BTN" Or mKeyword = "CKB" Or mKeyword = "TOT" Or mKeyword = "GRB" Or mKeyword = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mSplitstring)
                End If

                If mKeyword = "RBT" Then
                    ShowLangRadio(Me, TabControl, mSplitstring)
                End If

                If mKeyword = "CMB" Then
                    ShowLangCombo(Me, TabControl, mSplitstring)
                End If

                If mKeyword = "FRM" Then
                    ShowLangForm(Me, mSplitstring)
                End If

                If mKeyword = "TST" Or mKeyword = "TSP" Then
                    ShowLangToolStrip(Me, mSplitstring)
                End If

                ' The second field picks which message to replace: ADD, EDT, DEL, WAN, DUP, NFD or
                ' ERR. Any other key on a MSG line is ignored.
                If mKeyword = "MSG" Then
                    If mSplitstring(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mSplitstring(1), mSplitstring)
                    End If

                    If mSplitstring(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mSplitstring(1), mSplitstring)
                    End If

                    If mSplitstring(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mSplitstring(1), mSplitstring)
                    End If

                    If mSplitstring(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mSplitstring(1), mSplitstring)
                    End If

                    If mSplitstring(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mSplitstring(1), mSplitstring)
                    End If

                    If mSplitstring(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mSplitstring(1), mSplitstring)
                    End If

                    If mSplitstring(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mSplitstring(1), mSplitstring)
                    End If

                End If

                mStringInput = mReader.ReadLine
                ' Trim turns a Nothing from end of file into an empty string. So the loop stops
                ' either at end of file or at the first blank line, and any lines after a blank
                ' line are never read.
                If Trim(mStringInput).Length = 0 Then
                    Exit Do
                End If

            Loop
            mReader.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the form. Enter and Down move focus to the next control by sending
    ''' Tab, and Up sends Shift+Tab. F2 saves, F3 deletes, F4 clears, F5 prints, F6 opens the report
    ''' designer, F9 closes and F12 switches the mode in the title. Each F-key action still applies
    ''' its own permission check.
    ''' </summary>
    Private Sub Frm_personcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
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
            ' SwitchMode works on the current title. SaveData later reads the mode back from the
            ' title through ChkMode, so this choice decides between an insert and an update.
            Me.Text = SwitchMode(Me.Text)
        End If
        ' Ctrl+L opens the language editor for this form, except when myVersion is "SS". The form
        ' name is handed over through the shared myFormParameterStrA variable.
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim objForm As New Frm_language
                With objForm
                .Location = New Point(129, 101)
                objForm.ShowDialog()
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Swallows the Enter character after KeyDown has already turned it into a Tab, so the focused
    ''' control does not also receive it.
    ''' </summary>
    Private Sub Frm_personcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboDepartment from the Department column of every row in the Department table and
    ''' selects the first entry when any exist. ClearText calls this on every clear, so the list is
    ''' re-read from the database each time.
    ''' </summary>
    Private Sub ShowCombo()
        Dim mSql As String = ""
       
        ' Creates the connection and command classes that match the configured provider. Type 0 is
        ' OleDb, 1 is SQL Server and 2 is MySQL. The same switch is repeated in every data method,
        ' because each method opens its own connection.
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
        
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        
        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


            ' An already-open connection is closed before the connection string is set, because
            ' the string cannot be changed while the connection is open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mSql = "Select * From Department "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboDepartment.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    ComboDepartment.Items.Add(mySqldr.Item("Department"))
                End While
            End If
            mySqldr.Close()
            myConn.Close()
            ' Choosing index 0 here only matters for callers that keep it; ClearText blanks
            ' ComboDepartment.Text right after calling this.
            If ComboDepartment.Items.Count > 0 Then
                ComboDepartment.SelectedIndex = 0
            End If

            Exit Try

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Try
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Loads the Permission row for the current user code and this form's name. It copies the six
    ''' flags, upper-cased so that "n" also counts as a denial. It then disables the tool strip
    ''' buttons whose action is denied. With no matching row, every flag stays "Y" and every button
    ''' stays enabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mSql As String = ""
        Dim mFormname As String

        'เช็คสิทธิการเข้าใช้งาน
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
        mFormname = Me.Name
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Permission Where Personcode=" & ParamMark("Personcode") & " "
            mSql = mSql & "And Formname=" & ParamMark("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' Parameter names carry "@" even for OleDb, where names are ignored and only the
                ' order counts. Personcode then Formname matches the order of the two
                ' placeholders. The & "" turns a Nothing user code into an empty string.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. HasRows is checked after Read, which is fine
            ' because HasRows reports whether the result has rows at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save stays enabled as long as either adding or editing is allowed, since one
                ' button serves both.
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

            Exit Try
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Try
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Sends a save to AddData or EditData according to the mode in the form title. Nothing happens
    ''' when both adding and editing are denied. Each target method checks its own flag again.
    ''' </summary>
    Private Sub SaveData()

        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        If ChkMode(Me.Text) = "A" Then
            AddData()
            Exit Sub
        End If

        EditData()
    End Sub

    ''' <summary>
    ''' Inserts a new person inside one transaction. The optional running-number update, the
    ''' duplicate check, the insert and the audit log all commit together. If anything throws, the
    ''' transaction is rolled back, so a reserved running number is not used up by a failed insert.
    ''' </summary>
    Private Sub AddData()

        'เพิ่มข้อมูล
        Dim mSql As String
        Dim mRunno As Integer


        If mCanadd = "N" Then
            Exit Sub
        End If

        ' A code made only of spaces counts as empty. No connection is opened before both this
        ' check and the confirmation pass.
        If Trim(TxtPersoncode.Text).Length = 0 Then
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
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        mSql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' ReadCommitted transaction shared by every command below, including the log helper
            ' that receives myConn, myCmd and myTr.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            ' Automatic numbering needs both the global setting and the autorun flag from
            ' BtnAutorun_Click. The number previewed by Rundoc is read again here, inside the
            ' transaction. This overwrites whatever is in the code box and keeps the counter read
            ' and its increment together.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    '----////////////////เลขที่เอกสารอัตโนมัติ///////////------------------
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new code is the trimmed Personcoderef prefix followed by RunDigit of
                        ' the counter plus one. For example, if Personcoderun holds 41, RunDigit
                        ' receives 42 and the stored counter becomes 42.
                        TxtPersoncode.Text = Trim(mySqldr.Item("Personcoderef")) & RunDigit(mySqldr.Item("Personcoderun") + 1)
                        mRunno = mySqldr.Item("Personcoderun")
                        mRunno = mRunno + 1
                        mySqldr.Close()
                        ' The counter is written into the SQL text as a number rather than as a
                        ' parameter. The UPDATE has no WHERE clause, so it sets every Docno row.
                        ' The number itself was read from the first row.
                        mSql = "Update Docno Set Personcoderun=" & mRunno & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()

                        End With
                    End If
                    mySqldr.Close()
                    '-----------------------------------------------------------
                End If
            End If

            ' Duplicate check on the final code, whether typed by hand or just generated above.
            mSql = "Select * From  Personcode Where Personcode=" & ParamMark("Personcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' On a duplicate the method leaves through Finally without committing. The connection
            ' is closed with the transaction still open, so an increment already made to Docno is
            ' not kept.
            If mySqldr.HasRows = True Then

                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                mySqldr.Close()
                myConn.Close()
                Exit Try
            End If
            mySqldr.Close()

            ' Eighteen columns with eighteen placeholders, in the same order as the AddWithValue
            ' calls below. That order is required for the positional "?" marks used with OleDb.
            mSql = "Insert Into Personcode(Personcode,Persontitle,Personname,Personnickname,Department,Positions,"
            mSql = mSql & "Personaddr1,Personaddr2,Personlawaddr1,Personlawaddr2,Persontel,Personmobile,Personmail,"
            mSql = mSql & "Personpictpath,Saleteam,Prguser,Passwords,Personlevel)"
            mSql = mSql & " Values (" & ParamMark("Personcode") & ","
            mSql = mSql & ParamMark("Persontitle") & ","
            mSql = mSql & ParamMark("Personname") & ","
            mSql = mSql & ParamMark("Personnickname") & ","
            mSql = mSql & ParamMark("Department") & ","
            mSql = mSql & ParamMark("Positions") & ","
            mSql = mSql & ParamMark("Personaddr1") & ","
            mSql = mSql & ParamMark("Personaddr2") & ","
            mSql = mSql & ParamMark("Personlawaddr1") & ","
            mSql = mSql & ParamMark("Personlawaddr2") & ","
            mSql = mSql & ParamMark("Persontel") & ","
            mSql = mSql & ParamMark("Personmobile") & ","
            mSql = mSql & ParamMark("Personmail") & ","
            mSql = mSql & ParamMark("Personpictpath") & ","
            mSql = mSql & ParamMark("Saleteam") & ","
            mSql = mSql & ParamMark("Prguser") & ","
            mSql = mSql & ParamMark("Passwords") & ","
            mSql = mSql & ParamMark("Personlevel") & ")"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Persontitle", TxtPersontitle.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Personnickname", TxtPersonnickname.Text)
                .Parameters.AddWithValue("@Department", ComboDepartment.Text)
                .Parameters.AddWithValue("@Positions", TxtPositions.Text)
                .Parameters.AddWithValue("@Personaddr1", TxtPersonaddr1.Text)
                .Parameters.AddWithValue("@Personaddr2", TxtPersonaddr2.Text)
                .Parameters.AddWithValue("@Personlawaddr1", TxtPersonlawaddr1.Text)
                .Parameters.AddWithValue("@Personlawaddr2", TxtPersonlawaddr2.Text)
                .Parameters.AddWithValue("@Persontel", TxtPersontel.Text)
                .Parameters.AddWithValue("@Personmobile", TxtPersonmobile.Text)
                .Parameters.AddWithValue("@Personmail", TxtPersonmail.Text)
                .Parameters.AddWithValue("@Personpictpath", TxtPersonpictpath.Text)
                .Parameters.AddWithValue("@Saleteam", TxtSaleteam.Text)
                ' Only the first character of the combo text is stored. For example, a combo text
                ' of "Abc" is saved as "A". ShowPersoncode relies on this when it treats a stored
                ' Personlevel of "A" as the second combo entry.
                .Parameters.AddWithValue("@Prguser", Mid(ComboPrguser.Text, 1, 1))
                .Parameters.AddWithValue("@Passwords", TxtPasswords.Text)
                .Parameters.AddWithValue("@Personlevel", Mid(ComboPersonlevel.Text, 1, 1))
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            '----------------------------------------------------------
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtPersoncode.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtPersoncode.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtPersoncode.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commit covers the Docno counter, the new row and the "A" log entry at once.
            myTr.Commit()
            ' Autorun is one-shot, so the next add uses the typed code unless the Autorun button
            ' is pressed again.
            mChkrundoc = "N"
            myConn.Close()
            ' Whether the form is emptied after a successful save depends on the shared
            ' myClearText setting.
            If myClearText = "Y" Then
                ClearText()
            End If

            Exit Try

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' Rollback is wrapped in its own Try because it can throw, for example when the
                ' failure happened before the transaction was started. Its error is dropped so the
                ' first message is the one the user sees.
                myTr.Rollback()
            Catch
            End Try
            Exit Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates every editable column of an existing person inside one transaction, together with an
    ''' "E" log entry. It first confirms that the code exists and shows the not-found message if it
    ''' does not. Personcode itself is only the key and is never changed.
    ''' </summary>
    Private Sub EditData()
        Dim mSql As String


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
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        mSql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Existence check inside the same transaction as the update that follows.
            mSql = "Select * From  Personcode Where Personcode=" & ParamMark("Personcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = False Then

                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Try
            End If
            mySqldr.Close()

            mSql = "Update Personcode Set "
            mSql = mSql & "Persontitle=" & ParamMark("Persontitle") & ","
            mSql = mSql & "Personname=" & ParamMark("Personname") & ","
            mSql = mSql & "Personnickname=" & ParamMark("Personnickname") & ","
            mSql = mSql & "Department=" & ParamMark("Department") & ","
            mSql = mSql & "Positions=" & ParamMark("Positions") & ","
            mSql = mSql & "Personaddr1=" & ParamMark("Personaddr1") & ","
            mSql = mSql & "Personaddr2=" & ParamMark("Personaddr2") & ","
            mSql = mSql & "Personlawaddr1=" & ParamMark("Personlawaddr1") & ","
            mSql = mSql & "Personlawaddr2=" & ParamMark("Personlawaddr2") & ","
            mSql = mSql & "Persontel=" & ParamMark("Persontel") & ","
            mSql = mSql & "Personmobile=" & ParamMark("Personmobile") & ","
            mSql = mSql & "Personmail=" & ParamMark("Personmail") & ","
            mSql = mSql & "Personpictpath=" & ParamMark("Personpictpath") & ","
            mSql = mSql & "Saleteam=" & ParamMark("Saleteam") & ","
            mSql = mSql & "Prguser=" & ParamMark("Prguser") & ","
            mSql = mSql & "Passwords=" & ParamMark("Passwords") & ","
            mSql = mSql & "Personlevel=" & ParamMark("Personlevel") & " "
            ' Personcode comes last in the SQL, so its parameter is added last below. This keeps
            ' positional OleDb binding aligned.
            mSql = mSql & "Where Personcode=" & ParamMark("Personcode")


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Persontitle", TxtPersontitle.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Personnickname", TxtPersonnickname.Text)
                .Parameters.AddWithValue("@Department", ComboDepartment.Text)
                .Parameters.AddWithValue("@Positions", TxtPositions.Text)
                .Parameters.AddWithValue("@Personaddr1", TxtPersonaddr1.Text)
                .Parameters.AddWithValue("@Personaddr2", TxtPersonaddr2.Text)
                .Parameters.AddWithValue("@Personlawaddr1", TxtPersonlawaddr1.Text)
                .Parameters.AddWithValue("@Personlawaddr2", TxtPersonlawaddr2.Text)
                .Parameters.AddWithValue("@Persontel", TxtPersontel.Text)
                .Parameters.AddWithValue("@Personmobile", TxtPersonmobile.Text)
                .Parameters.AddWithValue("@Personmail", TxtPersonmail.Text)
                .Parameters.AddWithValue("@Personpictpath", TxtPersonpictpath.Text)
                .Parameters.AddWithValue("@Saleteam", TxtSaleteam.Text)
                .Parameters.AddWithValue("@Prguser", Mid(ComboPrguser.Text, 1, 1))
                .Parameters.AddWithValue("@Passwords", TxtPasswords.Text)
                .Parameters.AddWithValue("@Personlevel", Mid(ComboPersonlevel.Text, 1, 1))
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            '----------------------------------------------------------
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtPersoncode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtPersoncode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtPersoncode.Text, "E", "", myConn, myCmd, myTr)
            End Select

            ' Commit covers the update and its log entry together.
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If

            Exit Try

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Try
        Finally
            ' Runs on success, failure and not-found alike. The title always returns to Add mode,
            ' so a second save without reloading the record would be treated as an insert.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to Add mode with every field blank. It releases the photo, reloads
    ''' departments from the database, clears the autorun flag, puts both single-letter combos back
    ''' on their first entry and focuses the code box.
    ''' </summary>
    Private Sub ClearText()

        Me.Text = SetMode(mFormtext, "Add")
        ' Disposing the image releases the file handle that Image.FromFile keeps open on the photo
        ' file.
        If Picture.Image IsNot Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
        ' Runs before the fields are blanked, so the ComboDepartment.Text assignment below clears
        ' the first department that ShowCombo just selected.
        ShowCombo()
        TxtPersoncode.Text = ""
        mChkrundoc = "N"
        TxtPersontitle.Text = ""
        TxtPersonname.Text = ""
        TxtPersonnickname.Text = ""
        ComboDepartment.Text = ""
        TxtPositions.Text = ""
        TxtPersonaddr1.Text = ""
        TxtPersonaddr2.Text = ""
        TxtPersonlawaddr1.Text = ""
        TxtPersonlawaddr2.Text = ""
        TxtPersontel.Text = ""
        TxtPersonmobile.Text = ""
        TxtPersonmail.Text = ""
        TxtSaleteam.Text = ""
        ' Needs at least one item in ComboPrguser. Setting index 0 on an empty combo throws.
        ComboPrguser.SelectedIndex = 0
        TxtPersonpictpath.Text = ""
        TxtPasswords.Text = ""
        ComboPersonlevel.SelectedIndex = 0
        TxtPersoncode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the person with the current code, after the permission, blank-code and confirmation
    ''' checks. It confirms that the row exists and then deletes it and writes a "D" log entry in
    ''' one transaction. After a successful commit the form is always cleared, whatever myClearText
    ''' holds.
    ''' </summary>
    Private Sub DeleteData()

        Dim mSql As String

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
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        

        mSql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The existence check shares the transaction with the delete, so both see the same
            ' committed data.
            mSql = "Select * From Personcode Where Personcode=" & ParamMark("Personcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = False Then

                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Try
            End If
            mySqldr.Close()

            mSql = "Delete From  Personcode "
            mSql = mSql & "Where Personcode=" & ParamMark("Personcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            '----------------------------------------------------------

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtPersoncode.Text, "D", "", myConn, myCmd, myTr)
            End Select

            ' Commit covers the delete and its log entry together.
            myTr.Commit()

            myConn.Close()
            ClearText()

            Exit Try

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Try
        Finally
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies both lines of the first address pair into the second pair, overwriting what was
    ''' there.
    ''' </summary>
    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        TxtPersonlawaddr1.Text = TxtPersonaddr1.Text
        TxtPersonlawaddr2.Text = TxtPersonaddr2.Text
    End Sub

    ''' <summary>
    ''' Lets the user pick a photo. The chosen full path is stored in TxtPersonpictpath, and that
    ''' path is what gets saved to the database, not the image itself.
    ''' </summary>
    Private Sub BtnOpenfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpenfile.Click

        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 1 preselects the Jpg entry.
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        TxtPersonpictpath.Text = OpenFileDialog.FileName
        If TxtPersonpictpath.TextLength > 0 Then
            ClearPicture()
            ' The previous image is disposed first so its file handle is released. An unreadable
            ' or non-image file throws here and is not caught in this handler.
            Picture.Image = Image.FromFile(TxtPersonpictpath.Text)
        End If

    End Sub

    ''' <summary>
    ''' Opens the person lookup dialog and reads its result from the shared myFormParameterStrA
    ''' variable after the dialog closes. A blank result means nothing was chosen and leaves the
    ''' form unchanged.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click

        Dim objForm As New Frm_seekpersoncode
        With objForm
            .Location = New Point(129, 101)
            objForm.ShowDialog(Me)
            objForm.Dispose()
        End With

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Loads one person by code into the form and switches the title to Edit mode when the code
    ''' exists. An unknown code leaves the fields and the mode as they were, except that the photo
    ''' is always cleared first.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mSql As String

        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        ClearPicture()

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
       

        mSql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Personcode Where Personcode=" & ParamMark("Personcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Edit mode is set before the fields are filled, so SaveData will run EditData for
                ' this record.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersontitle.Text = mySqldr.Item("Persontitle")
                TxtPersonname.Text = mySqldr.Item("Personname")
                TxtPersonnickname.Text = mySqldr.Item("Personnickname")
                ComboPrguser.Text = mySqldr.Item("Prguser")
                TxtPersonaddr1.Text = mySqldr.Item("Personaddr1")
                TxtPersonaddr2.Text = mySqldr.Item("Personaddr2")
                TxtPersonlawaddr1.Text = mySqldr.Item("Personlawaddr1")
                TxtPersonlawaddr2.Text = mySqldr.Item("Personlawaddr2")
                TxtPersontel.Text = mySqldr.Item("Persontel")
                TxtPersonmobile.Text = mySqldr.Item("Personmobile")
                TxtPersonmail.Text = mySqldr.Item("Personmail")
                ComboDepartment.Text = mySqldr.Item("Department")
                TxtPasswords.Text = mySqldr.Item("Passwords")
                ComboPersonlevel.Text = mySqldr.Item("Personlevel")
                TxtPositions.Text = mySqldr.Item("Positions")
                TxtSaleteam.Text = mySqldr.Item("Saleteam")
                TxtPersonpictpath.Text = mySqldr.Item("Personpictpath")

                ' The stored single letter decides the combo position. "A" selects the second
                ' entry and anything else selects the first. This replaces the text assigned a few
                ' lines above.
                If mySqldr.Item("Personlevel") = "A" Then
                    ComboPersonlevel.SelectedIndex = 1
                Else
                    ComboPersonlevel.SelectedIndex = 0
                End If


                ' The photo is loaded only when the stored path still exists on this machine. A
                ' missing file simply leaves the picture box empty.
                If TxtPersonpictpath.TextLength > 0 Then
                    If File.Exists(TxtPersonpictpath.Text) Then
                        ClearPicture()
                        Picture.Image = Image.FromFile(TxtPersonpictpath.Text)
                    Else
                        If Picture.Image IsNot Nothing Then
                            Picture.Image.Dispose()
                            Picture.Image = Nothing
                        End If
                    End If

                End If
                mySqldr.Close()


            End If
            myConn.Close()

            Exit Try

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Disposes and detaches the current photo so its file can be reopened or replaced.
    ''' </summary>
    Private Sub ClearPicture()
        If Picture.Image IsNot Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" builds the report Rep_personcode.mrt and shows it, and any other value opens it in the
    ''' designer. Each mode is gated by its own permission. After the report window returns, a "P"
    ''' or "S" log entry is written in a short transaction.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mSql As String
        Dim mReportstring As String

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
       

        ' The report object is created before the Try, so the loading and compiling below are
        ' covered by the error handler.
        Dim report As New StiReport()
        mReportstring = myReportPath & "\Rep_personcode.mrt"
        mSql = ""

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            '-----------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------
            mSql = "Select * From Personcode Where Personcode=" & ParamMark("Personcode")
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            ' A single parameter is added, so the "?" placeholder for OleDb and the named one for
            ' the other providers both bind without any ordering concern.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Personcode")
            ' Only printing requires a matching record. The designer still opens with an empty
            ' Personcode table, so the layout can be edited without a saved person.
            If mChkprintdata = "P" Then
                If ds.Tables("Personcode").Rows.Count = 0 Then
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(mReportstring)
            ' The script is compiled before the Companyname and Printname variables are set and
            ' the data is registered. This is the order in which these steps are done here.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report.RegData(ds)
            ' Show and Design both block until the report window closes, so the log entry below is
            ' written only after the user is done with it.
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtPersoncode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtPersoncode.Text, "S", "", myConn, myCmd, myTr)
                    End If

                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtPersoncode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtPersoncode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtPersoncode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtPersoncode.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()

            myConn.Close()
            Exit Try

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Try
        Finally
            ' Finally also runs after the Exit Sub in the no-record branch above, so the cursor
            ' and connection are always restored.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new record with an automatic code. It forces Add mode, sets the autorun flag so
    ''' that AddData reserves the number, and shows a preview of the next code.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
        TxtPersoncode.Focus()
    End Sub

    ''' <summary>
    ''' Previews the next running code from Docno without changing the counter. The real number is
    ''' taken again in AddData, so the saved code can differ from this preview if another save moves
    ''' the counter in between.
    ''' </summary>
    Private Sub Rundoc()
        Dim mSql As String

        If myRunDoc = "N" Then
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
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
     
        mSql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Only the first Docno row is read, using the same prefix and counter columns that
            ' AddData uses.
            mSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Same formula as in AddData. For example, a counter of 41 shows the prefix
                ' followed by RunDigit(42).
                TxtPersoncode.Text = Trim(mySqldr.Item("Personcoderef")) & RunDigit(mySqldr.Item("Personcoderun") + 1)
            End If
            mySqldr.Read()
            myConn.Close()
            Exit Try

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Try
        End Try

    End Sub

    ''' <summary>
    ''' Opens the sale team lookup dialog and copies a nonblank result from myFormParameterStrA into
    ''' TxtSaleteam. A blank result leaves the current value.
    ''' </summary>
    Private Sub BtnSeekteam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekteam.Click


        Dim objForm As New Frm_seeksaleteam
        With objForm
            .Location = New Point(129, 101)
            objForm.ShowDialog(Me)
            objForm.Dispose()
        End With

        If Trim(myFormParameterStrA).Length > 0 Then
            TxtSaleteam.Text = myFormParameterStrA
        End If

    End Sub

    ''' <summary>
    ''' Leaving the code box with a nonblank code loads that person if one exists. This is how
    ''' typing a known code switches the form to Edit mode without using the lookup button.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If Trim(TxtPersoncode.Text).Length > 0 Then
            ShowPersoncode(TxtPersoncode.Text)
        End If
    End Sub

End Class
