' Produces the note reports: lists by date range, by status or by person, plus yearly breakdowns
' by month and by status, previewed or opened in the designer through a Stimulsoft StiReport. On
' load the form loads its captions and messages from a language file, reads the user's Permission
' row to gate printing and designing, then resets the inputs. The radio buttons choose which
' report PrintData builds and which input controls are shown. All database work goes through the
' shared myConn, myCmd, myAdapter and mySqldr objects, rebuilt for the provider that
' myDatabasetype selects, so the methods here replace one another's connection objects as they
' run.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports Microsoft.VisualBasic

''' <summary>
''' Report selection form whose five radio buttons map one-to-one onto the five report blocks in
''' PrintData.
''' </summary>
Public Class Frm_repnote
    ''' <summary>
    ''' Permission flags start as "Y" and keep that value whenever CleckPermission finds no
    ''' Permission row for the user and this form, so printing and designing stay allowed by
    ''' default.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Receives the caption after SetLanguage has run, so it holds the language file's caption
    ''' rather than the designer's.
    ''' </summary>
    Private mFormtext As String = ""
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = False

    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one whose key (ERR, WAN1, WAN2, NFD, DUP)
    ''' appears in an MSG line. mErrorMsg is a prefix, and every catch block appends the exception
    ''' message to it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Order matters: language text is applied before the caption is stored, permissions are read
    ''' before any print can run, and ClearText needs the combo items that SetLanguage leaves in
    ''' place.
    ''' </summary>
    Private Sub Frm_repnote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, Me.TabControl)
        SetLanguage()
        mFormtext = Me.Text
        ' Also creates the provider-specific myCmd that the yearly reports in PrintData reuse
        ' without creating their own.
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable, one comma-separated entry per
    ''' line, where the first field picks the helper that applies the rest. If the file is missing
    ''' the designer texts and messages stay unchanged.
    ''' </summary>
    Private Sub SetLanguage()
        Dim NfN As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(NfN) Then Exit Sub
        Dim sLine As String
        Dim L As String()
        Dim LogWord As String
        Using objReader As StreamReader = File.OpenText(NfN)
            ' The combo is emptied only when the file exists, so its items then come only from the
            ' file. ClearText later sets SelectedIndex to 0, so at least one item must be left in
            ' it.
            ComboNoteactive.Items.Clear()
            sLine = objReader.ReadLine()
            Do Until sLine Is Nothing
                ' Split keeps empty fields, so L(0) always exists, but MSG lines need a second
                ' field for L(1) to be read.
                L = Split(sLine, ",")
                LogWord = Trim(L(0))
                If LogWord = "LAB" Or LogWord = "BTN" Or LogWord = "CHB" Or LogWord = "TOT" Or LogWord = "GRB" Or LogWord = "TAB" Then
                    ShowLangText(Me, Me.TabControl, ToolTip, L)
                End If
                If LogWord = "RBT" Then ShowLangRadio(Me, Me.TabControl, L)
                If LogWord = "CMB" Then ShowLangCombo(Me, Me.TabControl, L)
                If LogWord = "FRM" Then ShowLangForm(Me, L)
                If LogWord = "TST" Or LogWord = "TSP" Then ShowLangToolStrip(Me, L)
                ' For example a line "MSG,NFD,..." replaces mNotFoundMsg with whatever ShowLangMSG
                ' builds from the split fields.
                If LogWord = "MSG" Then
                    If L(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(L(1), L)
                    If L(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(L(1), L)
                    If L(1) = "DUP" Then mDupMsg = ShowLangMSG(L(1), L)
                    If L(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(L(1), L)
                    If L(1) = "ERR" Then mErrorMsg = ShowLangMSG(L(1), L)
                End If
                sLine = objReader.ReadLine()
                ' The VB Trim function returns an empty string for Nothing, so this test ends the
                ' loop both at end of file and at the first blank line. Entries after a blank line
                ' are never read.
                If Trim(sLine).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Turns Enter and Down into Tab and Up into Shift+Tab, moving focus between fields, and maps
    ''' the function keys to the toolbar actions.
    ''' </summary>
    Private Sub Frm_repnote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            ' F5 and F6 go through the same permission checks inside PrintData as the toolbar
            ' buttons, so a disabled button cannot be bypassed from the keyboard.
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F5 Then Call PrintData("P")
            If e.KeyCode = Keys.F6 Then Call PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            ' Ctrl+L opens the language editor unless myVersion is "SS". The form name is passed
            ' through the shared myFormParameterStrA, which BtnSeek1 also reads back after its
            ' lookup dialog.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion = "SS" Then Exit Sub
                myFormParameterStrA = Me.Name
                Dim frmC As New Frm_language
                frmC.Location = New Point(129, 101)
                frmC.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marking Enter as handled keeps the focused control from also receiving the carriage return
    ''' that KeyDown has already turned into a Tab.
    ''' </summary>
    Private Sub Frm_repnote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Restores the date-range layout of the first report with both dates set to today. Called on
    ''' load, from the Clear button and from F4.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        BtnSeek1.Visible = False
        ' Throws if the combo has no items, which depends on what SetLanguage loaded.
        ComboNoteactive.SelectedIndex = 0
        ComboNoteactive.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now


        ' Setting Checked raises RadioButton1_CheckedChanged only when the value actually changes.
        ' If RadioButton1 is already checked, only the assignments above reset the layout.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
    End Sub

    ''' <summary>
    ''' Only the person report uses the lookup. After the modal dialog closes, whatever it left in
    ''' myFormParameterStrA is treated as the chosen person code and resolved into the text box and
    ''' description label.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton3.Checked = True Then
            Dim frmC As New Frm_seekpersoncode
            frmC.Location = New Point(129, 101)
            frmC.ShowDialog(Me)
            frmC.Dispose()
            ' An empty code makes ShowData return at once, so cancelling the lookup leaves the
            ' current entry untouched.
            Call ShowData(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' OleDb (type 0) binds parameters by position with "?", while the SQL Server and MySQL
    ''' providers bind by name. This is why every query here must add its parameters in the same
    ''' order their markers appear in the SQL text.
    ''' </summary>
    Private Function ParamMark(ByVal ParamName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & ParamName
    End Function

    ''' <summary>
    ''' Replaces the shared myConn and myCmd with new objects for the current provider, then fills
    ''' TxtCode1 and LabelDes from the Personcode row. PrintData depends on this replacement in its
    ''' person branch.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        ' Guard so that an empty code leaves the controls and the shared connection objects as
        ' they are.
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton3.Checked = True Then
                ' Runs only for the person report. The other radio buttons leave the connection
                ' opened and closed without any query.
                mStr = "Select * From Personcode Where Personcode=" & ParamMark("Personcode")

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    ' The name "@Personcode" is ignored by OleDb, which matches the single "?" by
                    ' position.
                    .Parameters.AddWithValue("@Personcode", SeekCode)
                    mySqldr = .ExecuteReader()
                    .Parameters.Clear()
                End With
                ' Read is called before HasRows is checked. HasRows reports whether the result had
                ' any row, so a missing code clears both fields instead of reading a row that is
                ' not there.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    ' A blank Personname blanks the label rather than showing the title alone. For
                    ' example title "Mr" and name "Somchai" give "Mr Somchai".
                    If mySqldr.Item("Personname") <> "" Then
                        LabelDes.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report and any other value opens the designer; each mode is refused
    ''' silently when its permission flag is "N". Every branch runs only if its radio button is
    ''' checked, but only one can be checked at a time, so exactly one report is built per call.
    ''' Each branch loads its own .mrt file from myReportPath.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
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
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim objData As DataSet
        ' One StiReport instance serves whichever branch runs. It is loaded and compiled before
        ' its variables are assigned, so the named variables must exist in that .mrt file.
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mStr As String = ""
        Dim myReportFilename As String
        Try
            ' The wait cursor is restored in Finally, which also runs after the early Exit Sub
            ' returns for empty results.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' ##############################################################################
            ' # โปรแกรม report เรียกใช้ objData.Tables
            ' # โดย default ของ report จะใช้ ชื่อตารางที่ Fill ใน objData
            ' ##############################################################################

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Date-range list. Users at level "A" see every note in range, while others see only
            ' notes with Policylevel '1' or notes listed for their own code in Notepolicy.
            If RadioButton1.Checked = True Then
                If myUserLevel = "A" Then
                    mStr = "Select * From View_note "
                    ' SeekDate's result is appended right after "Between" with no space, so the
                    ' date literal it returns must supply its own leading delimiter for the SQL to
                    ' parse.
                    mStr = mStr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mStr = mStr & " Order By Docno"
                Else
                    mStr = "Select Docno,Days,Notesubject,Noteactive,Noteitem,Notedes From View_note "
                    mStr = mStr & " Where (Policylevel='1' Or Docno in(Select Docno From Notepolicy Where Personcode=" & ParamMark("Usercode") & " ))"
                    mStr = mStr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Grouping on every selected column returns each combination once, so a note
                    ' matched both by Policylevel and by a Notepolicy row is listed only once.
                    mStr = mStr & " Group by Docno,Days,Notesubject,Noteactive,Noteitem,Notedes "
                    mStr = mStr & " Order By Docno"
                End If

                ' The adapter and command must match the provider of myConn. The CType casts throw
                ' if myDatabasetype no longer matches the connection object.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mStr, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mStr, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                ' Only the non-admin query contains the Usercode marker, so the parameter is added
                ' only in that case.
                If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myUserCode)
                objData = New DataSet

                ' Fill opens the connection itself if it is closed and leaves it in the state it
                ' found it. This matters for the person branch, where myConn is replaced before
                ' Fill runs.
                myAdapter.Fill(objData, "View_note")
                ' The empty-result message appears only in preview mode. Design mode opens the
                ' designer even with no rows, so a layout can still be edited.
                If mChkprintdata = "P" Then
                    If objData.Tables("View_note").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportFilename = myReportPath & "\Rep_notebyday.mrt"

                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportFilename)
                ' Compile must come after ScriptLanguage and Load, because the variable
                ' assignments below index into the compiled report.
                myReport.Compile()

                ' The condition line joins the translated captions with the chosen dates, e.g.
                ' "<Label1>: <begin date>  <Label2>: <end date>". Only the date part of each
                ' DateTime is printed.
                myReport("ShowCondition") = _
                Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport("Showtitle") = RadioButton1.Text

                ' The whole DataSet is registered, so the report finds its data source under the
                ' table name passed to Fill.
                myReport.RegData(objData)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Status report: the same visibility rules as the date list, further filtered by
            ' Noteactive. The non-admin query also returns Usercode.
            If RadioButton2.Checked = True Then
                If myUserLevel = "A" Then
                    mStr = "Select * From View_note "
                    mStr = mStr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Admin queries have a single marker, so the Noteactive parameter added later
                    ' is the only one and its position is correct for OleDb.
                    mStr = mStr & " And Noteactive=" & ParamMark("Noteactive")
                    mStr = mStr & " Order By Docno"
                Else
                    mStr = "Select Docno,Days,Notesubject,Noteactive,Noteitem,Notedes,Usercode From View_note "
                    mStr = mStr & " Where (Policylevel='1' Or Docno in(Select Docno From Notepolicy Where Personcode=" & ParamMark("Usercode") & " ))"
                    mStr = mStr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mStr = mStr & " And Noteactive=" & ParamMark("Noteactive")
                    mStr = mStr & " Group by Docno,Days,Notesubject,Noteactive,Noteitem,Notedes,Usercode "
                    mStr = mStr & " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mStr, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mStr, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myUserCode)
                ' Added after Usercode to match the marker order in the non-admin SQL. Only the
                ' first character of the combo text is used, so every combo entry must begin with
                ' its status code.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Noteactive", Mid(ComboNoteactive.Text, 1, 1))
                objData = New DataSet

                myAdapter.Fill(objData, "View_note")
                If mChkprintdata = "P" Then
                    If objData.Tables("View_note").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportFilename = myReportPath & "\Rep_notebyactive.mrt"

                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportFilename)
                myReport.Compile()

                myReport("ShowCondition") = _
                Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & "  " & _
                Label3.Text & ": " & ComboNoteactive.Text & " "
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport("Showtitle") = RadioButton2.Text

                myReport.RegData(objData)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Person report. The description is refreshed first so that the condition line shows
            ' the current name for the typed code.
            If RadioButton3.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' ShowData replaces myConn with a new connection that it closes again, so the
                    ' adapter below is built on that closed connection and Fill opens it on its
                    ' own.
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                ' Both queries keep only notes listed in Notepolicy for the chosen person. The
                ' non-admin query also applies the caller's own visibility filter, so its markers
                ' appear as Usercode first, then Personcode.
                If myUserLevel = "A" Then
                    mStr = "Select * From View_note "
                    mStr = mStr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mStr = mStr & " And Docno in(Select Docno From Notepolicy Where Personcode=" & ParamMark("Personcode") & " ) "
                    mStr = mStr & " Order By Docno"
                Else
                    mStr = "Select Docno,Days,Notesubject,Noteactive,Noteitem,Notedes,Usercode From View_note "
                    mStr = mStr & " Where (Policylevel='1' Or Docno in(Select Docno From Notepolicy Where Personcode=" & ParamMark("Usercode") & " ))"
                    mStr = mStr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mStr = mStr & " And Docno in(Select Docno From Notepolicy Where Personcode=" & ParamMark("Personcode") & " ) "
                    mStr = mStr & " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mStr, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mStr, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myUserCode)
                ' Always added, and always after Usercode, matching the marker order of both
                ' queries. An empty TxtCode1 matches only rows whose Personcode is empty.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtCode1.Text)
                objData = New DataSet

                myAdapter.Fill(objData, "View_note")
                If mChkprintdata = "P" Then
                    If objData.Tables("View_note").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportFilename = myReportPath & "\Rep_notebyperson.mrt"

                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportFilename)
                myReport.Compile()

                myReport("ShowCondition") = _
                Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & "  " & _
                Label4.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport("Showtitle") = RadioButton3.Text

                myReport.RegData(objData)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Yearly breakdown: twelve rows, one per month, each holding counts of status '1' and
            ' status '2' notes and their sum.
            If RadioButton4.Checked = True Then
                Dim TotalActive As Decimal
                Dim TotalClose As Decimal
                Dim MYear As String
                ' Years above 2500 are reduced by 543 before being compared with Year(Days), e.g.
                ' 2567 becomes 2024, while 2024 is used as typed. Non-numeric text makes CDbl
                ' throw, which the Catch block reports.
                If CDbl(TxtYears.Text) > 2500 Then
                    MYear = CDbl(TxtYears.Text) - 543
                Else
                    MYear = TxtYears.Text
                End If

                ' No note has Docno 'Blank', so this returns an empty table that only supplies the
                ' column names Years, TotalActive, TotalClose and TotalAC for the rows built by
                ' hand below.
                mStr = " Select Docno as Years,Noteitem As TotalActive,Noteitem As TotalClose,Noteitem As TotalAC"
                mStr = mStr & " From View_note  Where Docno='Blank'"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mStr, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mStr, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                objData = New DataSet

                myAdapter.Fill(objData, "View_note")

                Dim dt As DataTable = objData.Tables("View_note")
                Dim dr As DataRow
                Dim strMonth As String

                ' Each month runs two COUNT queries on the shared myCmd. That command was created
                ' by CleckPermission or ShowData, so this branch depends on one of them having run
                ' first.
                For i As Integer = 1 To 12
                    mStr = "Select  Count(Docno) As Docnos  From Notehead "
                    mStr = mStr & " Where Month(Days) =" & i & " "
                    ' MYear and the month number are inserted as text, so no parameter markers are
                    ' involved in these queries.
                    mStr = mStr & " And Year(Days) =" & MYear & " And Noteactive='1' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    ' COUNT without GROUP BY always returns one row, with 0 when nothing matches,
                    ' so a month with no notes records 0 here.
                    If mySqldr.HasRows = True Then
                        If IsDBNull(mySqldr.Item("Docnos")) = True Then
                            TotalActive = 0
                        Else
                            TotalActive = mySqldr.Item("Docnos")
                        End If
                    End If
                    mySqldr.Close()

                    mStr = "Select  Count(Docno) As Docnos  From Notehead "
                    mStr = mStr & " Where Month(Days) =" & i & " "
                    mStr = mStr & " And Year(Days) =" & MYear & " And Noteactive='2' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If IsDBNull(mySqldr.Item("Docnos")) = True Then
                            TotalClose = 0
                        Else
                            TotalClose = mySqldr.Item("Docnos")
                        End If
                    End If
                    mySqldr.Close()

                    ' Pads the month to two digits, so for March and year 2567 the label becomes
                    ' "03/2567". The year is shown as typed, not as converted.
                    If i < 10 Then
                        strMonth = "0" & i
                    Else
                        strMonth = i
                    End If
                    dr = dt.NewRow()
                    dr.Item("Years") = strMonth & "/" & TxtYears.Text
                    dr.Item("TotalActive") = TotalActive
                    dr.Item("TotalClose") = TotalClose
                    ' For example 4 active and 3 closed notes in a month give TotalAC 7.
                    dr.Item("TotalAC") = TotalActive + TotalClose
                    dt.Rows.Add(dr)
                Next

                If mChkprintdata = "P" Then
                    If objData.Tables("View_note").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportFilename = myReportPath & "\Rep_noteanalysisbyyear.mrt"

                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportFilename)
                myReport.Compile()

                myReport("ShowCondition") = Label5.Text & ": " & TxtYears.Text & "  "
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport("Showtitle") = RadioButton4.Text

                myReport.RegData(objData)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Status breakdown for one year: an "Active" row counting status '1' notes and a
            ' "Close" row counting status '2' notes, using the same year conversion as the monthly
            ' report.
            If RadioButton5.Checked = True Then
                Dim TotalAC As Decimal
                Dim MYear As String
                If CDbl(TxtYears.Text) > 2500 Then
                    MYear = CDbl(TxtYears.Text) - 543
                Else
                    MYear = TxtYears.Text
                End If
                ' Closes the connection opened at the top of PrintData and opens it again with the
                ' same connection string before this branch's queries run.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' The same empty-template technique as the monthly report, here yielding only the
                ' columns Status and TotalAC.
                mStr = " Select Docno as Status,Noteitem As TotalAC"
                mStr = mStr & " From View_note  Where Docno='Blank'"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mStr, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mStr, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                objData = New DataSet

                myAdapter.Fill(objData, "View_note")

                Dim dt As DataTable = objData.Tables("View_note")
                Dim dr As DataRow

                ' Counts every note in the year regardless of status. The result is held in
                ' TotalAC and is not added to the table.
                mStr = "Select  Count(Docno) As Docnos  From Notehead "
                mStr = mStr & " Where Year(Days) =" & MYear & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TotalAC = mySqldr.Item("Docnos")
                Else
                    TotalAC = 0
                End If
                mySqldr.Close()
                ' The two passes add the rows in a fixed order, Active first and Close second,
                ' which is the order in which the report receives them.
                For i As Integer = 1 To 2
                    If i = 1 Then
                        mStr = "Select Count(Docno) As Docnos  "
                        mStr = mStr & " From Notehead  Where Noteactive='1' "
                        mStr = mStr & " And Year(Days) =" & MYear & "  "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mStr
                            .Connection = myConn
                            mySqldr = .ExecuteReader()
                        End With
                        mySqldr.Read()
                        ' Because COUNT always yields a row, both rows are added even when their
                        ' counts are zero.
                        If mySqldr.HasRows = True Then
                            dr = dt.NewRow()
                            dr.Item("Status") = "Active"
                            dr.Item("TotalAC") = mySqldr.Item("Docnos")
                            dt.Rows.Add(dr)
                        End If
                        mySqldr.Close()
                    End If
                    If i = 2 Then
                        mStr = "Select Count(Docno) As Docnos  "
                        mStr = mStr & " From Notehead  Where Noteactive='2' "
                        mStr = mStr & " And Year(Days) =" & MYear & "  "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mStr
                            .Connection = myConn
                            mySqldr = .ExecuteReader()
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            dr = dt.NewRow()
                            dr.Item("Status") = "Close"
                            dr.Item("TotalAC") = mySqldr.Item("Docnos")
                            dt.Rows.Add(dr)
                        End If
                        mySqldr.Close()
                    End If
                Next

                If mChkprintdata = "P" Then
                    If objData.Tables("View_note").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportFilename = myReportPath & "\Rep_noteanalysisbynoteactive.mrt"

                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportFilename)
                myReport.Compile()

                myReport("ShowCondition") = Label5.Text & ": " & TxtYears.Text & "  "
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport("Showtitle") = RadioButton5.Text

                myReport.RegData(objData)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Closing here, and again in Finally, is harmless because closing an already closed
            ' connection does nothing.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on success, on error and after each early Exit Sub, so the cursor and the
            ' connection are always reset.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up this user's Permission row for this form name, stores the three flags in upper case
    ''' and disables the matching toolbar buttons. The flags are compared only with "N", so any
    ''' other value counts as allowed.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strFile As String
        Dim mStr As String = ""
        strFile = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Marker order is Personcode then Formname, and the parameters are added in that same
            ' order, as OleDb requires.
            mStr = "Select * From Permission Where Personcode=" & ParamMark("Personcode") & " "
            mStr = mStr & "And Formname=" & ParamMark("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", strFile)
                mySqldr = .ExecuteReader()
                .Parameters.Clear()
            End With
            mySqldr.Read()
            ' When no row exists the defaults stay "Y" and both toolbar buttons stay enabled.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then
                    Me.ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    Me.ToolStripDesign.Enabled = False
                End If
                ' A Canopen value of "N" only closes the connection here. The form itself stays
                ' open.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each layout handler sets the visibility of every input it uses and clears TxtCode1. The
    ''' handlers do not test Checked, so they run both when their button is checked and when it is
    ''' unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboNoteactive.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboNoteactive.Visible = True
        ComboNoteactive.SelectedIndex = 0
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboNoteactive.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False
    End Sub

    ''' <summary>
    ''' Switches to the year input and defaults it to the current year plus 543 when the system year
    ''' is below 2500, e.g. 2024 becomes 2567. PrintData reverses this conversion.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboNoteactive.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Same layout and default year as the monthly breakdown, because both yearly reports take only
    ''' TxtYears as input.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboNoteactive.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

End Class
