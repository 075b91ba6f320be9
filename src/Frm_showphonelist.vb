''' <summary>
''' Lists phone-call records from the Phonelist table for a date range, narrowed by a contains-match
''' on one of four columns, and lets the user delete that matching set, print or design a report,
''' open a linked file, or pass a row on to another form. Loading reads the language file, loads
''' permissions, and then resets the filters, which runs the search. Connection, command, adapter,
''' reader and transaction objects are shared variables declared outside the class. Each operation
''' re-creates them for myDatabasetype (0 OleDb, 1 SqlClient, 2 MySql) and opens and closes its own
''' connection. Permission flags start at "Y", and only a matching Permission row can turn them to
''' "N".
''' </summary>
Public Class Frm_showphonelist
    ''' <summary>
    ''' Every permission defaults to "Y". If no Permission row matches or the lookup throws, all
    ''' actions stay allowed. CleckPermission overwrites these flags with the upper-cased column
    ''' values.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' These are the default message texts. SetLanguage replaces each one with the MSG line whose
    ''' second field is its code (ERR, ADD, EDT, DEL, WAN, NFD, DUP). mErrorMsg is shown in front of
    ''' every exception message.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private Sub Frm_showphonelist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        ' The caption is captured before SetLanguage runs, so mFormtext keeps the caption from
        ' before any FRM line is applied.
        mFormtext = Me.Text
        Call SetLanguage()
        ' Permissions are loaded before the first search so the toolbar buttons are already
        ' disabled. ClearText itself calls SeekData, so the call after it repeats the same search
        ' with the same filters.
        Call CleckPermission()
        Call ClearText()
        Call SeekData()
    End Sub
    Sub SetLanguage()
        ' The file is StartupPath\Language\<form name>.ns. If it is missing, the captions and the
        ' default messages above stay as they are.
        Dim myPath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(myPath) = False Then
            Exit Sub
        End If
        Dim myStrmReader As System.IO.StreamReader = System.IO.File.OpenText(myPath)
        Try
            Dim mystr As String = myStrmReader.ReadLine

            Dim myline() As String
            Dim mytext As String
            While Not mystr Is Nothing
                ' Each line is split on commas. Field 0 is a tag that chooses which helper applies
                ' the line, so "MSG,DEL,..." replaces mDeleteMsg through ShowLangMSG.
                myline = Split(mystr, ",")
                mytext = Trim(myline(0))
                If mytext = "LAB" Or mytext = "BTN" Or mytext = "CKB" Or mytext = "TOT" Or mytext = "GRB" Or mytext = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, myline)
                End If
                If mytext = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, myline)
                End If
                If mytext = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, myline)
                End If
                If mytext = "FRM" Then
                    Call ShowLangForm(Me, myline)
                End If
                If mytext = "TST" Or mytext = "TSP" Then
                    Call ShowLangToolStrip(Me, myline)
                End If
                If mytext = "MSG" Then
                    If myline(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(myline(1), myline)
                    End If
                    If myline(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(myline(1), myline)
                    End If
                    If myline(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(myline(1), myline)
                    End If
                    If myline(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(myline(1), myline)
                    End If
                    If myline(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(myline(1), myline)
                    End If
                    If myline(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(myline(1), myline)
                    End If
                    If myline(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myline(1), myline)
                    End If
                End If
                If mytext = "GRD" Then
                    Call ShowLangGrid(Me, GridView, myline)
                End If
                mystr = myStrmReader.ReadLine()
                ' VB's Trim turns Nothing into "". Reading therefore stops both at end of file and
                ' at the first blank line, and any lines after a blank one are ignored.
                If Trim(mystr).Length = 0 Then Exit While
            End While
            myStrmReader.Close()
        Finally
            ' Finally disposes the reader even when a helper throws partway through the file.
            If Not myStrmReader Is Nothing Then
                DirectCast(myStrmReader, IDisposable).Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's name, then disables the
    ''' delete, print and design buttons wherever the flag is "N".
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String = ""
        Dim myFormName As String = Me.Name
        Dim myParamUser As String = "@Personcode"
        Dim myParamForm As String = "@Formname"
        ' OleDb uses positional "?" placeholders, so its parameters bind in the order they are
        ' added: Personcode first, then Formname, matching the SQL. The "@" names matter only for
        ' SqlClient and MySql.
        If myDatabasetype = 0 Then
            myParamUser = "?"
            myParamForm = "?"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Permission Where Personcode=" & myParamUser & " "
            mySQL = mySQL & "And Formname=" & myParamForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormName)
                mySqldr = .ExecuteReader
            End With
            ' Read is called once, so if several rows match, only the first row's flags are used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' On failure the flags keep their current values, which are the "Y" defaults when this
            ' runs from Load.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reruns the search with whatever dates, radio choice and text are currently entered.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()

    End Sub
    ''' <summary>
    ''' The dates go into the SQL as literal text through SeekDate, and only the search text is a
    ''' parameter. The text is wrapped in % for a contains-match: typing 08 binds "%08%", which
    ''' matches any value containing 08. Empty text binds "%%", which matches every non-null value
    ''' but still skips rows where the column is NULL. If no radio button is checked, mySQL stays
    ''' "", the command fails, and the error message is shown.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mySQL As String = ""
        Dim mySeekParam As String = "@Seek"
        If myDatabasetype = 0 Then mySeekParam = "?"

        If RadioButton1.Checked = True Then
            mySQL = "Select * From Phonelist Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            mySQL = mySQL & " And " & SeekDate(TxtEndday.DateTime) & " And Arname Like " & mySeekParam & " Order By Days,Times"
        End If
        If RadioButton2.Checked = True Then
            mySQL = "Select * From Phonelist Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            mySQL = mySQL & " And " & SeekDate(TxtEndday.DateTime) & " And Arcode Like " & mySeekParam & " Order By Days,Times"
        End If
        If RadioButton3.Checked = True Then
            mySQL = "Select * From Phonelist Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            mySQL = mySQL & " And " & SeekDate(TxtEndday.DateTime) & " And Arprovince Like " & mySeekParam & " Order By Days,Times"
        End If
        If RadioButton4.Checked = True Then
            mySQL = "Select * From Phonelist Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            mySQL = mySQL & " And " & SeekDate(TxtEndday.DateTime) & " And PhoneNo Like " & mySeekParam & " Order By Days,Times"
        End If
        Dim myTable As DataSet
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case Is = 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            ' The parameter is always added as "@Seek". With OleDb the name is ignored and the
            ' value binds to the single "?".
            myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            myTable = New DataSet
            myAdapter.Fill(myTable, "Phonelist")
            ' The grid is bound to a new table on each search, replacing the previous results.
            ' Rows come ordered by Days, then Times.
            GridControl.DataSource = myTable.Tables("Phonelist")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the range to today only, clears the search text, selects the first column (Arname),
    ''' and reloads the grid.
    ''' </summary>
    Private Sub ClearText()
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab. The function keys
    ''' mirror the toolbar: F3 delete, F4 clear, F5 print, F6 design, F9 close. F12 changes the
    ''' caption through SwitchMode.
    ''' </summary>
    Private Sub Frm_showphonelist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New Point(129, 101)
                myFrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_showphonelist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The Enter character is swallowed so that controls do not act on it as well, since
        ' KeyDown has already turned it into a Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes every row matching the filters in one statement, not only the focused grid row.
    ''' Without delete permission it does nothing and shows no message. The row count checked below
    ''' comes from the last search, while the DELETE is built from the controls' current values.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
        Else
            If GridView.RowCount = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Dim myans As Windows.Forms.DialogResult
                myans = MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If myans = DialogResult.No Then Exit Sub
                Select Case myDatabasetype
                    Case Is = 0
                        myConn = New OleDb.OleDbConnection
                        myCmd = New OleDb.OleDbCommand
                    Case Is = 1
                        myConn = New SqlClient.SqlConnection
                        myCmd = New SqlClient.SqlCommand
                    Case Is = 2
                        myConn = New MySql.Data.MySqlClient.MySqlConnection
                        myCmd = New MySql.Data.MySqlClient.MySqlCommand
                End Select
                Dim mySQL As String = ""
                Dim mySeekParam As String = "@Seek"
                If myDatabasetype = 0 Then mySeekParam = "?"
                Try
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    ' The command must be linked to this transaction through its Transaction
                    ' property. SqlClient refuses to run a command on a connection that has a
                    ' pending transaction unless the command is linked to it.
                    myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    ' Deletes exactly what SeekData shows: the date range and the chosen column.
                    mySQL = "Delete From Phonelist Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
                    mySQL = mySQL & " And " & SeekDate(TxtEndday.DateTime) & " "
                    If RadioButton1.Checked = True Then
                        mySQL = mySQL & " And Arname Like " & mySeekParam & " "
                    End If
                    If RadioButton2.Checked = True Then
                        mySQL = mySQL & " And Arcode Like " & mySeekParam & " "
                    End If
                    If RadioButton3.Checked = True Then
                        mySQL = mySQL & " And Arprovince Like " & mySeekParam & " "
                    End If
                    If RadioButton4.Checked = True Then
                        mySQL = mySQL & " And Phoneno Like " & mySeekParam & " "
                    End If

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        ' The parameter binds the same way as in SeekData: positionally for OleDb,
                        ' by "@Seek" for the other providers.
                        .Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
                        .ExecuteNonQuery()
                    End With
                    ' After commit, ClearText resets the filters to today and reloads the grid, so
                    ' the deleted rows disappear from view.
                    myTr.Commit()
                    Call ClearText()
                Catch ex As Exception
                    MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Rollback gets its own Try because it can itself throw, for example when the
                    ' connection is already broken. Any such failure is ignored after the original
                    ' error has been shown.
                    Try
                        myTr.Rollback()
                    Catch
                    End Try
                Finally
                    myConn.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused row into shared parameters. StrA holds Arcode. StrB holds six fields
    ''' joined by ";" in the order Arname;Arsectorcode;Arsectordes;ID;Callcenteradd;Refdoc. StrC
    ''' holds Phoneno. The target form name goes into myFormDataShow, and the main form's TimerShow
    ''' is started at 100 ms; this method opens nothing itself. If any read throws, for example
    ''' ID.ToString on a missing value, the remaining assignments and the timer start are skipped
    ''' without any message.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Arcode")
            myFormParameterStrB = GridView.GetFocusedRowCellValue("Arname") & ";" & GridView.GetFocusedRowCellValue("Arsectorcode") & ";" & GridView.GetFocusedRowCellValue("Arsectordes") & ";" & GridView.GetFocusedRowCellValue("ID").ToString & ";" & _
            GridView.GetFocusedRowCellValue("Callcenteradd") & ";" & GridView.GetFocusedRowCellValue("Refdoc")
            myFormParameterStrC = GridView.GetFocusedRowCellValue("Phoneno")
            myFormDataShow = "Frm_callcenterphone"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    ''' <summary>
    ''' "P" shows the report and any other value opens the designer, each checked against its own
    ''' permission flag. The report data uses only the date range, ignoring the search column and
    ''' text, and is ordered by Days, then Times.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection()
            Case Is = 1
                myConn = New SqlClient.SqlConnection()
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection()
        End Select
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mReportFile As String = myReportPath & "\Rep_phonelist.mrt"
        Dim mySQL As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Phonelist Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            mySQL = mySQL & " And " & SeekDate(TxtEndday.DateTime) & " Order By Days,Times"
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case Is = 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            Dim myTable As DataSet = New DataSet
            myAdapter.Fill(myTable, "Phonelist")
            ' With no rows, the not-found message is shown and the method returns before the
            ' report file is loaded. Finally still resets the cursor and closes the connection.
            If myTable.Tables("Phonelist").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            ' The script language is set before Load, and the report is compiled before the
            ' Companyname and Printname values and the dataset (table "Phonelist") are supplied to
            ' it.
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(mReportFile)
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myTable)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' The path box is cleared first, so it stays empty when the grid has no rows or the Filepath
    ''' read throws.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        TxtFilepath.Text = ""
        If GridView.RowCount = 0 Then Exit Sub
        Try
            TxtFilepath.Text = GridView.GetFocusedRowCellValue("Filepath")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A blank or whitespace-only path is ignored. Otherwise the text goes straight to
    ''' Process.Start, which opens a file path with its associated application.
    ''' </summary>
    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        If Trim(TxtFilepath.Text).Length > 0 Then
            System.Diagnostics.Process.Start(TxtFilepath.Text)
        End If
    End Sub
End Class
