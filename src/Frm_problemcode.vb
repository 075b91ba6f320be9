' Maintains the Problemcode table: a code typed into the code box, or picked in a seek dialog,
' loads its record, and the toolbar or function keys add, update or delete that record or print or
' design a Stimulsoft report of every code. The Permission row for the current user and form, read
' once at load, sets flags that disable toolbar buttons and are checked again inside each action.
' Every database action builds fresh shared objects (myConn, myCmd, mySqldr, myTr, myAdapter) for
' the provider chosen by myDatabasetype, and writes or deletes inside one transaction together
' with a log entry. The form title carries the Add or Edit mode: ClearText and ShowProblemcode set
' it, and SaveData reads it to choose between inserting and updating.
Imports Stimulsoft.Report

Public Class Frm_problemcode
    ''' <summary>
    ''' Permission flags default to "Y"; only an exact "N" (the database values are upper-cased)
    ''' blocks an action, so with no Permission row every action is allowed.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Base title captured at load; SetMode builds the Add and Edit titles from it, so the mode
    ''' text never piles up on itself.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts, shown until SetLanguage replaces them from MSG lines; mErrorMsg is
    ''' always followed by the exception message.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Order matters: the language is applied before the title is captured, so mFormtext holds the
    ''' translated title, and permissions are read before ClearText puts the form into Add mode.
    ''' </summary>
    Private Sub Frm_problemcode_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The language file is "<form Name>.ns" in a Language folder under the startup path; if it
        ' is missing, the captions and default messages stay as they are.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFilename) = False Then
            Exit Sub
        End If
        Using objReader As IO.StreamReader = IO.File.OpenText(mFilename)
            Dim mLineStr As String = ""
            Dim mItemstr() As String
            Dim mControlname As String
            mLineStr = objReader.ReadLine
            Do Until mLineStr Is Nothing
                ' Fields are comma-separated, so no field can itself contain a comma; the first
                ' field is a tag saying which kind of item the line sets.
                mItemstr = Split(mLineStr, ",")
                mControlname = Trim(mItemstr(0))
                ' Captions for labels, buttons, check boxes, tooltips, group boxes and tabs all go
                ' through ShowLangText; an unknown tag is skipped.
                If mControlname = "LAB" Or mControlname = "BTN" Or mControlname = "CKB" Or mControlname = "TOT" Or mControlname = "GRB" Or mControlname = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mItemstr)
                End If
                If mControlname = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mItemstr)
                End If
                If mControlname = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mItemstr)
                End If
                If mControlname = "FRM" Then
                    Call ShowLangForm(Me, mItemstr)
                End If
                If mControlname = "TST" Or mControlname = "TSP" Then
                    Call ShowLangToolStrip(Me, mItemstr)
                End If
                ' MSG lines need a second field holding the key; for example "MSG,DEL,..."
                ' replaces mDeleteMsg with what ShowLangMSG returns for that line.
                If mControlname = "MSG" Then
                    If mItemstr(1) = "ADD" Then mAddMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "EDT" Then mEditMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "WAN" Then mWarningMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "DUP" Then mDupMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mItemstr(1), mItemstr)
                End If
                mLineStr = objReader.ReadLine
                ' Reading stops at the first blank or whitespace-only line; Trim of Nothing gives
                ' an empty string, so this test also ends the loop at end of file.
                If Trim(mLineStr).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub Frm_problemcode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus to the next control and Up to the previous one by sending Tab
        ' or Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' Function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F5 print, F6 design, F9
        ' close; F12 toggles the title mode through SwitchMode.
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
        ' Ctrl+L opens the language editor unless myVersion is "SS"; the form's own name reaches
        ' that dialog only through the global myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim ShowLanguage As New Frm_language
                ShowLanguage.Location = New Point(129, 101)
                ShowLanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_problemcode_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled
        ' and not passed on to the control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Loads this user's permission flags for this form and disables the matching toolbar buttons;
    ''' it runs once, from Load.
    ''' </summary>
    Private Sub CleckPermission()
        ' Values 0, 1 and 2 select OleDb, SQL Server or MySQL objects; any other value creates
        ' nothing and leaves the shared objects as they were. Every other method repeats this
        ' switch.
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
        Dim FormToCheck As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The row is matched on the user code and this form's Name, so renaming the form makes
            ' the lookup miss and leaves all flags at "Y".
            mSQL = "Select * From Permission Where Personcode=@Personcode "
            mSQL = mSQL & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", FormToCheck)
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is read; when none exists the flags keep their defaults and no
            ' button is disabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save serves both inserting and updating, so it is disabled only when adding and
                ' editing are both refused.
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
            ' The parameters are cleared because PrintData does not build its own command and
            ' hands this shared myCmd to the log routine.
            myCmd.Parameters.Clear()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Chooses between insert and update from the title mode: "A" goes to AddData and anything else
    ''' to EditData, each of which checks its own permission again.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

