Imports Stimulsoft.Report

''' <summary>Code-table editor for Taskcode (Taskcode, Taskdes), written after Frm_problemcode.</summary>
Public Class Frm_taskcode
    ''' <summary>
    ''' Each right stays "Y" unless CleckPermission finds a Permission row. The checks below look
    ''' only for "N", so any other stored value, including an empty one, counts as allowed.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' This is the base title captured at load. SetMode builds the Add and Edit titles from it, and
    ''' ChkMode later reads the mode back out of Me.Text.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' These are default texts. SetLanguage replaces them from MSG lines keyed ERR, ADD, EDT, DEL,
    ''' WAN, NFD or DUP. mErrorMsg is used as a prefix with the exception message appended.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_taskcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The order matters. Language text is applied before mFormtext is taken, so the base title
        ' reflects whatever SetLanguage changed. Permissions are read before ClearText puts the
        ' form into Add mode.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The file is named after the form and holds one comma-separated entry per line. The first
        ' field picks the handler: control texts, the form itself, tool-strip items, or MSG lines
        ' that overwrite the message fields.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFilename) = False Then Exit Sub
        Using objReader As IO.StreamReader = IO.File.OpenText(mFilename)
            Dim mItemstr() As String
            Dim mControlname As String
            Dim mLineStr As String = objReader.ReadLine
            Do Until mLineStr Is Nothing
                mItemstr = Split(mLineStr, ",")
                mControlname = Trim(mItemstr(0))
                If mControlname = "LAB" Or mControlname = "BTN" Or mControlname = "CKB" Or mControlname = "TOT" Or mControlname = "GRB" Or mControlname = "TAB" Then ShowLangText(Me, TabControl, ToolTip, mItemstr)
                If mControlname = "FRM" Then ShowLangForm(Me, mItemstr)
                If mControlname = "TST" Or mControlname = "TSP" Then ShowLangToolStrip(Me, mItemstr)
                If mControlname = "MSG" Then
                    If mItemstr(1) = "ADD" Then mAddMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "EDT" Then mEditMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "WAN" Then mWarningMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "DUP" Then mDupMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mItemstr(1), mItemstr)
                    If mItemstr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mItemstr(1), mItemstr)
                End If
                ' Reading stops at the first blank line, as in every other screen.
                mLineStr = objReader.ReadLine
                ' At end of file ReadLine returns Nothing, and Trim turns that into an empty
                ' string, so this check also ends the loop there. The Do Until test only stops an
                ' empty file.
                If Trim(mLineStr).Length = 0 Then Exit Do
            Loop
        End Using
    End Sub

    Private Sub Frm_taskcode_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move forward by sending Tab, and Up moves back with Shift+Tab. The
        ' function keys repeat the tool-strip actions.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' F12 replaces the title with SwitchMode's result. SaveData chooses insert or update from
        ' that title, so this is how the user switches paths for the code on screen.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        If e.Control And e.KeyCode = Keys.L Then
            ' The language editor receives this form's name through the shared
            ' myFormParameterStrA. It is not offered when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim ShowLanguage As New Frm_language
                ShowLanguage.Location = New Point(129, 101)
                ShowLanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_taskcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Swallowing the Enter character leaves the Tab sent by KeyDown as Enter's only effect.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>Makes and opens the shared connection and command for the database type.</summary>
    Private Sub OpenConn()
        ' Values 0, 1 and 2 pick the OleDb, SQL Server or MySQL classes. Every call puts a new
        ' open connection and command into the shared myConn and myCmd, so each caller closes
        ' myConn in a Finally block.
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

    ''' <summary>
    ''' Writes the audit entry through the shared connection, command and transaction, using the
    ''' title, form name and code on screen. Callers begin the transaction before calling and commit
    ''' after, so the log and the data change succeed or roll back together.
    ''' </summary>
    Private Sub SaveLog(ByVal mEvent As String)
        Select Case myDatabasetype
            Case 0
                SaveLogAccess(Me.Text, Me.Name, Me.TxtTaskcode.Text, mEvent, "", myConn, myCmd, myTr)
            Case 1
                SaveLogSQLServer(Me.Text, Me.Name, Me.TxtTaskcode.Text, mEvent, "", myConn, myCmd, myTr)
            Case 2
                SaveLogMySQL(Me.Text, Me.Name, Me.TxtTaskcode.Text, mEvent, "", myConn, myCmd, myTr)
        End Select
    End Sub

    ''' <summary>No Permission row leaves every right at "Y".</summary>
    Private Sub CleckPermission()
        Try
            OpenConn()
            With myCmd
                ' Parameters are added in the order their placeholders appear in the SQL. OleDb
                ' binds by position, not by name, so this order must be kept.
                .CommandText = "Select * From Permission Where Personcode=@Personcode And Formname=@Formname"
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
                mySqldr = .ExecuteReader
            End With
            If mySqldr.Read() Then
                ' Values are upper-cased, so "n" also denies. Save is disabled only when both add
                ' and edit are denied, because it serves both. With Canadd "N" and Canedit "Y",
                ' Save stays enabled and AddData just returns.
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
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>True when the code is stored; runs in the open transaction.</summary>
    Private Function FindCode() As Boolean
        With myCmd
            .CommandText = "Select * From Taskcode Where Taskcode=@Taskcode"
            ' This assignment also covers the Insert, Update or Delete that follows on the same
            ' myCmd. FindCode must therefore run after BeginTransaction and before the caller's
            ' own statement. SqlClient rejects a command on a connection with a pending
            ' transaction unless the command's Transaction is set.
            .Transaction = myTr
            .Parameters.AddWithValue("@Taskcode", Me.TxtTaskcode.Text)
            mySqldr = .ExecuteReader
            FindCode = mySqldr.HasRows
            ' The reader is closed before returning because the same connection must run the next
            ' command.
            mySqldr.Close()
            .Parameters.Clear()
        End With
    End Function

    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>The mode in the title (ClearText, ShowTaskcode, F12) picks insert or update.</summary>
    Private Sub SaveData()
        ' The Save button is already disabled in this case, but F2 reaches SaveData directly, so
        ' the check is repeated here.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' Only an empty box is refused. EditData and DeleteData trim first, so a code of spaces
        ' passes this check and goes on to FindCode.
        If Me.TxtTaskcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The question comes before the connection opens, so answering No touches nothing in the
        ' database.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            If FindCode() Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaving from inside the Try writes nothing. The Finally block closes the
                ' connection without a Commit.
                Exit Sub
            End If
            With myCmd
                .CommandText = "Insert Into Taskcode (Taskcode,Taskdes) Values (@Taskcode,@Taskdes)"
                .Parameters.AddWithValue("@Taskcode", Me.TxtTaskcode.Text)
                .Parameters.AddWithValue("@Taskdes", Me.TxtTaskdes.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' The log row is written only after the insert succeeds, inside the same transaction,
            ' so one Commit covers both.
            SaveLog("A")
            myTr.Commit()
            myConn.Close()
            ' myClearText is a shared setting. When it is not "Y", the entered values stay on
            ' screen and the title stays in Add mode.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' The Rollback is wrapped in its own Try because the error may have come from
                ' OpenConn, before any transaction existed, or from Commit. Its own failure is
                ' ignored, so the first error is the one shown.
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(Me.TxtTaskcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' An update needs the row to exist. An unknown code shows the not-found message and
            ' leaves through the Finally block.
            If Not FindCode() Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            With myCmd
                .CommandText = "Update Taskcode Set Taskdes=@Taskdes Where Taskcode=@Taskcode"
                ' @Taskdes is added before @Taskcode to match their order in the Update text,
                ' which OleDb's positional binding requires.
                .Parameters.AddWithValue("@Taskdes", Me.TxtTaskdes.Text)
                .Parameters.AddWithValue("@Taskcode", Me.TxtTaskcode.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            SaveLog("E")
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Every path past the confirmation puts the title back in Add mode, even when the
            ' loaded record stays on screen. For example, with myClearText not "Y", pressing F2
            ' again on the same code takes the insert path and stops at the duplicate message.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' Resetting the title to Add mode makes the next F2 an insert.
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtTaskcode.Text = ""
        Me.TxtTaskdes.Text = ""
        ' Focus returns to the code box, so its Leave handler runs once the user types a code and
        ' moves on.
        Me.TxtTaskcode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(sender As Object, e As EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(Me.TxtTaskcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Deleting a code that is not stored stops here with the not-found message.
            If Not FindCode() Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            With myCmd
                .CommandText = "Delete From Taskcode Where Taskcode=@Taskcode"
                .Parameters.AddWithValue("@Taskcode", Me.TxtTaskcode.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            SaveLog("D")
            myTr.Commit()
            myConn.Close()
            ' Unlike add and edit, a successful delete always clears the screen, whatever
            ' myClearText holds.
            ClearText()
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

    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        Dim myFormSeek As New Frm_seektaskcode
        myFormSeek.Location = New Point(129, 101)
        myFormSeek.ShowDialog(Me)
        ' The dialog can be disposed before its result is read because the chosen code comes back
        ' in the shared myFormParameterStrA. A blank value means nothing was picked, and the
        ' screen is left as it is.
        myFormSeek.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then ShowTaskcode(myFormParameterStrA)
    End Sub

    Private Sub TxtTaskcode_Leave(sender As Object, e As EventArgs) Handles TxtTaskcode.Leave
        ' Leaving the code box with any text looks the code up. Typing a stored code and tabbing
        ' away switches to Edit mode with its description. An unknown code keeps the typed text
        ' and the current mode.
        If Me.TxtTaskcode.Text.Length > 0 Then ShowTaskcode(Me.TxtTaskcode.Text)
    End Sub

    ''' <summary>A stored code is loaded and the title goes to Edit mode; an unknown one changes nothing.</summary>
    Private Sub ShowTaskcode(ByVal SeekCode As String)
        Try
            OpenConn()
            With myCmd
                .CommandText = "Select * From Taskcode Where Taskcode=@Taskcode"
                .Parameters.AddWithValue("@Taskcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            If mySqldr.Read() Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' The box is refilled from the stored value, so it shows the key exactly as the
                ' database holds it.
                Me.TxtTaskcode.Text = mySqldr.Item("Taskcode").ToString
                Me.TxtTaskdes.Text = mySqldr.Item("Taskdes").ToString
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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

    ''' <summary>"P" previews the whole table (refused when empty), any other value opens the designer.</summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' A preview needs the print right, and any other value needs the design right, matching
        ' the button each path serves.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Dim report As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            OpenConn()
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
            End Select
            ' The whole table is read in code order; nothing typed on screen filters it.
            myCmd.CommandText = "Select * From Taskcode Order By Taskcode"
            myAdapter.SelectCommand = myCmd
            Dim myDs As New DataSet
            ' The connection is already open, so Fill leaves it open for the log write further
            ' down.
            myAdapter.Fill(myDs, "Taskcode")
            ' Only a preview refuses an empty table. The designer still opens with no rows so the
            ' layout can be edited.
            If mChkprintdata = "P" And myDs.Tables("Taskcode").Rows.Count = 0 Then
                ' The cursor is reset before the message box, because the Finally block runs only
                ' after the box is closed.
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(myReportPath & "\Rep_taskcode.mrt")
            ' The report variables are assigned on the compiled report, so Compile comes first.
            ' RegData then supplies the DataSet holding the Taskcode table.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report.RegData(myDs)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If
            ' The log is written only after the preview or designer returns, in its own short
            ' transaction. It records "P" for a preview and "S" for a design session.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog(IIf(mChkprintdata = "P", "P", "S"))
            myTr.Commit()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
