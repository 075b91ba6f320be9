' Builds task-detail reports from View_task for an update-date range, plus one of seven criteria
' chosen with RadioButton1 to RadioButton7, and opens each report in the Stimulsoft viewer or
' designer. On load the form applies a per-form language file, reads the user's Permission row and
' resets the inputs. The radio handlers then show only the inputs the chosen criterion needs. A
' code criterion can be filled from a lookup dialog, whose result comes back through the shared
' myFormParameterStrA and is checked by ShowData. Queries run on the shared myConn, myCmd,
' myAdapter and mySqldr for the provider that myDatabasetype selects, and codes are bound through
' SqlParam followed by AddSqlParams.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports System.IO
Imports Stimulsoft.Report
''' <summary>
''' Holds the permission flags, the localisable messages and the queue of pending query values.
''' Connections, readers, user details and report settings come from shared module-level variables.
''' </summary>
Public Class Frm_reptaskdetail
    ''' <summary>
    ''' Permission flags default to Y, so every action stays available when CleckPermission finds no
    ''' Permission row for this user and form. The stored values are upper-cased, so a lower-case n
    ''' also disables an action.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    Private mChkrundoc As String = "N"
    ''' <summary>
    ''' Set to False while ClearText resets the controls and back to True once the reset has
    ''' finished.
    ''' </summary>
    Private mChkLoop As Boolean = False
    ''' <summary>
    ''' Default messages stay in use until SetLanguage replaces them from MSG lines with the keys
    ''' ERR, WAN1, WAN2, NFD and DUP. mErrorMsg is always shown in front of the exception text.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Values queued by SqlParam in the order their placeholders appear in the SQL text.
    ''' AddSqlParams binds them and then empties the list. Each query routine clears the list first,
    ''' so values left behind by a failed earlier query cannot shift the numbering.
    ''' </summary>
    Private mSqlParams As New List(Of Object)

    ''' <summary>
    ''' The language step runs before mFormtext captures the caption, so the stored caption is the
    ''' translated one. Permissions are read before ClearText, so the print and design toolbar items
    ''' are already disabled when the form first appears.
    ''' </summary>
    Private Sub Frm_reptaskdetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
#Region "Language"
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder, one comma-separated entry per
    ''' line, and passes each line to a shared helper chosen by its first field. When the file is
    ''' absent, the designer texts and the default messages stay in place.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFilename) Then
            Exit Sub
        End If

        Dim mLine As String
        Dim mField() As String
        Dim mCode As String
        Using objReader As StreamReader = File.OpenText(mFilename)
            ' The status combo is emptied before any line is processed, so entries set in the
            ' designer do not survive once a language file exists.
            Me.ComboTaskstatus.Items.Clear()
            mLine = objReader.ReadLine
            Do Until (mLine Is Nothing)
                ' Lines are split on every comma with no quoting, so a translated text that
                ' contains a comma shifts all the fields after it.
                mField = Split(mLine, ",")
                mCode = Trim(mField(0))
                ' Six control codes share one helper, which also receives the TabControl and the
                ' ToolTip component.
                If mCode = "LAB" Or mCode = "BTN" Or mCode = "CHB" Or mCode = "TOT" Or mCode = "GRB" Or mCode = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mField) 'แสดงหัวข้อ
                End If
                If mCode = "RBT" Then
                    ShowLangRadio(Me, TabControl, mField)
                End If
                If mCode = "CMB" Then
                    ShowLangCombo(Me, TabControl, mField)
                End If
                If mCode = "FRM" Then
                    ShowLangForm(Me, mField)
                End If
                If mCode = "TST" Or mCode = "TSP" Then
                    ShowLangToolStrip(Me, mField)
                End If
                ' MSG lines carry their message key in the second field. Only the five keys below
                ' are recognised; any other key is read and ignored.
                If mCode = "MSG" Then
                    If mField(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mField(1), mField)
                    If mField(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mField(1), mField)
                    If mField(1) = "DUP" Then mDupMsg = ShowLangMSG(mField(1), mField)
                    If mField(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mField(1), mField)
                    If mField(1) = "ERR" Then mErrorMsg = ShowLangMSG(mField(1), mField)
                End If
                mLine = objReader.ReadLine
                ' Reading stops at the first blank line as well as at the end of the file. Trim of
                ' Nothing gives an empty string, so the final ReadLine returning Nothing also
                ' exits here.
                If Trim(mLine).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. F4 resets the
    ''' form, F5 previews the report, F6 opens the designer and F9 closes the form. F5 and F6 go
    ''' through PrintData, so the permission flags apply to these keys as well as to the toolbar.
    ''' </summary>
    Private Sub Frm_reptaskdetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim GetData As New Frm_language
                GetData.Location = New Point(129, 101)
                GetData.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled once KeyDown has already turned the key into a Tab, so
    ''' the character is not processed as typed input.
    ''' </summary>
    Private Sub Frm_reptaskdetail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region

    Private Function SqlParam(ByVal mValue As Object) As String
        If mValue Is Nothing Then mValue = ""
        mSqlParams.Add(mValue)
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & (mSqlParams.Count - 1)
    End Function

    Private Sub AddSqlParams(ByVal mCmd As Object)
        mCmd.Parameters.Clear()
        For i As Integer = 0 To mSqlParams.Count - 1
            mCmd.Parameters.AddWithValue("@p" & i, mSqlParams(i))
        Next
        mSqlParams.Clear()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to the by-date report, with today's date in both pickers and the code box
    ''' hidden and emptied.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        BtnSeek1.Visible = False
        ' Needs the status combo to hold at least one entry at this point, since index 0 on an
        ' empty list throws.
        ComboTaskstatus.SelectedIndex = 0
        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        ' If RadioButton1 was not already checked, this raises its CheckedChanged handler, which
        ' applies the same visibility as the lines above.
        RadioButton1.Checked = True
        ' RadioButton1 takes focus first. TxtCode1 is hidden at this point, so its Focus call
        ' cannot take focus and the radio button keeps it.
        RadioButton1.Focus()
        TxtCode1.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the checked criterion; RadioButton5 and RadioButton7
    ''' both use the person lookup. After the dialog closes, ShowData checks whatever code is in
    ''' myFormParameterStrA and fills TxtCode1 and LabelDes. An empty value leaves both unchanged.
    ''' The other criteria open no dialog, and the button is hidden for them.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton3.Checked = True Then
            Dim GetData As New Frm_seekarsectorcode
            GetData.Location = New Point(129, 101)
            GetData.ShowDialog(Me)
            GetData.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton4.Checked = True Then
            Dim GetData As New Frm_seektaskcode
            GetData.Location = New Point(129, 101)
            GetData.ShowDialog(Me)
            GetData.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton5.Checked = True Then
            Dim GetData As New Frm_seekpersoncode
            GetData.Location = New Point(129, 101)
            GetData.ShowDialog(Me)
            GetData.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton7.Checked = True Then
            Dim GetData As New Frm_seekpersoncode
            GetData.Location = New Point(129, 101)
            GetData.ShowDialog(Me)
            GetData.Dispose()
            ShowData(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Looks up SeekCode in the master table for the checked criterion: sector, task code or
    ''' person. A hit copies the stored code into TxtCode1 and its description into LabelDes, using
    ''' title, a space and the name for people. A miss clears both, so an unknown typed code is
    ''' blanked. The method replaces the shared myConn and myCmd with new objects and leaves the
    ''' connection closed.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim mSql As String
        ' An empty code returns before any connection is created, leaving the inputs as they are.
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        mSql = ""

        Try
            ' Values left from a failed earlier call are dropped, so placeholder numbering starts
            ' again at @p0.
            mSqlParams.Clear()
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton3.Checked = True Then
                mSql = "Select * From Arsectorcode Where Arsectorcode=" & SqlParam(SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    AddSqlParams(myCmd)
                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row before anything else is done. HasRows reports
                ' whether the query returned anything, and Item is read only when a row exists.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arsectorcode")
                    If mySqldr.Item("Arsectordes") <> "" Then
                        Me.LabelDes.Text = mySqldr.Item("Arsectordes")
                    Else
                        Me.LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    Me.LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton4.Checked = True Then
                mSql = "Select * From Taskcode Where Taskcode=" & SqlParam(SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    AddSqlParams(myCmd)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Taskcode")
                    If mySqldr.Item("Taskdes") <> "" Then
                        Me.LabelDes.Text = mySqldr.Item("Taskdes")
                    Else
                        Me.LabelDes.Text = ""
                    End If
                Else
                    Me.TxtCode1.Text = ""
                    Me.LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton5.Checked = True Then
                mSql = "Select * From Personcode Where Personcode=" & SqlParam(SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    AddSqlParams(myCmd)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    If mySqldr.Item("Personname") <> "" Then
                        ' When the name is empty, the description is left blank even if a title is
                        ' stored.
                        Me.LabelDes.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                    Else
                        Me.LabelDes.Text = ""
                    End If
                Else
                    Me.TxtCode1.Text = ""
                    Me.LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton7.Checked = True Then
                mSql = "Select * From Personcode Where Personcode=" & SqlParam(SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    AddSqlParams(myCmd)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    If mySqldr.Item("Personname") <> "" Then
                        Me.LabelDes.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                    Else
                        Me.LabelDes.Text = ""
                    End If
                Else
                    Me.TxtCode1.Text = ""
                    Me.LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            ' A failure, such as a missing column or an unreachable server, shows mErrorMsg with
            ' the exception text. The inputs keep whatever values were set before the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Runs the report for the checked criterion. P opens the filled report in the viewer; any
    ''' other value opens it in the Stimulsoft designer. Each branch builds a View_task query for
    ''' the date range, limits non-admin users, fills a DataSet, and loads the matching .mrt file
    ''' from myReportPath. It then compiles the report, sets the header variables and registers the
    ''' data.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim DsView As DataSet
        Dim Report As StiReport
        Dim mSql As String
        ' The permission flags are checked again here because the F5 and F6 keys reach this method
        ' even when the toolbar items are disabled.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' Only the connection is created here. Each branch creates its own adapter and command for
        ' the same provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Report = New StiReport
        mSql = ""
        Try
            ' The wait cursor is reset in Finally, which also runs on the early Exit Sub taken
            ' when a preview finds no rows.
            Cursor.Current = Cursors.WaitCursor
            mSqlParams.Clear()
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                ' User level A sees every task in the range. Other users see only tasks with
                ' Policylevel 1 whose Docno appears in Taskpolicy under their own code.
                If myUserLevel = "A" Then

                    mSql = "Select * From View_task "
                    mSql = mSql & " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " Order By Docno"
                Else
                    mSql = "Select * From View_task "
                    ' Only values passed through SqlParam are bound as parameters; the date bounds
                    ' from SeekDate become part of the SQL text itself.
                    mSql = mSql & " Where (Policylevel='1') And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(myUserCode) & " ) "
                    mSql = mSql & " And (Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & ") "
                    mSql = mSql & " Order By Docno"
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                ' Binding has to come after the adapter's command exists and before Fill. It also
                ' empties the queue for the next query.
                AddSqlParams(myAdapter.SelectCommand)
                DsView = New Dataset
                myAdapter.Fill(DsView, "View_task")
                ' The no-data check applies only to preview, so the designer still opens with an
                ' empty data set and the layout can be edited.
                If mChkprintdata = "P" Then
                    If DsView.Tables("View_task").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mFilename As String = myReportPath & "\Rep_taskdetailbyday.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(mFilename)
                Report.Compile()
                ' The header condition joins the two date captions with the dates alone, without
                ' the time of day.
                Report("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                Report("Showtitle") = RadioButton1.Text
                Report.RegData(DsView)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            If RadioButton2.Checked = True Then
                If myUserLevel = "A" Then
                    mSql = "Select * From View_task "
                    mSql = mSql & " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Only the first character of the combo text is used as the status. Example:
                    ' an entry whose text starts with 2 filters on Taskstatus = 2, whatever
                    ' caption follows.
                    mSql = mSql & " And Taskstatus=" & SqlParam(Mid(ComboTaskstatus.Text, 1, 1))
                    mSql = mSql & " Order By Docno"
                Else
                    mSql = "Select * From View_task "
                    ' For a non-admin user two values are queued, the user code first and then the
                    ' status, matching their order in the text. Under SQL Server these become @p0
                    ' and @p1; under OleDb both are ? and bind in that order.
                    mSql = mSql & " Where (Policylevel='1' ) And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(myUserCode) & " ) "
                    mSql = mSql & " And Taskstatus=" & SqlParam(Mid(ComboTaskstatus.Text, 1, 1))
                    mSql = mSql & " And (Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & ") "
                    mSql = mSql & " Order By Docno"
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                AddSqlParams(myAdapter.SelectCommand)
                DsView = New Dataset
                myAdapter.Fill(DsView, "View_task")
                If mChkprintdata = "P" Then
                    If DsView.Tables("View_task").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mFilename As String = myReportPath & "\Rep_taskdetailbystatus.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(mFilename)
                Report.Compile()
                Report("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboTaskstatus.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                Report("Showtitle") = RadioButton2.Text
                Report.RegData(DsView)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            If RadioButton3.Checked = True Then
                ' A typed code is checked through ShowData first, which sets LabelDes for the
                ' header and blanks TxtCode1 when the code is not found. The query below then
                ' filters on whatever TxtCode1 holds. An empty code simply clears the description.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' The connection is closed before ShowData, which replaces myConn with its own
                    ' object and leaves that one closed. The adapter below is built on the
                    ' replacement connection.
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then

                    mSql = "Select * From View_task "
                    mSql = mSql & " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " And Arsectorcode =" & SqlParam(TxtCode1.Text) & " "
                    mSql = mSql & " Order By Docno"
                Else
                    mSql = "Select * From View_task "
                    mSql = mSql & " Where (Policylevel='1' ) And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(myUserCode) & " ) "
                    mSql = mSql & " And Arsectorcode =" & SqlParam(TxtCode1.Text) & " "
                    mSql = mSql & " And (Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & ") "
                    mSql = mSql & " Order By Docno"
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                AddSqlParams(myAdapter.SelectCommand)
                DsView = New Dataset
                ' Fill opens a closed connection itself and closes it again afterwards, so the
                ' closed connection left by ShowData still works here.
                myAdapter.Fill(DsView, "View_task")
                If mChkprintdata = "P" Then
                    If DsView.Tables("View_task").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mFilename As String = myReportPath & "\Rep_taskdetailbysector.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(mFilename)
                Report.Compile()
                ' The header adds the sector caption, the code and its description to the date
                ' condition.
                Report("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label4.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                Report("Showtitle") = RadioButton3.Text
                Report.RegData(DsView)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Follows the same flow as the sector branch, but filters on Taskcode and uses the
            ' task-code layout and Label5.
            If RadioButton4.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then

                    mSql = "Select * From View_task "
                    mSql = mSql & " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " And Taskcode =" & SqlParam(TxtCode1.Text) & " "
                    mSql = mSql & " Order By Docno"
                Else
                    mSql = "Select * From View_task "
                    mSql = mSql & " Where (Policylevel='1' ) And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(myUserCode) & " ) "
                    mSql = mSql & " And Taskcode =" & SqlParam(TxtCode1.Text) & " "
                    mSql = mSql & " And (Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & ") "
                    mSql = mSql & " Order By Docno"
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                AddSqlParams(myAdapter.SelectCommand)
                DsView = New Dataset
                myAdapter.Fill(DsView, "View_task")
                If mChkprintdata = "P" Then
                    If DsView.Tables("View_task").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mFilename As String = myReportPath & "\Rep_taskdetailbytaskcode.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(mFilename)
                Report.Compile()
                Report("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label5.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                Report("Showtitle") = RadioButton4.Text
                Report.RegData(DsView)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Lists tasks linked to the chosen person through Taskpolicy, for the date range.
            If RadioButton5.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then

                    mSql = "Select * From View_task "
                    mSql = mSql & " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(TxtCode1.Text) & " ) "
                    mSql = mSql & " Order By Docno"
                Else
                    ' For non-admin users the chosen-person filter and the own-user filter both
                    ' apply, so only documents linked to both codes are listed. The values are
                    ' queued in text order: the chosen person first, then the user code.
                    mSql = "Select * From View_task "
                    mSql = mSql & " Where (Policylevel='1' ) And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(TxtCode1.Text) & " ) "
                    mSql = mSql & " And (Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & ") "
                    mSql = mSql & " And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(myUserCode) & " ) "
                    mSql = mSql & " Order By Docno"
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                AddSqlParams(myAdapter.SelectCommand)
                DsView = New Dataset
                myAdapter.Fill(DsView, "View_task")
                If mChkprintdata = "P" Then
                    If DsView.Tables("View_task").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mFilename As String = myReportPath & "\Rep_taskdetailbyperson.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(mFilename)
                Report.Compile()
                Report("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label6.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                Report("Showtitle") = RadioButton5.Text
                Report.RegData(DsView)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Uses the same date range as RadioButton1 but keeps only Taskstatus 1, 2 or 3. These
            ' statuses are written into the SQL as literals rather than bound.
            If RadioButton6.Checked = True Then
                If myUserLevel = "A" Then
                    mSql = "Select * From View_task "
                    mSql = mSql & " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mSql = mSql & " Order By Docno"
                Else
                    mSql = "Select * From View_task "
                    mSql = mSql & " Where (Policylevel='1' ) And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(myUserCode) & " ) "
                    mSql = mSql & " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mSql = mSql & " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " Order By Docno"
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                AddSqlParams(myAdapter.SelectCommand)
                DsView = New Dataset
                myAdapter.Fill(DsView, "View_task")
                If mChkprintdata = "P" Then
                    If DsView.Tables("View_task").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mFilename As String = myReportPath & "\Rep_taskdetailremainbyday.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(mFilename)
                Report.Compile()
                Report("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                Report("Showtitle") = RadioButton6.Text
                Report.RegData(DsView)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Combines the person filter of RadioButton5 with the Taskstatus 1 to 3 limit of
            ' RadioButton6, and uses the remain-by-person layout.
            If RadioButton7.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then

                    mSql = "Select * From View_task "
                    mSql = mSql & " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mSql = mSql & " And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(TxtCode1.Text) & " ) "
                    mSql = mSql & " Order By Docno"
                Else
                    ' Two person values are queued here: TxtCode1 for the first subquery, then
                    ' myUserCode for the last, matching their order in the text.
                    mSql = "Select * From View_task "
                    mSql = mSql & " Where (Policylevel='1' ) And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(TxtCode1.Text) & " ) "
                    mSql = mSql & " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSql = mSql & " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mSql = mSql & " And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlParam(myUserCode) & " ) "
                    mSql = mSql & " Order By Docno"
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                AddSqlParams(myAdapter.SelectCommand)
                DsView = New Dataset
                myAdapter.Fill(DsView, "View_task")
                If mChkprintdata = "P" Then
                    If DsView.Tables("View_task").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mFilename As String = myReportPath & "\Rep_taskdetailremainbyperson.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(mFilename)
                Report.Compile()
                Report("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label6.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                Report("Showtitle") = RadioButton7.Text
                Report.RegData(DsView)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If
            ' Closing here and again in Finally does no harm, since closing an already closed
            ' connection does nothing.
            myConn.Close()
        Catch ex As Exception
            ' Errors from the query, a missing .mrt file or a report that fails to compile all end
            ' here with mErrorMsg and the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads this user's Permission row for this form into the three flags. The print and design
    ''' toolbar items are disabled when their stored value is N. With no matching row, all three
    ''' flags keep their default Y.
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
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormName As String = Me.Name
        Try
            mSqlParams.Clear()
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Two values are queued, the user code and then the form name, matching their order in
            ' the text.
            mSql = "Select * From Permission Where Personcode=" & SqlParam(myUserCode) & " "
            mSql = mSql & "And Formname=" & SqlParam(mFormName)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                AddSqlParams(myCmd)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToString turns a database null into an empty string, which is not N, so that
                ' action stays enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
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

    ''' <summary>
    ''' Each radio handler sets every label and input explicitly and none tests Checked, so it also
    ''' runs when its button is being unchecked. Label1, Label2 and both date pickers stay visible
    ''' for every criterion; the handlers differ only in which extra input they show.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        ' TxtCode1 is cleared on every switch, so a code chosen for one criterion is never sent as
        ' the filter for another.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' The status criterion shows Label3 with the status combo; PrintData reads the first character
    ''' of the combo text.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboTaskstatus.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' The sector criterion shows the code box, the lookup button and Label4, whose caption goes
    ''' into the report header.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True
        Label5.Visible = False
        Label6.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' The task-code criterion shows the code box, the lookup button and Label5, whose caption goes
    ''' into the report header.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' The person criterion shows the code box, the lookup button and Label6, whose caption goes
    ''' into the report header.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Needs no extra input, like RadioButton1; the status limit is fixed inside PrintData.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Shows the same inputs as RadioButton5, including Label6, which the remain-by-person report
    ''' header uses.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Me.ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

End Class