#Region "Call sub AddData,sub EditData"
    ''' <summary>
    ''' Inserts a new Problemcode row after a confirmation and a duplicate check, then logs action
    ''' "A", all inside one transaction.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then
            Exit Sub
        End If
        ' The length is tested without trimming here, so a code made only of spaces passes this
        ' check.
        If Me.TxtProblemcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' A fresh connection and command are built on every call, so nothing from an earlier
        ' action remains on them.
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
            ' The duplicate check, the insert and the log entry share this transaction, so either
            ' all of them are committed or none.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Select * From  Problemcode Where Problemcode =@Problemcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Problemcode", Me.TxtProblemcode.Text)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is tested; HasRows reports whether the query returned
            ' any row at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' On a duplicate the method exits without committing; the Finally block below
                ' still closes the connection.
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The reader must be closed and the parameters cleared before the same command runs
            ' the insert, which adds its own @Problemcode again.
            myCmd.Parameters.Clear()
            mSQL = "Insert Into Problemcode (Problemcode,Problemdes,Problemsol1,Problemsol2,Problemsol3,Problemsol4,Problemsol5,Problemfile)"
            mSQL = mSQL & " Values (@Problemcode,"
            mSQL = mSQL & "@Problemdes,"
            mSQL = mSQL & "@Problemsol1,"
            mSQL = mSQL & "@Problemsol2,"
            mSQL = mSQL & "@Problemsol3,"
            mSQL = mSQL & "@Problemsol4,"
            mSQL = mSQL & "@Problemsol5,"
            mSQL = mSQL & "@Problemfile)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                ' Parameters are added in the same order as the placeholders, because the OleDb
                ' provider binds them by position, not by name.
                .Parameters.AddWithValue("@Problemcode", Me.TxtProblemcode.Text)
                .Parameters.AddWithValue("@Problemdes", Me.TxtProblemdes.Text)
                .Parameters.AddWithValue("@Problemsol1", Me.TxtProblemsol1.Text)
                .Parameters.AddWithValue("@Problemsol2", Me.TxtProblemsol2.Text)
                .Parameters.AddWithValue("@Problemsol3", Me.TxtProblemsol3.Text)
                .Parameters.AddWithValue("@Problemsol4", Me.TxtProblemsol4.Text)
                .Parameters.AddWithValue("@Problemsol5", Me.TxtProblemsol5.Text)
                .Parameters.AddWithValue("@Problemfile", Me.TxtProblemfile.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' The log entry uses the same connection, command and transaction, so it is committed
            ' or rolled back together with the insert.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtProblemcode.Text, "A", "",
                                  myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtProblemcode.Text, "A", "",
                                     myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtProblemcode.Text, "A", "",
                                 myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' The global myClearText decides whether the form is emptied after a successful save;
            ' otherwise the entered values stay on screen.
            If myClearText = "Y" Then
                ClearText()
            End If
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

    ''' <summary>
    ''' Updates every column except the code itself, which serves as the key, after checking that
    ''' the row exists; logs action "E" in the same transaction.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' Unlike AddData, the code is trimmed before the empty test, so a code of only spaces is
        ' refused.
        If Trim(Me.TxtProblemcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Select * From  Problemcode Where Problemcode=@Problemcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Problemcode", Me.TxtProblemcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A missing code shows the not-found message and leaves without writing anything; the
            ' Finally block still runs.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' The code is used only in the WHERE clause, so changing the code box and saving edits
            ' another row or reports not-found; it never renames a record.
            mSQL = " Update Problemcode Set"
            mSQL = mSQL & " Problemdes=@Problemdes,"
            mSQL = mSQL & " Problemsol1=@Problemsol1,"
            mSQL = mSQL & " Problemsol2=@Problemsol2,"
            mSQL = mSQL & " Problemsol3=@Problemsol3,"
            mSQL = mSQL & " Problemsol4=@Problemsol4,"
            mSQL = mSQL & " Problemsol5=@Problemsol5,"
            mSQL = mSQL & " Problemfile=@Problemfile "
            mSQL = mSQL & " Where Problemcode=@Problemcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Problemdes", Me.TxtProblemdes.Text)
                .Parameters.AddWithValue("@Problemsol1", Me.TxtProblemsol1.Text)
                .Parameters.AddWithValue("@Problemsol2", Me.TxtProblemsol2.Text)
                .Parameters.AddWithValue("@Problemsol3", Me.TxtProblemsol3.Text)
                .Parameters.AddWithValue("@Problemsol4", Me.TxtProblemsol4.Text)
                .Parameters.AddWithValue("@Problemsol5", Me.TxtProblemsol5.Text)
                .Parameters.AddWithValue("@Problemfile", Me.TxtProblemfile.Text)
                ' @Problemcode is added last because it is the last placeholder in the statement
                ' and OleDb binds by position.
                .Parameters.AddWithValue("@Problemcode", Me.TxtProblemcode.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtProblemcode.Text, "E", "",
                                  myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtProblemcode.Text, "E", "",
                                     myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtProblemcode.Text, "E", "",
                                 myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch ex1 As Exception
            End Try
        Finally
            ' Any path that reaches the Try (success, not-found or failure) puts the title back
            ' into Add mode; the field values stay unless ClearText ran.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
#End Region

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form into Add mode and empties every field, then focuses the code box so the next
    ''' code typed is looked up when focus leaves it.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtProblemcode.Text = ""
        Me.TxtProblemdes.Text = ""
        Me.TxtProblemsol1.Text = ""
        Me.TxtProblemsol2.Text = ""
        Me.TxtProblemsol3.Text = ""
        Me.TxtProblemsol4.Text = ""
        Me.TxtProblemsol5.Text = ""
        Me.TxtProblemfile.Text = ""
        Me.TxtProblemcode.Focus()
    End Sub

    ''' <summary>
    ''' Only the chosen path is stored in the Problemfile field; the file itself is neither read nor
    ''' copied.
    ''' </summary>
    Private Sub BtnOpenfile_Click(sender As System.Object, e As System.EventArgs) Handles BtnOpenfile.Click
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Me.TxtProblemfile.Text = OpenFileDialog.FileName

    End Sub

    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the record for the code shown after a confirmation and an existence check, and logs
    ''' action "D" in the same transaction.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(Me.TxtProblemcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Select * From Problemcode  "
            mSQL = mSQL & "Where Problemcode=@Problemcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Problemcode", Me.TxtProblemcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' The record is removed by its code alone; at most the rows with that code are
            ' deleted.
            mSQL = "Delete From Problemcode "
            mSQL = mSQL & "Where Problemcode=@Problemcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Problemcode", Me.TxtProblemcode.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtProblemcode.Text, "D", "",
                                  myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtProblemcode.Text, "D", "",
                                     myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtProblemcode.Text, "D", "",
                                 myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' After a delete the form is always cleared, whatever myClearText holds.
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

    ''' <summary>
    ''' The seek dialog hands its choice back through the global myFormParameterStrA; an empty or
    ''' whitespace-only value there means nothing is loaded.
    ''' </summary>
    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        Dim myFormSeek As New Frm_seekproblemcode
        myFormSeek.Location = New Point(129, 101)
        myFormSeek.ShowDialog(Me)
        myFormSeek.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowProblemcode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Leaving a non-empty code box looks the code up; a known code switches to Edit mode, and an
    ''' unknown one leaves Add mode and the typed values untouched.
    ''' </summary>
    Private Sub TxtProblemcode_Leave(sender As Object, e As System.EventArgs) Handles TxtProblemcode.Leave
        If Me.TxtProblemcode.Text.Length > 0 Then
            ShowProblemcode(Me.TxtProblemcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Loads one record by code into the fields and sets Edit mode; read only, so no transaction or
    ''' log entry is used.
    ''' </summary>
    Private Sub ShowProblemcode(ByVal SeekCode As String)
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
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Problemcode Where Problemcode=@Problemcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Problemcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When no row matches, the title and the fields are left as they were.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' Each column value is converted to String on assignment; a NULL column makes the
                ' conversion throw, the Catch shows the error, and the Edit title plus any fields
                ' filled before it remain.
                Me.TxtProblemcode.Text = mySqldr.Item("Problemcode")
                Me.TxtProblemdes.Text = mySqldr.Item("Problemdes")
                Me.TxtProblemsol1.Text = mySqldr.Item("Problemsol1")
                Me.TxtProblemsol2.Text = mySqldr.Item("Problemsol2")
                Me.TxtProblemsol3.Text = mySqldr.Item("Problemsol3")
                Me.TxtProblemsol4.Text = mySqldr.Item("Problemsol4")
                Me.TxtProblemsol5.Text = mySqldr.Item("Problemsol5")
                Me.TxtProblemfile.Text = mySqldr.Item("Problemfile")
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report and needs the print flag; any other value opens the report designer
    ''' and needs the design flag.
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
        ' Only a connection is built here; the log calls below reuse whatever myCmd the last other
        ' method left, with its parameters cleared.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim report As New StiReport
        ' The report layout is loaded from Rep_problemcode.mrt in the folder held by myReportPath.
        Dim FileName As String = myReportPath & "\Rep_problemcode.mrt"
        Dim mSQL As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The report always covers the whole table ordered by code, whatever record is on
            ' screen.
            mSQL = "Select * From Problemcode Order By Problemcode"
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
            Dim myDs As New DataSet
            ' Fill leaves an already open connection open, so the transaction below can still be
            ' started on it.
            myAdapter.Fill(myDs, "Problemcode")
            ' Only previewing needs rows; the designer opens even on an empty table so the layout
            ' can still be edited.
            If mChkprintdata = "P" Then
                If myDs.Tables("Problemcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(FileName)
            ' The report is compiled before its variables are set, so Companyname and Printname
            ' are assigned on the compiled report.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report.RegData(myDs)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If
            ' This transaction holds only the log entry, written after the report has been shown
            ' or designed.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Previewing logs "P" and designing logs "S", each with the code currently in the code
            ' box, which may be empty.
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtProblemcode.Text, "P", "",
                                      myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtProblemcode.Text, "S", "",
                                      myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtProblemcode.Text, "P", "",
                                         myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtProblemcode.Text, "S", "",
                                      myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtProblemcode.Text, "P", "",
                                     myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtProblemcode.Text, "S", "",
                                     myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is restored on every path, including after an error.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
