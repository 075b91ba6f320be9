' Builds yearly task-status analysis reports from the Taskhead table and shows them in a
' Stimulsoft viewer or designer. On load the form applies the language file, reads the user's
' Permission row and fills the department list. The five radio buttons pick a filter (year only,
' person, task code, department or sector) and show the matching input controls. The seek button
' opens a lookup dialog whose result ShowData turns into a code and a description. PrintData
' counts tasks for the chosen year and filter, splits that count over status codes 1 to 5 into a
' table, and hands it to the report file for that filter, with every database method rebuilding
' the shared myConn, myCmd and mySqldr for the configured database type.
Imports System.Data
Imports System.Drawing.Printing.PrinterSettings
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Public Class Frm_reptaskanalysis
    ''' <summary>
    ''' Permission flags, each compared against "N". They stay "Y" unless CleckPermission finds a
    ''' Permission row, and PrintData reads mCanprint and mCandesign to refuse printing or design
    ''' even when the call comes from a function key rather than the toolbar.
    ''' </summary>
    Dim mCanopen As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y"
    ''' <summary>
    ''' Captured in Load after SetLanguage has run, so it holds the translated caption rather than
    ''' the designer one.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' Default message texts; SetLanguage may replace each one from an MSG line in the language
    ''' file. mErrorMsg is used as a prefix for the exception text in every Catch block of the form.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    ''' <summary>
    ''' Shown by PrintData when a filter produces no count or no rows to report.
    ''' </summary>
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Display labels for Taskstatus codes 1 to 5 in that order. PrintData writes them into the
    ''' Showstatus column, and the language file can replace them through the MSG keys ST1 to ST5.
    ''' </summary>
    Dim Status1 As String = "ยังไม่ได้เริ่ม"
    Dim Status2 As String = "กำลังทำ"
    Dim Status3 As String = "รอ"
    Dim Status4 As String = "งานเสร็จ"
    Dim Status5 As String = "ยกเลิก"

    ''' <summary>
    ''' SetLanguage runs before CleckPermission so that any error raised while reading permissions
    ''' is shown with the translated mErrorMsg; ClearText runs last and also fills the department
    ''' combo through ShowCombo.
    ''' </summary>
    Private Sub Frm_reptaskanalysis_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text

        CleckPermission()
        ClearText()
    End Sub

    'รายละเอียด โหลดไฟล์ภาษา
    Private Sub SetLanguage()
        ' The language file sits in a Language folder under the startup path and is named after
        ' the form's Name with an .ns extension; when it is missing every text keeps its default.
        Dim sPath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(sPath) Then
            Exit Sub
        End If
        Using objfile As StreamReader = IO.File.OpenText(sPath)
            Dim textline As String = ""
            Dim stringarray() As String
            Dim comparestr As String
            textline = objfile.ReadLine()

            Do Until textline Is Nothing
                ' Each line is split on commas and its first field is a tag that picks the helper.
                ' For example, a line whose first field is MSG and second field is ST2 replaces
                ' Status2 with whatever ShowLangMSG returns for it.
                stringarray = Split(textline, ",")
                comparestr = Trim(stringarray(0))
                ' All plain control-text tags share one helper; radio buttons, combos, the form
                ' caption and tool strip items each have their own.
                If comparestr = "LAB" Or comparestr = "BTN" Or comparestr = "CHB" _
                    Or comparestr = "TOT" Or comparestr = "GRB" Or comparestr = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, stringarray)

                ElseIf comparestr = "RBT" Then
                    ShowLangRadio(Me, TabControl, stringarray)

                ElseIf comparestr = "CMB" Then
                    ShowLangCombo(Me, TabControl, stringarray)

                ElseIf comparestr = "FRM" Then
                    ShowLangForm(Me, stringarray)

                ElseIf comparestr = "TST" Or comparestr = "TSP" Then
                    ShowLangToolStrip(Me, stringarray)

                ElseIf comparestr = "MSG" Then
                    ' For MSG lines the second field names which message or status label receives
                    ' the text; a key not listed here is ignored.
                    If stringarray(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "DUP" Then mDupMsg = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "ERR" Then mErrorMsg = ShowLangMSG(stringarray(1), stringarray)

                    If stringarray(1) = "ST1" Then Status1 = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "ST2" Then Status2 = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "ST3" Then Status3 = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "ST4" Then Status4 = ShowLangMSG(stringarray(1), stringarray)
                    If stringarray(1) = "ST5" Then Status5 = ShowLangMSG(stringarray(1), stringarray)
                End If
                textline = objfile.ReadLine()
                ' Reading stops at end of file or at the first blank line, because Trim of Nothing
                ' gives an empty string. Lines after a blank line are therefore never applied.
                If Trim(textline).Length = 0 Then
                    Exit Do
                End If

            Loop
            objfile.Close()
        End Using
    End Sub

    'เรียกใช้ปุ่มฟังก์ชั่นต่างๆ
    Private Sub Frm_reptaskanalysis_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up moves it back by sending
        ' Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            ' Function keys mirror the toolbar: F4 clears, F5 opens the report viewer, F6 opens
            ' the report designer and F9 closes the form.
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim ShowForm As New Frm_language
            ShowForm.Location = New System.Drawing.Point(129, 101)
            ShowForm.ShowDialog()
        End If
    End Sub
    Private Sub Frm_reptaskanalysis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so that the Tab sent from KeyDown is the only
        ' effect of pressing Enter.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to the year-only filter with the current year, hidden code inputs and a
    ''' freshly loaded department list.
    ''' </summary>
    Private Sub ClearText()

        ' mChkLoop is False while the controls are being reset and set back to True only after
        ' ShowCombo has run.
        mChkLoop = False
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False

        TxtYears.Visible = True
        TxtYears.Text = ""
        BtnSeek1.Visible = False

        ComboTaskdepartment.Text = ""
        ComboTaskdepartment.Visible = False

        ' Selecting the year-only filter; when this changes the check state,
        ' RadioButton1_CheckedChanged also runs and applies the same layout and year.
        RadioButton1.Checked = True

        ' The year box shows a Buddhist Era year: a system year below 2500 gets 543 added, so 2024
        ' shows as 2567, while a year already above 2500 is shown as it is.
        If Year(Now) < 2500 Then
            TxtYears.Text = Year(Now) + 543
        Else
            TxtYears.Text = Year(Now)
        End If
        RadioButton1.Focus()

        ' The combo is rebuilt on every clear, so departments added elsewhere appear without
        ' reopening the form.
        ShowCombo()
        mChkLoop = True

    End Sub
    ''' <summary>
    ''' Only the person, task code and sector filters have a lookup. After each modal dialog closes
    ''' and is disposed, the value in myFormParameterStrA is passed to ShowData, which does nothing
    ''' when that value is empty.
    ''' </summary>
    Private Sub BtnSeek1_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim ShowForm As New Frm_seekpersoncode
            ShowForm.Location = New System.Drawing.Point(129, 101)
            ShowForm.ShowDialog(Me)
            ShowForm.Dispose()
            ShowData(myFormParameterStrA)
        End If

        If RadioButton3.Checked = True Then
            Dim ShowForm As New Frm_seektaskcode
            ShowForm.Location = New System.Drawing.Point(129, 101)
            ShowForm.ShowDialog(Me)
            ShowForm.Dispose()
            ShowData(myFormParameterStrA)
        End If

        If RadioButton5.Checked = True Then
            Dim ShowForm As New Frm_seekarsectorcode
            ShowForm.Location = New System.Drawing.Point(129, 101)
            ShowForm.ShowDialog(Me)
            ShowForm.Dispose()
            ShowData(myFormParameterStrA)
        End If

    End Sub

    ' Adds the value as the single parameter of myCmd and returns its placeholder
    Private Function SqlValue(ByVal Value As String) As String
        myCmd.Parameters.Clear()
        Dim Param As Object = myCmd.CreateParameter()
        Param.ParameterName = "@Value"
        Param.Value = If(Value, "")
        myCmd.Parameters.Add(Param)
        If myDatabasetype = DBTYPE.Microsoft_Jet Then Return "?"
        Return "@Value"
    End Function

    ''' <summary>
    ''' Looks up SeekCode in the table that matches the checked filter, putting the stored code into
    ''' TxtCode1 and its description into LabelDes; when no row matches both are cleared. An empty
    ''' SeekCode returns before any connection is made.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        ' Creates new connection and command objects for the configured provider. Because myCmd is
        ' recreated here, later PrintData calls reuse a command of the matching type.
        Select Case myDatabasetype
            Case DBTYPE.Microsoft_Jet
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DBTYPE.Microsoft_SqlClient
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DBTYPE.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim Rs As Object
        Dim SeekDr As Object
        Try
            ' The late-bound alias lets one block close, configure and open whichever provider
            ' connection myConn currently holds.
            Rs = myConn
            If Rs.State = ConnectionState.Open Then
                Rs.Close()
            End If

            Rs.ConnectionString = myStrConn
            Rs.Open()
            Rs = Nothing
            If RadioButton2.Checked = True Then
                mSql = "Select * From Personcode Where Personcode=" & SqlValue(SeekCode)
                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                ' The result goes into the shared mySqldr, so it must be closed before the next
                ' command runs on the same connection.
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                ' Only the first matching row is read; if a code appears more than once, the first
                ' row returned decides the display.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")

                    ' A person with an empty name gets an empty description; otherwise the title
                    ' and the name are joined with one space.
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

            If RadioButton3.Checked = True Then
                mSql = "Select * From Taskcode Where Taskcode=" & SqlValue(SeekCode)
                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Taskcode")

                    ' The task description is copied as stored, and an empty one leaves LabelDes
                    ' blank.
                    If mySqldr.Item("Taskdes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Taskdes")
                    Else
                        LabelDes.Text = ""
                    End If


                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            If RadioButton5.Checked = True Then
                mSql = "Select * From Arsectorcode Where Arsectorcode=" & SqlValue(SeekCode)
                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arsectorcode")

                    ' The sector description is copied as stored, and an empty one leaves LabelDes
                    ' blank.
                    If mySqldr.Item("Arsectordes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Arsectordes")
                    Else
                        LabelDes.Text = ""
                    End If


                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            ' The connection is closed on success here and again in the Catch block, so a failed
            ' lookup does not leave it open.
            myConn.Close()

        Catch ex As Exception
            ' Any database or conversion error is reported with the localized prefix instead of
            ' being raised to the caller.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Fills the department combo with every Department value returned by the query, in the order
    ''' the database returns them. The list is cleared first, so repeated calls from ClearText do
    ''' not produce duplicates.
    ''' </summary>
    Private Sub ShowCombo()

        Select Case myDatabasetype
            Case DBTYPE.Microsoft_Jet
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DBTYPE.Microsoft_SqlClient
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DBTYPE.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim Rs As Object
        Dim SeekDr As Object
        Dim I As Int32
        Try
            Rs = myConn
            If Rs.State = ConnectionState.Open Then
                Rs.Close()
            End If
            Rs.ConnectionString = myStrConn
            Rs.Open()
            Rs = Nothing

            ' ตรวจสอบข้อมูลในเทเบิ้ลว่ามีเท่าไหร่
            mSql = "Select * From Department "

            SeekDr = myCmd
            SeekDr.CommandType = CommandType.Text
            SeekDr.CommandText = mSql
            SeekDr.Connection = myConn
            mySqldr = SeekDr.ExecuteReader
            SeekDr = Nothing

            ' Cleared before reading so an empty Department table leaves an empty list rather than
            ' stale entries.
            ComboTaskdepartment.Items.Clear()

            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    I = I + 1
                    ComboTaskdepartment.Items.Add(mySqldr.Item("Department"))
                Loop
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' Builds and shows one report for the checked filter: "P" opens the viewer and any other value
    ''' opens the designer. The matching permission flag is checked first, so a user without the
    ''' right gets no response.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only the connection is recreated here; queries run through the myCmd left by an earlier
        ' method, which was created for the same database type at load.
        Select Case myDatabasetype
            Case DBTYPE.Microsoft_Jet
                myConn = New OleDb.OleDbConnection
            Case DBTYPE.Microsoft_SqlClient
                myConn = New SqlConnection
            Case DBTYPE.MySql
                myConn = New MySqlConnection
        End Select

        Dim CrTable As DataTable
        Dim Report As New Stimulsoft.Report.StiReport
        Dim myDs As DataSet

        Dim mSql As String = ""
        Dim rptname As String
        Dim mCount As Decimal
        Dim Rs As Object
        Dim SeekDr As Object
        Dim mYear As String

        Try
            ' The wait cursor is reset in Finally, which also runs on every early Exit Sub below.
            Cursor.Current = Cursors.WaitCursor

            Rs = myConn
            If Rs.State = ConnectionState.Open Then
                Rs.Close()
            End If
            Rs.ConnectionString = myStrConn 'ConnectionString
            Rs.Open()
            Rs = Nothing
            ' Clears any parameter left from an earlier call, so the year-only queries, which
            ' never call SqlValue, carry no stale value.
            myCmd.Parameters.Clear()

            If RadioButton1.Checked = True Then

                ' TxtYears.Text is compared as a number. A year above 2500 is taken as Buddhist
                ' Era and reduced by 543, so 2567 gives 2024; a smaller year is used as typed.
                ' Non-numeric text throws and ends in the Catch message.
                If TxtYears.Text > 2500 Then
                    mYear = TxtYears.Text - 543
                Else
                    mYear = CInt(TxtYears.Text).ToString()
                End If


                ' This query only builds a table named Taskhead with the columns Showstatus,
                ' Showquan and Showpercent, typed like Docno and Percentcomplete. Only rows whose
                ' Docno is 'Blank' are fetched, and the five status rows are added below.
                mSql = " Select Docno as Showstatus,Percentcomplete As Showquan,Percentcomplete As Showpercent "
                mSql = mSql & " From Taskhead  Where Docno='Blank'"

                Select Case myDatabasetype
                    Case DBTYPE.Microsoft_Jet
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case DBTYPE.Microsoft_SqlClient
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case DBTYPE.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "Taskhead")
                CrTable = myDs.Tables("Taskhead")

                ' Total tasks updated in the chosen year; it is the denominator for every status
                ' percentage.
                mSql = "Select  Count(Docno) As Docnos  From Taskhead "
                mSql = mSql & " Where Year(Dateupdate) =" & mYear & ""

                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' A COUNT without grouping always returns one row, so the else branch sets
                    ' zero only when nothing was returned.
                    mCount = mySqldr.Item("Docnos")
                Else
                    mCount = 0
                End If
                mySqldr.Close()

                Dim NewRow As DataRow
                Dim ShowStatus As String = ""

                ' One report row per status code from 1 to 5, with ShowStatus taking the matching
                ' display label.
                For I As Integer = 1 To 5
                    If I = 1 Then
                        ShowStatus = Status1
                    End If

                    If I = 2 Then
                        ShowStatus = Status2
                    End If

                    If I = 3 Then
                        ShowStatus = Status3
                    End If

                    If I = 4 Then
                        ShowStatus = Status4
                    End If

                    If I = 5 Then
                        ShowStatus = Status5
                    End If

                    mSql = "Select Count(Docno) As Docnos  "
                    ' Taskstatus is compared with the quoted digit, so codes are matched as text
                    ' such as '3'.
                    mSql = mSql & " From Taskhead  Where Taskstatus='" & I & "' "
                    mSql = mSql & " And Year(Dateupdate) =" & mYear & "  "

                    SeekDr = myCmd
                    SeekDr.CommandType = CommandType.Text
                    SeekDr.CommandText = mSql
                    SeekDr.Connection = myConn
                    mySqldr = SeekDr.ExecuteReader
                    SeekDr = Nothing

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        NewRow = CrTable.NewRow
                        NewRow.Item("Showstatus") = ShowStatus
                        NewRow.Item("Showquan") = mySqldr.Item("Docnos")
                        ' Percentage of the year's total: with 20 tasks in the year and 5 of them
                        ' at status 2, the row gets 5 * 100 / 20 = 25. A zero total stores 0
                        ' instead of dividing.
                        If mCount > 0 Then
                            NewRow.Item("Showpercent") = (mySqldr.Item("Docnos") * 100) / mCount
                        Else
                            NewRow.Item("Showpercent") = 0
                        End If

                        CrTable.Rows.Add(NewRow)
                    End If
                    mySqldr.Close()
                Next

                ' The empty-data check applies only to printing, so the designer can still open a
                ' report with no rows.
                If mChkprintdata = "P" Then
                    If myDs.Tables("Taskhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Each filter uses its own report file from myReportPath.
                rptname = myReportPath & "\Rep_taskanalysisbyyear.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptname)
                ' The report is compiled before its variables are assigned, because the indexer
                ' writes into the compiled report's variables.
                Report.Compile()
                ' The condition line shows the year as typed in the box, not the converted mYear.
                Report("ShowCondition") = Label1.Text & ": " & TxtYears.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                '--------------------------------------------------------------------
                Report("Showtitle") = RadioButton1.Text
                '--------------------------------------------------------------------
                Report.RegData(myDs)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Person filter: only tasks whose Docno appears in Taskpolicy for the code in TxtCode1
            ' are counted. An empty code is still sent, as an empty string.
            If RadioButton2.Checked = True Then
                If TxtYears.Text > 2500 Then
                    mYear = TxtYears.Text - 543
                Else
                    mYear = CInt(TxtYears.Text).ToString()
                End If

                mSql = " Select Docno as Showstatus,Percentcomplete As Showquan,Percentcomplete As Showpercent "
                mSql = mSql & " From Taskhead  Where Docno='Blank'"

                Select Case myDatabasetype
                    Case DBTYPE.Microsoft_Jet
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case DBTYPE.Microsoft_SqlClient
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case DBTYPE.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "Taskhead")
                CrTable = myDs.Tables("Taskhead")

                mSql = "Select  Count(Docno) As Docnos  From Taskhead "
                mSql = mSql & " Where Year(Dateupdate) =" & mYear & "  "
                ' This condition holds the only SqlValue call for the command, so the single
                ' parameter stays bound to the person code.
                mSql = mSql & " And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlValue(TxtCode1.Text) & " ) "

                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mCount = mySqldr.Item("Docnos")
                Else
                    mCount = 0
                End If
                mySqldr.Close()

                Dim NewRow As DataRow
                Dim ShowStatus As String = ""

                For I As Integer = 1 To 5
                    If I = 1 Then
                        ShowStatus = Status1
                    End If

                    If I = 2 Then
                        ShowStatus = Status2
                    End If

                    If I = 3 Then
                        ShowStatus = Status3
                    End If

                    If I = 4 Then
                        ShowStatus = Status4
                    End If

                    If I = 5 Then
                        ShowStatus = Status5
                    End If

                    mSql = "Select Count(Docno) As Docnos  "
                    mSql = mSql & " From Taskhead  Where Taskstatus='" & I & "' "
                    mSql = mSql & " And Year(Dateupdate) =" & mYear & "  "
                    ' Each status query repeats the same person condition, so its percentage is
                    ' measured against the person's yearly total.
                    mSql = mSql & " And Docno in(Select Docno From Taskpolicy Where Personcode=" & SqlValue(TxtCode1.Text) & " ) "

                    SeekDr = myCmd
                    SeekDr.CommandType = CommandType.Text
                    SeekDr.CommandText = mSql
                    SeekDr.Connection = myConn
                    mySqldr = SeekDr.ExecuteReader
                    SeekDr = Nothing

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        NewRow = CrTable.NewRow
                        NewRow.Item("Showstatus") = ShowStatus
                        NewRow.Item("Showquan") = mySqldr.Item("Docnos")
                        If mCount > 0 Then
                            NewRow.Item("Showpercent") = (mySqldr.Item("Docnos") * 100) / mCount
                        Else
                            NewRow.Item("Showpercent") = 0
                        End If

                        CrTable.Rows.Add(NewRow)
                    End If
                    mySqldr.Close()
                Next

                If mChkprintdata = "P" Then
                    If myDs.Tables("Taskhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                rptname = myReportPath & "\Rep_taskanalysisbyperson.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptname)
                Report.Compile()
                ' The condition line names the person by code and by the description ShowData
                ' placed in LabelDes.
                Report("ShowCondition") = Label1.Text & ": " & TxtYears.Text & " " & Label2.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                '--------------------------------------------------------------------
                Report("Showtitle") = RadioButton2.Text
                '--------------------------------------------------------------------
                Report.RegData(myDs)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Task code filter: the total for the year and code is counted first, and the report
            ' stops early when it is zero.
            If RadioButton3.Checked = True Then
                If TxtYears.Text > 2500 Then
                    mYear = TxtYears.Text - 543
                Else
                    mYear = CInt(TxtYears.Text).ToString()
                End If

                mSql = " Select Docno as Showstatus,Percentcomplete As Showquan,Percentcomplete As Showpercent "
                mSql = mSql & " From Taskhead  Where Docno='Blank'"

                Select Case myDatabasetype
                    Case DBTYPE.Microsoft_Jet
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case DBTYPE.Microsoft_SqlClient
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case DBTYPE.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "Taskhead")
                CrTable = myDs.Tables("Taskhead")

                Dim NewRow As DataRow
                Dim ShowStatus As String = ""

                mSql = "Select Count(Docno) As Docnos From Taskhead "
                mSql = mSql & " Where Year(Dateupdate) =" & mYear & "  "
                mSql = mSql & " And Taskcode=" & SqlValue(TxtCode1.Text) & " "

                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' A DBNull count is treated as zero so that the check below can stop the
                    ' report.
                    If Not IsDBNull(mySqldr.Item("Docnos")) Then
                        mCount = mySqldr.Item("Docnos")
                    Else
                        mCount = 0
                    End If
                End If
                mySqldr.Close()

                ' A zero total shows the not-found message and leaves; this happens for both the
                ' viewer and the designer, and Finally still restores the cursor and closes the
                ' connection.
                If mCount <= 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                For I As Integer = 1 To 5
                    If I = 1 Then
                        ShowStatus = Status1
                    End If

                    If I = 2 Then
                        ShowStatus = Status2
                    End If

                    If I = 3 Then
                        ShowStatus = Status3
                    End If

                    If I = 4 Then
                        ShowStatus = Status4
                    End If

                    If I = 5 Then
                        ShowStatus = Status5
                    End If

                    mSql = "Select Count(Docno) As Docnos  "
                    mSql = mSql & " From Taskhead  Where Taskstatus='" & I & "' "
                    mSql = mSql & " And Year(Dateupdate) =" & mYear & "  "
                    mSql = mSql & " And Taskcode=" & SqlValue(TxtCode1.Text) & " "

                    SeekDr = myCmd
                    SeekDr.CommandType = CommandType.Text
                    SeekDr.CommandText = mSql
                    SeekDr.Connection = myConn
                    mySqldr = SeekDr.ExecuteReader
                    SeekDr = Nothing

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        NewRow = CrTable.NewRow
                        NewRow.Item("Showstatus") = ShowStatus
                        NewRow.Item("Showquan") = mySqldr.Item("Docnos")
                        If mCount > 0 Then
                            NewRow.Item("Showpercent") = (mySqldr.Item("Docnos") * 100) / mCount
                        Else
                            NewRow.Item("Showpercent") = 0
                        End If

                        CrTable.Rows.Add(NewRow)
                    End If
                    mySqldr.Close()
                Next

                If mChkprintdata = "P" Then
                    If myDs.Tables("Taskhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                rptname = myReportPath & "\Rep_taskanalysisbytaskcode.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptname)
                Report.Compile()
                Report("ShowCondition") = Label1.Text & ": " & TxtYears.Text & " " & Label3.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                '--------------------------------------------------------------------
                Report("Showtitle") = RadioButton3.Text
                '--------------------------------------------------------------------
                Report.RegData(myDs)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Department filter: unlike the task code and sector filters there is no early stop,
            ' so a zero total still produces five rows at 0 percent.
            If RadioButton4.Checked = True Then
                If TxtYears.Text > 2500 Then
                    mYear = TxtYears.Text - 543
                Else
                    mYear = CInt(TxtYears.Text).ToString()
                End If

                mSql = " Select Docno as Showstatus,Percentcomplete As Showquan,Percentcomplete As Showpercent "
                mSql = mSql & " From Taskhead  Where Docno='Blank'"

                Select Case myDatabasetype
                    Case DBTYPE.Microsoft_Jet
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case DBTYPE.Microsoft_SqlClient
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case DBTYPE.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "Taskhead")
                CrTable = myDs.Tables("Taskhead")

                mSql = "Select Count(Docno) As Docnos From Taskhead "
                mSql = mSql & " Where  Year(Dateupdate) =" & mYear & "  "
                ' The department is matched by its whole name, so other departments whose names
                ' contain the combo text are not counted.
                mSql = mSql & " And Taskdepartment = " & SqlValue(ComboTaskdepartment.Text) & " "

                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr.Item("Docnos")) Then
                        mCount = mySqldr.Item("Docnos")
                    Else
                        mCount = 0
                    End If
                End If
                mySqldr.Close()

                Dim NewRow As DataRow
                Dim ShowStatus As String = ""

                For I As Integer = 1 To 5
                    If I = 1 Then
                        ShowStatus = Status1
                    End If

                    If I = 2 Then
                        ShowStatus = Status2
                    End If

                    If I = 3 Then
                        ShowStatus = Status3
                    End If

                    If I = 4 Then
                        ShowStatus = Status4
                    End If

                    If I = 5 Then
                        ShowStatus = Status5
                    End If

                    mSql = "Select Count(Docno) As Docnos  "
                    mSql = mSql & " From Taskhead  Where Taskstatus='" & I & "' "
                    mSql = mSql & " And Year(Dateupdate) =" & mYear & "  "
                    ' The same whole-name match on the combo text is used for each status count,
                    ' so counts and total cover the same tasks.
                    mSql = mSql & " And Taskdepartment = " & SqlValue(ComboTaskdepartment.Text) & " "

                    SeekDr = myCmd
                    SeekDr.CommandType = CommandType.Text
                    SeekDr.CommandText = mSql
                    SeekDr.Connection = myConn
                    mySqldr = SeekDr.ExecuteReader
                    SeekDr = Nothing

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        NewRow = CrTable.NewRow
                        NewRow.Item("Showstatus") = ShowStatus
                        NewRow.Item("Showquan") = mySqldr.Item("Docnos")
                        If mCount > 0 Then
                            NewRow.Item("Showpercent") = (mySqldr.Item("Docnos") * 100) / mCount
                        Else
                            NewRow.Item("Showpercent") = 0
                        End If

                        CrTable.Rows.Add(NewRow)
                    End If
                    mySqldr.Close()
                Next

                If mChkprintdata = "P" Then
                    If myDs.Tables("Taskhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                rptname = myReportPath & "\Rep_taskanalysisbydepartment.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptname)
                Report.Compile()
                ' The department appears by the combo text alone, since it has no separate
                ' description.
                Report("ShowCondition") = Label1.Text & ": " & TxtYears.Text & " " & Label4.Text & ": " & ComboTaskdepartment.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                '--------------------------------------------------------------------
                Report("Showtitle") = RadioButton4.Text
                '--------------------------------------------------------------------
                Report.RegData(myDs)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If

            ' Sector filter: the total is grouped by Arsectorcode, so a sector with no tasks
            ' returns no row at all and mCount becomes zero.
            If RadioButton5.Checked = True Then
                If TxtYears.Text > 2500 Then
                    mYear = TxtYears.Text - 543
                Else
                    mYear = CInt(TxtYears.Text).ToString()
                End If

                mSql = " Select Docno as Showstatus,Percentcomplete As Showquan,Percentcomplete As Showpercent "
                mSql = mSql & " From Taskhead  Where Docno='Blank'"

                Select Case myDatabasetype
                    Case DBTYPE.Microsoft_Jet
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case DBTYPE.Microsoft_SqlClient
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case DBTYPE.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "Taskhead")
                CrTable = myDs.Tables("Taskhead")

                mSql = "Select Count(Docno) As Docnos,Arsectorcode From Taskhead "
                mSql = mSql & " Where  Year(Dateupdate) =" & mYear & "  "
                mSql = mSql & " And Arsectorcode =" & SqlValue(TxtCode1.Text) & " "
                mSql = mSql & " Group By Arsectorcode"

                SeekDr = myCmd
                SeekDr.CommandType = CommandType.Text
                SeekDr.CommandText = mSql
                SeekDr.Connection = myConn
                mySqldr = SeekDr.ExecuteReader
                SeekDr = Nothing

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mCount = mySqldr.Item("Docnos")
                Else
                    mCount = 0
                End If
                mySqldr.Close()

                ' No tasks for the sector in that year ends with the not-found message before any
                ' report is loaded.
                If mCount <= 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                Dim NewRow As DataRow
                Dim ShowStatus As String = ""

                For I As Integer = 1 To 5
                    If I = 1 Then
                        ShowStatus = Status1
                    End If

                    If I = 2 Then
                        ShowStatus = Status2
                    End If

                    If I = 3 Then
                        ShowStatus = Status3
                    End If

                    If I = 4 Then
                        ShowStatus = Status4
                    End If

                    If I = 5 Then
                        ShowStatus = Status5
                    End If

                    mSql = "Select Count(Docno) As Docnos  "
                    mSql = mSql & " From Taskhead  Where Taskstatus='" & I & "' "
                    mSql = mSql & " And Year(Dateupdate) =" & mYear & "  "
                    mSql = mSql & " And Arsectorcode =" & SqlValue(TxtCode1.Text) & " "

                    SeekDr = myCmd
                    SeekDr.CommandType = CommandType.Text
                    SeekDr.CommandText = mSql
                    SeekDr.Connection = myConn
                    mySqldr = SeekDr.ExecuteReader
                    SeekDr = Nothing

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        NewRow = CrTable.NewRow
                        NewRow.Item("Showstatus") = ShowStatus
                        NewRow.Item("Showquan") = mySqldr.Item("Docnos")
                        If mCount > 0 Then
                            ' Percentages are relative to the sector's yearly total; with 8 tasks
                            ' and 2 at status 4 that row gets 2 * 100 / 8 = 25.
                            NewRow.Item("Showpercent") = (mySqldr.Item("Docnos") * 100) / mCount
                        Else
                            NewRow.Item("Showpercent") = 0
                        End If

                        CrTable.Rows.Add(NewRow)
                    End If
                    mySqldr.Close()
                Next

                If mChkprintdata = "P" Then
                    If myDs.Tables("Taskhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                rptname = myReportPath & "\Rep_taskanalysisbysector.mrt"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptname)
                Report.Compile()
                ' The condition line names the sector by code and by the description ShowData
                ' placed in LabelDes.
                Report("ShowCondition") = Label1.Text & ": " & TxtYears.Text & " " & Label5.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                Report("Companyname") = myCompanyName
                Report("Companytel") = myCompanyTel
                Report("Printname") = myUserName
                '--------------------------------------------------------------------
                Report("Showtitle") = RadioButton5.Text
                '--------------------------------------------------------------------
                Report.RegData(myDs)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
            End If


            ' Reached only when no branch left early; Finally closes the connection again in every
            ' case.
            myConn.Close()

        Catch ex As Exception
            ' Errors from the year conversion, the queries or report loading all end here with the
            ' localized prefix.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reads the Permission row for the logged-in user and this form and stores its three flags
    ''' upper-cased, so "n" counts as "N". When no row exists every flag stays "Y". A print or
    ''' design flag of "N" disables the matching toolbar button.
    ''' </summary>
    Private Sub CleckPermission()

        Select Case myDatabasetype
            Case DBTYPE.Microsoft_Jet
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DBTYPE.Microsoft_SqlClient
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DBTYPE.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim Rs As Object
        Dim SeekDr As Object
        Dim mFormName As String

        mFormName = Me.Name
        Try
            Rs = myConn
            If Rs.State = ConnectionState.Open Then
                Rs.Close()
            End If

            Rs.ConnectionString = myStrConn 'ConnectionString
            Rs.Open()
            Rs = Nothing

            ' The user code goes through SqlValue, while the form name is written into the SQL
            ' text directly.
            mSql = "Select * From Permission Where Personcode=" & SqlValue(myUserCode) & " "
            ' The row is keyed by the form's Name, so renaming the form changes which permission
            ' row applies.
            mSql = mSql & "And Formname='" & mFormName & "'"

            SeekDr = myCmd
            SeekDr.CommandType = CommandType.Text
            SeekDr.CommandText = mSql
            SeekDr.Connection = myConn
            mySqldr = SeekDr.ExecuteReader
            SeekDr = Nothing

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Year-only layout: just the year label and box stay visible, the code inputs are hidden and
    ''' cleared, and the year is reset to the current Buddhist Era year.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Visible = True
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboTaskdepartment.Visible = False

        TxtYears.Visible = True

        If Year(Now) < 2500 Then
            TxtYears.Text = Year(Now) + 543
        Else
            TxtYears.Text = Year(Now)
        End If
    End Sub

    ''' <summary>
    ''' Person layout: shows Label2, the code box and the seek button, and clears the code and
    ''' description so an earlier lookup is not carried into the new filter.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False

        TxtCode1.Text = ""
        LabelDes.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboTaskdepartment.Visible = False

        TxtYears.Visible = True

        If Year(Now) < 2500 Then
            TxtYears.Text = Year(Now) + 543
        Else
            TxtYears.Text = Year(Now)
        End If
    End Sub

    ''' <summary>
    ''' Task code layout: shows Label3, the code box and the seek button, and clears any earlier
    ''' code and description.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Visible = True
        Label2.Visible = False
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False

        TxtCode1.Text = ""
        LabelDes.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboTaskdepartment.Visible = False

        TxtYears.Visible = True

        If Year(Now) < 2500 Then
            TxtYears.Text = Year(Now) + 543
        Else
            TxtYears.Text = Year(Now)
        End If
    End Sub

    ''' <summary>
    ''' Department layout: hides the code box and seek button and shows the department combo
    ''' instead.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Visible = True
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label5.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboTaskdepartment.Visible = True
        ' The first department is preselected when the list has items; an empty list leaves the
        ' combo text blank, and that empty text is what PrintData sends.
        If ComboTaskdepartment.Items.Count > 0 Then ComboTaskdepartment.SelectedIndex = 0

        TxtYears.Visible = True

        If Year(Now) < 2500 Then
            TxtYears.Text = Year(Now) + 543
        Else
            TxtYears.Text = Year(Now)
        End If
    End Sub

    ''' <summary>
    ''' Sector layout: shows Label5, the code box and the seek button, and clears any earlier code
    ''' and description.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Visible = True
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True

        TxtCode1.Text = ""
        LabelDes.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboTaskdepartment.Visible = False

        TxtYears.Visible = True

        If Year(Now) < 2500 Then
            TxtYears.Text = Year(Now) + 543
        Else
            TxtYears.Text = Year(Now)
        End If
    End Sub


End Class
