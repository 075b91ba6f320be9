' Maintains message documents, each made of a head row in Messagehead (number, three dates,
' subject, user) and numbered lines in Messagedetail that are edited through a grid, with add,
' edit, delete, print preview and report design. The working mode is kept in the form title:
' ClearText and BtnAutorun set Add, ShowMessage sets Edit when a number is found, and SaveData
' reads the mode back through ChkMode to choose AddData or EditData. Each database method builds a
' new connection from myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) into the shared globals
' myConn, myCmd, mySqldr, myAdapter and myTr, so one call's objects replace the previous call's.
' Writes run in one ReadCommitted transaction that also records an audit entry through the
' matching SaveLog helper. Permission flags loaded at startup gate saving, deleting, printing and
' design, and a language file can replace captions and message texts.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_message
    ''' <summary>
    ''' Permission flags start as "Y", so each action stays allowed unless CleckPermission finds a
    ''' Permission row for this user and form that sets it to "N". Only the value "N", after
    ''' upper-casing, blocks an action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the title as it stands after SetLanguage runs at load. ClearText, BtnAutorun and
    ''' ShowMessage derive the Add or Edit title from this base rather than from the current title.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Is "Y" only between BtnAutorun and the next ClearText. While it is "Y", AddData takes the
    ''' number from the Docno counter table and advances it inside the save transaction, replacing
    ''' whatever TxtDocno holds.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = True
    Dim mChkPolicy As Boolean = True
    ''' <summary>
    ''' These are the default message texts. SetLanguage replaces any of them for which the language
    ''' file has an MSG line. mErrorMsg is put in front of every exception message shown by the
    ''' database methods.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรหัสผู้ที่สามารถดูข้อมูลได้ โปรดตรวจสอบ ! "
    Dim mWarningMsg3 As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function
    ''' <summary>
    ''' The command is passed as Object and used late-bound, so one helper serves OleDb, SQL Server
    ''' and MySQL commands alike. The name always gets "@", which OleDb does not use because it
    ''' matches by position. A Nothing value is stored as an empty string, so a missing text is sent
    ''' as "" rather than a database null.
    ''' </summary>
    Private Sub AddParam(ByVal mCommand As Object, ByVal mName As String, ByVal mValue As Object)
        If mValue Is Nothing Then mValue = ""
        mCommand.Parameters.AddWithValue("@" & mName, mValue)
    End Sub
    Private Sub Frm_message_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Language is applied before the title is saved, so mFormtext holds the title as the
        ' language file left it. Permissions are then loaded before any record is shown.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Text
        CleckPermission()
        ' A document number already in TxtDocno when the form loads is opened directly in Edit
        ' mode through ShowMessage; otherwise the form starts blank in Add mode.
        If Trim(TxtDocno.Text).Length = 0 Then
            ClearText()
        Else
            ShowMessage(TxtDocno.Text)
        End If
    End Sub
    Private Sub SetLanguage()
        Dim mstr, mtrandoc As String
        Dim mArray() As String
        Dim strfile As String
        ' The language file path is the startup folder, then Language, then the form name with the
        ' extension .ns. When that file is absent, every caption and message keeps its built-in
        ' default.
        strfile = Application.StartupPath + "\Language\" + Name + ".ns"
        If IO.File.Exists(strfile) = False Then
            Exit Sub
        End If
        Using sr As IO.StreamReader = IO.File.OpenText(strfile)
            mstr = sr.ReadLine
            ' Each line is comma-separated, and its first field is a tag that picks the helper
            ' applying it. MSG lines carry a key in the second field (ADD, EDT, DEL, WAN, WAN1 to
            ' WAN3, DUP, NFD, ERR) that chooses which message text is replaced. Tags and keys not
            ' listed here are skipped.
            Do While Not mstr Is Nothing
                mArray = Split(mstr, ",", , vbBinaryCompare)
                mtrandoc = Trim(mArray(0))
                If mtrandoc = "LAB" Or mtrandoc = "BTN" Or mtrandoc = "CKB" Or mtrandoc = "TOT" Or mtrandoc = "GRB" Or mtrandoc = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mArray)
                End If
                If mtrandoc = "RBT" Then
                    ShowLangRadio(Me, TabControl, mArray)
                End If
                If mtrandoc = "CMB" Then
                    ShowLangCombo(Me, TabControl, mArray)
                End If
                If mtrandoc = "FRM" Then
                    ShowLangForm(Me, mArray)
                End If
                If mtrandoc = "GRD" Then
                    ShowLangGrid(Me, GridView, mArray)
                End If
                If mtrandoc = "TST" Or mtrandoc = "TSP" Then
                    ShowLangToolStrip(Me, mArray)
                End If
                If mtrandoc = "MSG" Then
                    If mArray(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                End If
                mstr = sr.ReadLine()
                ' Trim turns the Nothing returned at end of file into an empty string. Reading
                ' therefore stops at the end of the file or at the first blank line, whichever
                ' comes first, and lines after a blank line are never applied.
                If Trim(mstr).Length = 0 Then
                    Exit Do
                End If
            Loop
            sr.Close()
        End Using
    End Sub
    Private Sub Frm_message_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While KeyPreview is on, the form sees keys first. Enter and Down move focus forward as
        ' Tab would, and Up moves back with Shift+Tab. F2, F3, F4, F5, F6, F9 and F12 run save,
        ' delete, clear, preview, design, close and mode switch. GridView_GotFocus turns
        ' KeyPreview off while the grid has focus.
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
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Name
                Dim ofrm As New Frm_language
                ofrm.Location = New Point(129, 101)
                ofrm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_message_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is already turned into a Tab in KeyDown. Marking its character handled keeps that
        ' keystroke from also reaching the focused control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQL As String = ""
        Dim mform As String = Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Looks up the Permission row for the current user (myUserCode) and this form's Name.
            ' Only the first row read is used; with no row, every flag keeps its default "Y".
            mSQL = "Select * From Permission Where Personcode=" & ParamName("Personcode") & " "
            mSQL += "And Formname=" & ParamName("Formname") & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                AddParam(myCmd, "Personcode", myUserCode)
                AddParam(myCmd, "Formname", mform)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so a stored "n" blocks just as "N" does. Any other
                ' value, empty included, leaves the action allowed.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' One Save button serves both adding and editing, so it is disabled only when both
                ' are denied. SaveData, AddData and EditData still check their own flags. For
                ' example, Canadd "N" with Canedit "Y" keeps the button enabled, but saving in Add
                ' mode then returns from AddData without doing anything.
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
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Resets the form to a new, empty document in Add mode. The three dates go to today, the
        ' subject is emptied, and SetTemp rebuilds the grid with blank lines.
        Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        mChkrundoc = "N"
        TxtDays.DateTime = Date.Now
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtMessagesubject.Text = ""
        SetTemp()
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
    Private Sub SetTemp()
        mChkLoop = False
        Dim mSQL As String = ""
        Dim i As Integer = 0
        Dim mSet As DataSet
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Binding the grid to this result gives it Messagedetail's columns, so Messageitem and
            ' Messagedes exist before blank lines are added below.
            mSQL = "Select * From Messagedetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
            End Select
            mSet = New DataSet
            myAdapter.Fill(mSet, "Messagedetail")
            GridControl.DataSource = mSet.Tables("Messagedetail")
            ' Runs for i = 0 to 20, adding 21 lines. Each line takes the grid's current RowCount
            ' as its Messageitem, so the numbers rise as lines are added. Each also gets an empty
            ' description, which AddData and EditData skip when storing.
            For i = 0 To 20
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Messageitem"), GridView.RowCount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Messagedes"), "")
            Next
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub
    Private Sub Rundoc()
        Dim mSQL As String = ""
        ' Numbering is switched off entirely when the global myRunDoc is "N".
        If myRunDoc = "N" Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Only the first row of Docno is read: Messagedocref is the prefix and Messagedocrun
            ' is the run value. With prefix P and a run of 41, the box shows P followed by
            ' RunDigit(42). The counter itself is not changed here.
            mSQL = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The number is only a preview at this point. AddData reads the counter again
                ' inside its transaction before storing it.
                TxtDocno.Text = mySqldr.Item("Messagedocref") & RunDigit(mySqldr.Item("Messagedocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Save does nothing when both adding and editing are denied. Otherwise the title's mode,
        ' as read by ChkMode, picks the path: "A" adds, and any other value edits.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        Select Case ChkMode(Text)
            Case "A"
                AddData()
            Case Else
                EditData()
        End Select
    End Sub
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' Moving focus through the grid and on to TxtDays takes focus off the grid before its rows
        ' are read below.
        GridView.Focus()
        TxtDays.Focus()
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Blank lines alone are refused, so the head is never saved without detail rows.
        Dim vCheck As Boolean = False
        For j As Integer = 0 To GridView.RowCount - 1
            If Trim(GridView.GetRowCellValue(j, "Messagedes").ToString).Length > 0 Then vCheck = True
        Next
        If vCheck = False Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQL As String = ""
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' One ReadCommitted transaction spans the numbering, the duplicate check, the head,
            ' the lines and the audit row, and any exception rolls all of it back.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' With myRunDoc and mChkrundoc both "Y", the number shown earlier by Rundoc is
            ' replaced by a fresh one read inside the transaction, and Messagedocrun is written
            ' back as the value read plus one. For example, a run of 41 gives RunDigit(42) in the
            ' box and stores 42.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSQL = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtDocno.Text = mySqldr.Item("Messagedocref") & RunDigit(mySqldr.Item("Messagedocrun") + 1)
                        i = mySqldr.Item("Messagedocrun")
                        i = i + 1
                        mySqldr.Close()
                        mSQL = "Update Docno Set Messagedocrun=" & i & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' Covers the case where Docno had no rows and the reader was not closed above;
                    ' closing a reader that is already closed is allowed.
                    mySqldr.Close()
                End If
            End If
            ' The duplicate check runs in the same transaction. If the number already exists, the
            ' add stops with the duplicate message and the connection closes without Commit, so
            ' nothing from this transaction is kept, including a counter advance made above.
            mSQL = "Select * From Messagehead Where Docno=" & ParamName("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' Dates are written as quoted text produced by CheckDate. Docno, subject and user go
            ' in as parameters in the order Docno, Messagesubject, Usercode, which matches the
            ' marker order that OleDb needs.
            mSQL = "Insert Into Messagehead (Docno,Days,Beginday,Endday,Messagesubject,Usercode)"
            mSQL += " Values (" & ParamName("Docno") & ","
            mSQL += "'" & CheckDate(TxtDays.DateTime) & "',"
            mSQL += "'" & CheckDate(TxtBeginday.DateTime) & "',"
            mSQL += "'" & CheckDate(TxtEndday.DateTime) & "',"
            mSQL += "" & ParamName("Messagesubject") & ","
            mSQL += "" & ParamName("Usercode") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Docno", TxtDocno.Text)
                AddParam(myCmd, "Messagesubject", TxtMessagesubject.Text)
                AddParam(myCmd, "Usercode", myUserCode)
                .ExecuteNonQuery()
            End With
            ' Lines are walked by moving the grid's focused row down from the first and reading
            ' that row each time. Lines with an empty description are skipped. Messageitem is
            ' written from the grid value as it stands, so any gaps in the numbering are stored as
            ' they are.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Messagedes").ToString.Length > 0 Then
                    mSQL = "Insert Into Messagedetail(Docno,Messageitem,Messagedes)"
                    mSQL += " Values (" & ParamName("Docno") & ","
                    mSQL += "" & GridView.GetFocusedRowCellValue("Messageitem") & ","
                    mSQL += "" & ParamName("Messagedes") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddParam(myCmd, "Docno", TxtDocno.Text)
                        AddParam(myCmd, "Messagedes", GridView.GetFocusedRowCellValue("Messagedes").ToString)
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            GridView.MoveFirst()
            ' Parameters left from the last insert are cleared so the shared command reaches the
            ' log helper empty. The helper also gets the open connection and transaction, so the
            ' audit row ("A" for an add) commits or rolls back together with the document.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select
            ' After Commit, the form is cleared for the next document only when the global
            ' myClearText is "Y"; otherwise the saved document stays on screen.
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback is wrapped so that a failure in it is dropped and only the first error
            ' message is shown. Such a failure can occur, for example, when the error came before
            ' BeginTransaction ran.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        GridView.Focus()
        TxtDays.Focus()
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Edit mode only requires that the grid has at least one line. Unlike AddData, it does not
        ' require a non-empty description, so an edit can leave the document with no detail rows.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQL As String = ""
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The head must still exist. When it is gone, the edit stops with the not-found
            ' message and nothing is written.
            mSQL = "Select * From Messagehead Where Docno=" & ParamName("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The head keeps its number while its dates, subject and Usercode are rewritten, so
            ' Usercode ends up as the user who saved last. Parameters are added in the marker
            ' order Messagesubject, Usercode, Docno.
            mSQL = "Update Messagehead Set "
            mSQL += "Days='" & CheckDate(TxtDays.DateTime) & "',"
            mSQL += "Beginday='" & CheckDate(TxtBeginday.DateTime) & "',"
            mSQL += "Endday='" & CheckDate(TxtEndday.DateTime) & "',"
            mSQL += " Messagesubject=" & ParamName("Messagesubject") & ","
            mSQL += " Usercode=" & ParamName("Usercode") & " "
            mSQL += " Where Docno=" & ParamName("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Messagesubject", TxtMessagesubject.Text)
                AddParam(myCmd, "Usercode", myUserCode)
                AddParam(myCmd, "Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            ' The detail lines are replaced as a whole. Every stored line for the number is
            ' deleted, then the grid's non-empty lines are inserted again below. Lines removed
            ' from the grid therefore vanish, and Messageitem values are taken as they now stand.
            mSQL = "Delete From Messagedetail "
            mSQL += "Where Docno=" & ParamName("Docno") & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Messagedes").ToString.Length > 0 Then
                    mSQL = "Insert Into Messagedetail(Docno,Messageitem,Messagedes)"
                    mSQL += " Values (" & ParamName("Docno") & ","
                    mSQL += "" & GridView.GetFocusedRowCellValue("Messageitem") & ","
                    mSQL += "" & ParamName("Messagedes") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddParam(myCmd, "Docno", TxtDocno.Text)
                        AddParam(myCmd, "Messagedes", GridView.GetFocusedRowCellValue("Messagedes").ToString)
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            GridView.MoveFirst()
            ' The audit row is marked "E" and shares the transaction, so a failed log write also
            ' undoes the edit.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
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
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The head must exist before anything is deleted; otherwise the not-found message is
            ' shown and the transaction is dropped uncommitted.
            mSQL = "Select * From Messagehead  Where Docno=" & ParamName("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' Head and lines are deleted in one transaction, so a failure on either leaves both in
            ' place after the rollback.
            mSQL = "Delete From Messagehead "
            mSQL += "Where Docno=" & ParamName("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            mSQL = "Delete From Messagedetail "
            mSQL += "Where Docno=" & ParamName("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam(myCmd, "Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' After a delete the form is always cleared, whatever myClearText says, because the
            ' number shown no longer exists.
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
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The seek dialog hands back its choice through the shared myFormParameterStrA, which
        ' Ctrl+L also uses for the form name. A blank value leaves the current document as it is.
        Dim OFrm As New Frm_seekmessage
        OFrm.Location = New Point(129, 101)
        OFrm.ShowDialog(Me)
        OFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowMessage(myFormParameterStrA)
        End If
        TxtDocno.Focus()
    End Sub
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Leaving the number box looks the number up. A match loads it in Edit mode, while no
        ' match leaves the fields and the title's mode untouched, so a new number typed in Add
        ' mode stays an add.
        If TxtDocno.Text.Length > 0 Then
            ShowMessage(TxtDocno.Text)
        End If
    End Sub
    Private Sub ShowMessage(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Messagehead Where Docno=" & ParamName("Docno") & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                AddParam(myCmd, "Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' On a match the title switches to Edit and the head fields are filled from the row.
            ' Dates are assigned through the boxes' Text, so they take the stored values in text
            ' form. The reader is closed before the detail query because the adapter uses the same
            ' connection next.
            If mySqldr.HasRows = True Then
                Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.Text = mySqldr.Item("Days")
                TxtBeginday.Text = mySqldr.Item("Beginday")
                TxtEndday.Text = mySqldr.Item("Endday")
                TxtMessagesubject.Text = mySqldr.Item("Messagesubject")
                mySqldr.Close()
                ' Lines load in Messageitem order and replace the grid's data source, dropping any
                ' unsaved lines. When nothing matches, the grid is left as it is.
                mSQL = "Select * From Messagedetail Where Docno=" & ParamName("Docno") & " Order By Messageitem"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                AddParam(myAdapter.SelectCommand, "Docno", SeekCode)
                Dim mSet As New DataSet()
                myAdapter.Fill(mSet, "Messagedetail")
                GridControl.DataSource = mSet.Tables("Messagedetail")
                mySqldr.Close()
            End If
            ' This second close covers the not-found path, where the reader is still open.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" opens the report preview and requires Canprint. Any other value opens the designer
        ' and requires Candesign.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim rptFile As String
        Dim mSQL As String = ""
        Dim mSet As DataSet
        Dim mReportfile As New Stimulsoft.Report.StiReport
        rptFile = myReportPath + "\Rep_message.mrt"
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' View_message, filtered on the number shown in the box, supplies all the report data.
            ' With no rows, the method stops before loading the report, and Finally still resets
            ' the cursor and closes the connection.
            mSQL = "Select * From View_message where Docno=" & ParamName("Docno") & " Order By Docno"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
            End Select
            AddParam(myAdapter.SelectCommand, "Docno", TxtDocno.Text)
            mSet = New DataSet
            myAdapter.Fill(mSet, "View_message")
            If mSet.Tables("View_message").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The template Rep_message.mrt is loaded from myReportPath and compiled. Its
            ' Companyname and Printname variables are then set from myCompanyName and myUserName,
            ' and the filled DataSet is registered as the report's data.
            With mReportfile
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(rptFile)
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                .RegData(CType(mSet, DataSet))
            End With
            If mChkprintdata = "P" Then
                mReportfile.Show()
            Else
                mReportfile.Design()
            End If
            ' The audit row is written in its own transaction after the report is shown: "P" for a
            ' preview, "S" for the designer. PrintData creates no command of its own, so it passes
            ' along whatever command an earlier method left in myCmd, clearing its parameters when
            ' there is one.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            If myCmd IsNot Nothing Then myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Text, Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Text, Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Text, Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Text, Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Text, Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Text, Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clicking R switches to Add mode and arms numbering from the Docno table for the next add.
    ''' ClearText sets mChkrundoc back to "N", so a number typed after a save is kept as typed.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        ' Rundoc only shows the next number; the stored counter moves only when AddData commits.
        Rundoc()
        TxtDocno.Focus()
    End Sub
    ''' <summary>
    ''' A line added here takes its Messageitem one above the highest existing one, so it
    ''' continues the numbering after the existing lines.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridView.RowCount - 1
            ' Val reads the leading number of the text, so an empty or non-numeric Messageitem
            ' counts as 0. With lines numbered 1, 2 and 5, the new line gets 6.
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridView.GetRowCellValue(i, "Messageitem")))))
        Next
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Messageitem"), mMaxItem + 1)
        GridView.SetFocusedRowCellValue(GridView.Columns("Messagedes"), "")
        mChkLoop = True
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Removes the focused line from the grid only. The database changes on the next save, when
        ' EditData rewrites all lines, and the remaining numbers keep their gaps until BtmAdj
        ' renumbers them.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub
    Private Sub BtmAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmAdj.Click
        ' Renumbers every line from 1 to RowCount in the grid's current order by walking the
        ' focused row downward. For example, lines numbered 1, 3 and 7 become 1, 2 and 3.
        GridView.MoveFirst()
        For i As Integer = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Messageitem"), i)
            GridView.MoveNext()
        Next
        GridView.MoveFirst()
    End Sub
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Form-level key preview is off while the grid has focus, so Enter and the arrow keys are
        ' not turned into Tab moves there. GridView_KeyDown repeats the function keys, and
        ' LostFocus turns preview back on.
        KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        ' Uses the same function-key map as the form's KeyDown, without the Enter, arrow and
        ' Ctrl+L handling.
        If e.KeyCode = Keys.F2 Then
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
            Text = SwitchMode(Text)
        End If
    End Sub
End Class
