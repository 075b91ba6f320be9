' Runs the service-card report form: the user picks one of nine report modes with radio buttons,
' sets a date range or a year, an optional status and optional customer or person codes, then
' previews or designs a Stimulsoft report. On load the form applies translated captions and
' messages from a per-form language file, reads the user's print and design rights from the
' Permission table, and resets the filters. PrintData builds the query for the chosen mode on the
' shared global connection and command, whose concrete classes follow myDatabasetype. It fills a
' DataSet and hands it, with header variables, to the report file. Modes 1 to 5 list rows over a
' date range, while modes 6 to 9 run one count-and-sum query per month of a year and build twelve
' rows by hand. Typed codes travel as parameters through SqlParam and ApplySqlParams, which must
' agree on placeholder naming and order.
Imports System.IO
Imports DevExpress.XtraEditors
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Infragistics.Win

''' <summary>
''' Keeps the per-form permission flags and message texts. The database objects myConn, myCmd,
''' myAdapter and mySqldr, and settings such as myDatabasetype and myStrConn, live outside this
''' class and are replaced on each permission check or print.
''' </summary>
Public Class Frm_repservicecard
    ''' <summary>
    ''' Permission flags, upper-cased from the Permission table. They stay "Y" when the user has no
    ''' row for this form, so printing and designing are allowed by default. PrintData compares
    ''' mCanprint and mCandesign only with "N", so any other value allows the action.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    '----- bit language
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Default message and caption texts. SetLanguage overwrites any of them when the language file
    ''' has a MSG line with the matching key (ADD, EDT, DEL, WAN, DUP, NFD, ERR, DAB, DAE, CDB, CDE,
    ''' MON, YEAR, OPP). mErrorMsg is put in front of exception text, and mNotFoundMsg is shown when
    ''' a preview finds no rows.
    ''' </summary>
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mDatebegin As String = "ตั้งแต่วันที่"
    Private mDateend As String = "ถึงวันที่"
    Private mCodebegin As String = "ตั้งแต่รหัส"
    Private mCodeend As String = "ถึงรหัส"
    Private mMonthmsg As String = "ถึงเดือน"
    Private mYearmsg As String = "ประจำปี"
    Private mOpportunities As String = "โอกาสมากกว่า"

    ''' <summary>
    ''' Order matters here. CreateLanguageFileNoGrid runs before SetLanguage reads the file, so
    ''' captions and ComboStatus items are in place first. mFormtext then captures the translated
    ''' title, and the permission check may disable toolbar buttons. ClearText comes last because it
    ''' selects ComboStatus index 1 and sets the default filter layout.
    ''' </summary>
    Private Sub Frm_repservicecard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Text
        CleckPermission()
        ClearText()
    End Sub
    '--รายละเอียดการแสดง  Control ภาษาอื่น----------------------------------------------------
    Private Sub SetLanguage()
        ' The file is looked up as Language\<form name>.ns under the application's startup folder.
        ' Without it, the default texts in the fields and the designer captions stay as they are.
        Dim fvar As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(fvar) Then Exit Sub
        ' The combo items are cleared before reading, so once the file exists the status list
        ' comes only from CMB lines in it.
        ComboStatus.Items.Clear()
        Using inpFile As StreamReader = File.OpenText(fvar)
            Dim s As String = inpFile.ReadLine
            Dim kstr, texstr() As String
            Do Until s Is Nothing
                ' Each line is comma-separated, with the entry type in the first field. The
                ' ShowLang helpers receive the whole split line and use the remaining fields
                ' themselves.
                texstr = Split(s, ",")
                kstr = Trim(texstr(0))
                ' These six keys share ShowLangText, which also receives the ToolTip component so
                ' tool tip texts can be set from the same line format.
                If kstr = "LAB" Or kstr = "BTN" Or kstr = "CKB" Or kstr = "TOT" Or kstr = "GRB" Or kstr = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, texstr)
                End If
                If kstr = "RBT" Then
                    ShowLangRadio(Me, TabControl, texstr)
                End If
                'เพื่มเติม
                If kstr = "CMB" Then
                    ShowLangCombo(Me, TabControl, texstr)
                End If

                'เพื่มเติม
                If kstr = "FRM" Then
                    ShowLangForm(Me, texstr)
                End If
                '--popup menu 
                If kstr = "TST" Or kstr = "TSP" Then
                    ShowLangToolStrip(Me, texstr)
                End If
                '--msg
                If kstr = "MSG" Then
                    ' For MSG lines the second field selects which message field to replace. An
                    ' unknown key is ignored, and a key that appears twice keeps the last value
                    ' read.
                    If texstr(1) = "ADD" Then mAddMsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "EDT" Then mEditMsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "WAN" Then mWarningMsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "DUP" Then mDupMsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "ERR" Then mErrorMsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "DAB" Then mDatebegin = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "DAE" Then mDateend = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "CDB" Then mCodebegin = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "CDE" Then mCodeend = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "MON" Then mMonthmsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "YEAR" Then mYearmsg = ShowLangMSG(texstr(1), texstr)
                    If texstr(1) = "OPP" Then mOpportunities = ShowLangMSG(texstr(1), texstr)
                End If
                ' Reading stops at the first blank line as well as at end of file, because Trim of
                ' Nothing gives an empty string. Lines after a blank line are never applied.
                s = inpFile.ReadLine
                If Trim(s).Length = 0 Then Exit Do
            Loop
            inpFile.Close()
        End Using
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub CleckPermission()
        '--เช็คสิทธิ์
        Select Case myDatabasetype
            ' myConn and myCmd are shared objects, replaced here by the provider class chosen by
            ' myDatabasetype: 0 OleDb, 1 SqlClient, 2 MySQL. Any other value leaves the previous
            ' objects in place.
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
        Dim mSql2 As String = ""
        Dim mFormName As String = Me.Name
        Dim mParams As New List(Of Object)
        Try
            With myConn
                ' An open connection is closed first because ConnectionString cannot be changed
                ' while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-- ค้นหาสิทธิ์--
            mSql2 = "Select * From Permission Where Personcode=" & SqlParam(mParams, myUserCode) & " "
            ' The user code and form name go in as parameters. With SqlClient or MySQL the text
            ' reads Personcode=@p1 And Formname=@p2; with OleDb both become ?, and ApplySqlParams
            ' fills them in list order.
            mSql2 &= "And Formname=" & SqlParam(mParams, mFormName)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql2
                .Connection = myConn
                ApplySqlParams(myCmd, mParams)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row, and HasRows then tells whether any row matched. Only
            ' the first matching row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so "n" disables an action just as "N" does. A null
                ' column converts to an empty string, which is not "N" and so leaves the action
                ' allowed.
                mCanopen = (mySqldr.Item("Canopen").ToString).ToUpper
                mCanprint = (mySqldr.Item("Canprint").ToString).ToUpper
                mCandesign = (mySqldr.Item("Candesign").ToString).ToUpper
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then myConn.Close()
            End If
            'ปิด connection
            myConn.Close()
        Catch ex As Exception
            ' If the query fails before the row is read, the flags keep their "Y" defaults and the
            ' toolbar buttons keep their state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    '--ตัวดักเหตุการณ์นอกตารางบนฟอร์ม
    Private Sub Frm_repservicecard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up moves back with Shift+Tab. F4
        ' clears, F5 previews, F6 opens the designer, F9 closes, and F12 replaces the title with
        ' SwitchMode's result.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor is offered only when myVersion is not "SS". The form name is
            ' handed to it through the shared myFormParameterStrA.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmlanguage As New Frm_language
                frmlanguage.Location = New System.Drawing.Point(129, 101)
                frmlanguage.ShowDialog()
            End If
        End If
    End Sub
    '--กด Enter แล้วเคอเซอร์วิ่ง
    Private Sub Frm_repservicecard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        '--กด Enter แล้วเคอเซอร์วิ่ง
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ' Marking the Enter character handled keeps it from reaching the focused control after
            ' KeyDown has already turned the key into a Tab.
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the mode 1 layout: the date range is shown, the code, status and year inputs are
    ''' hidden, both dates are set to today, and the year is set to the current year. Status index 1
    ''' is selected, so modes that read ComboStatus filter on status unless the user picks index 0.
    ''' </summary>
    Private Sub ClearText()
        LbBegindays.Visible = True
        LbTodays.Visible = True
        LbBegincode.Visible = False
        LbTocode.Visible = False
        LbYear.Visible = False
        LbStatus.Visible = False
        ' The code and status controls go back to their rows for the date-range layout, because
        ' the year modes move them up one row.
        LbBegincode.Location = New System.Drawing.Point(451, 112)
        LbStatus.Location = New System.Drawing.Point(451, 84)
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ' TxtYear receives the calendar year of the system clock. PrintData converts values above
        ' 2500 before querying.
        TxtYear.Value = Year(Date.Now.Date)
        TxtYear.Visible = False
        TxtCode1.Location = New System.Drawing.Point(567, 108)
        BtnSeek1.Location = New System.Drawing.Point(735, 106)
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboStatus.Location = New System.Drawing.Point(567, 81)
        ComboStatus.SelectedIndex = 1
        ComboStatus.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' mChkprintdata "P" previews the report and "D" opens the designer. Any other value is checked
    ''' against the design permission, skips the empty-data test and reaches Design. When the
    ''' matching flag is "N" the method returns without a message.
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
        ' Fresh connection and command objects are created for the current provider. The month
        ' loops below reuse this myCmd, which starts with no parameters.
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
        Dim mydataset As DataSet
        Dim mSql2, mReportfilename As String
        Dim mShowcondition, mTablename As String
        Dim newrow As DataRow
        Dim mReport As New Stimulsoft.Report.StiReport
        ' Parameter values collected by SqlParam for the list modes. The list stays empty for
        ' modes 1 and 5, whose filters take no typed codes.
        Dim mParams As New List(Of Object)
        mSql2 = ""
        mReportfilename = ""
        mTablename = ""
        mShowcondition = ""
        Try
            ' The wait cursor is reset in Finally, which also runs on the early Exit Sub paths.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Mode 1 reads document headers by their Days date and orders them by day, then by
            ' document number. The other date modes read View_servicecard by Dayappoint and order
            ' by Docno and Item.
            If RadioButton1.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน
                mReportfilename = myReportPath & "\Rep_servicecardbyday.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select * From Servicecardhead "
                ' SeekDate turns each picker's DateTime into text that is spliced into the
                ' statement rather than passed as a parameter.
                mSql2 &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSql2 &= " Order By Days,Docno "
                mTablename = "Servicecardhead"
                ' mShowcondition is the filter summary printed in the report header. It is built
                ' from the current label captions, so it follows the language file.
                mShowcondition = LbBegindays.Text & " : " & Txtdaybegin.Text & " " & LbTodays.Text & " : " & Txtdayend.Text
            End If
            If RadioButton2.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน
                mReportfilename = myReportPath & "\Rep_servicecardbyarcode.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select * From View_servicecard "
                mSql2 &= " Where Dayappoint Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' Index 0 of ComboStatus means no status filter. Any other item filters on the
                ' first character of its text.
                If ComboStatus.SelectedIndex > 0 Then
                    mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If
                ' Code filter rules: two codes give a Between range, one code alone gives an
                ' equality on that code, and two blanks give no code filter. For example, a blank
                ' TxtCode1 with TxtCode2 filled produces And Arcode =@p1 on SqlClient or MySQL.
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mSql2 &= " And Arcode Between " & SqlParam(mParams, TxtCode1.Text) & " And " & SqlParam(mParams, TxtCode2.Text) & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSql2 &= " And Arcode =" & SqlParam(mParams, TxtCode2.Text) & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSql2 &= " And Arcode=" & SqlParam(mParams, TxtCode1.Text) & " "
                End If
                mSql2 &= " Order By Docno,Item "
                mTablename = "View_servicecard"
                mShowcondition = LbBegindays.Text & " : " & Txtdaybegin.Text & " " & LbTodays.Text & " : " & Txtdayend.Text & " " & LbStatus.Text & " : " & ComboStatus.Text & " " & LbBegincode.Text & " : " & TxtCode1.Text & " " & LbTocode.Text & " : " & TxtCode2.Text
            End If
            If RadioButton3.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน	personcodecontract
                mReportfilename = myReportPath & "\Rep_servicecardbypersoncodecontract.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select * From View_servicecard "
                mSql2 &= " Where Dayappoint Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboStatus.SelectedIndex > 0 Then
                    mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    ' Same range rules as mode 2, applied to Personcodecontract.
                    mSql2 &= " And Personcodecontract Between " & SqlParam(mParams, TxtCode1.Text) & " And " & SqlParam(mParams, TxtCode2.Text) & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSql2 &= " And Personcodecontract =" & SqlParam(mParams, TxtCode2.Text) & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSql2 &= " And Personcodecontract=" & SqlParam(mParams, TxtCode1.Text) & " "
                End If
                mSql2 &= " Order By Docno,Item "
                mTablename = "View_servicecard"
                mShowcondition = LbBegindays.Text & " : " & Txtdaybegin.Text & " " & LbTodays.Text & " : " & Txtdayend.Text & " " & LbStatus.Text & " : " & ComboStatus.Text & " " & LbBegincode.Text & " : " & TxtCode1.Text & " " & LbTocode.Text & " : " & TxtCode2.Text
            End If
            If RadioButton4.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน
                mReportfilename = myReportPath & "\Rep_servicecardbypersoncodeservice.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select * From View_servicecard "
                mSql2 &= " Where Dayappoint Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboStatus.SelectedIndex > 0 Then
                    mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    ' Same range rules again, applied to Personcodeservice.
                    mSql2 &= " And Personcodeservice Between " & SqlParam(mParams, TxtCode1.Text) & " And " & SqlParam(mParams, TxtCode2.Text) & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSql2 &= " And Personcodeservice =" & SqlParam(mParams, TxtCode2.Text) & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSql2 &= " And Personcodeservice=" & SqlParam(mParams, TxtCode1.Text) & " "
                End If
                mSql2 &= " Order By Docno,Item "
                mTablename = "View_servicecard"
                mShowcondition = LbBegindays.Text & " : " & Txtdaybegin.Text & " " & LbTodays.Text & " : " & Txtdayend.Text & " " & LbStatus.Text & " : " & ComboStatus.Text & " " & LbBegincode.Text & " : " & TxtCode1.Text & " " & LbTocode.Text & " : " & TxtCode2.Text
            End If
            ' Mode 5 keeps the date and status filters but takes no code, which matches the hidden
            ' code boxes in its layout.
            If RadioButton5.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน
                mReportfilename = myReportPath & "\Rep_servicecardbyappointday.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select * From View_servicecard "
                mSql2 &= " Where Dayappoint Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboStatus.SelectedIndex > 0 Then
                    mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If
                mSql2 &= " Order By Docno,Item "
                mTablename = "View_servicecard"
                mShowcondition = LbBegindays.Text & " : " & Txtdaybegin.Text & " " & LbTodays.Text & " : " & Txtdayend.Text & " " & LbStatus.Text & " : " & ComboStatus.Text
            End If

            ' Modes 6 to 9 build a twelve-row monthly table for the year in TxtYear. The first
            ' query selects under the aliases Months, Quan and Totalservicemoney with a Docno
            ' filter, and Fill gives the DataTable those columns. The monthly rows are then added
            ' by hand.
            If RadioButton6.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน 
                mReportfilename = myReportPath & "\Rep_servicecardanalysisbyappointday.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select Arcode As Months,Servicemoney As Quan, Servicemoney As Totalservicemoney From View_servicecard "
                mSql2 &= " Where Docno ='XXXXBLANKXXXX' "
                '---------------------------------------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql2, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql2, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql2, myConn)
                End Select
                'create new dataset 
                mydataset = New DataSet
                'filldata into Dataset
                myAdapter.Fill(mydataset, "View_servicecard")
                '--------------count-------------------------
                Dim yyvar As Integer = 0
                ' Years above 2500 are shifted down by 543 before querying, so 2567 becomes 2024,
                ' while 2500 and below are used as typed. The header text still shows the typed
                ' value.
                If TxtYear.Value > 2500 Then
                    yyvar = TxtYear.Value - 543
                Else
                    yyvar = TxtYear.Value
                End If
                For i As Integer = 1 To 12
                    Dim mItems As Integer = 0
                    Dim totalservicemoney As Decimal = 0
                    mSql2 = "Select Count(Item) As Items,Sum(Servicemoney) As Totalservicemoney From View_servicecard "
                    ' The year and month are integers formed in code, so they are concatenated
                    ' into the text. Each month is a separate round trip, twelve in all.
                    mSql2 &= " Where Year(Dayappoint) =" & yyvar & " And  Month(Dayappoint)=" & i & " "
                    If ComboStatus.SelectedIndex > 0 Then
                        mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql2
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' The aggregate query returns one row. Count gives 0 for an empty month while
                    ' Sum gives NULL, so the DBNull checks turn an empty month into a row with
                    ' Months i, Quan 0 and Totalservicemoney 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Items")) Then
                            mItems = mySqldr.Item("Items")
                        Else
                            mItems = 0
                        End If

                        If Not IsDBNull(mySqldr.Item("Totalservicemoney")) Then
                            totalservicemoney = CDec(mySqldr.Item("Totalservicemoney"))
                        Else
                            totalservicemoney = 0
                        End If
                    End If
                    ' The reader is closed before the next month's ExecuteReader on the same
                    ' connection, because the connection allows one open reader at a time.
                    mySqldr.Close()
                    ' Months holds the month number from 1 to 12, not a name. In this table Quan
                    ' carries the item count.
                    newrow = mydataset.Tables("View_servicecard").NewRow
                    newrow("Months") = i
                    newrow("Quan") = mItems
                    newrow("Totalservicemoney") = totalservicemoney
                    mydataset.Tables("View_servicecard").Rows.Add(newrow)
                Next
                ' The header shows the year exactly as typed, together with the status text.
                mShowcondition = LbYear.Text & " : " & TxtYear.Value & "   " & LbStatus.Text & " : " & ComboStatus.Text
            End If
            ' Mode 7 repeats the monthly analysis, limited to one customer code when TxtCode1 is
            ' filled. TxtCode2 is not read by the year modes.
            If RadioButton7.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน
                mReportfilename = myReportPath & "\Rep_servicecardanalysisbyarcode.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select Arcode As Months,Servicemoney As Quan, Servicemoney As Totalservicemoney From View_servicecard "
                mSql2 &= " Where Docno ='XXXXBLANKXXXX' "
                '---------------------------------------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql2, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql2, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql2, myConn)
                End Select
                'create new dataset 
                mydataset = New DataSet
                'filldata into Dataset
                myAdapter.Fill(mydataset, "View_servicecard")
                '--------------count-------------------------
                Dim yyvar As Integer = 0
                If TxtYear.Value > 2500 Then
                    yyvar = TxtYear.Value - 543
                Else
                    yyvar = TxtYear.Value
                End If
                For i As Integer = 1 To 12
                    Dim mItems As Integer = 0
                    Dim totalservicemoney As Decimal = 0
                    ' A new parameter list each month means every month's command carries at most
                    ' one parameter, named @p1 or bound to the single ?.
                    Dim mLoopParams As New List(Of Object)
                    mSql2 = "Select Count(Item) As Items,Sum(Servicemoney) As Totalservicemoney From View_servicecard "
                    mSql2 &= " Where Year(Dayappoint) =" & yyvar & " And  Month(Dayappoint)=" & i & " "
                    If ComboStatus.SelectedIndex > 0 Then
                        mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                    End If
                    If TxtCode1.Text <> "" Then
                        mSql2 &= " And Arcode=" & SqlParam(mLoopParams, TxtCode1.Text) & " "
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql2
                        .Connection = myConn
                        ' ApplySqlParams clears the previous month's parameters from the shared
                        ' myCmd before adding this month's. With a blank TxtCode1 it only clears.
                        ApplySqlParams(myCmd, mLoopParams)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Items")) Then
                            mItems = mySqldr.Item("Items")
                        Else
                            mItems = 0
                        End If

                        If Not IsDBNull(mySqldr.Item("Totalservicemoney")) Then
                            totalservicemoney = CDec(mySqldr.Item("Totalservicemoney"))
                        Else
                            totalservicemoney = 0
                        End If
                    End If
                    mySqldr.Close()
                    newrow = mydataset.Tables("View_servicecard").NewRow
                    newrow("Months") = i
                    newrow("Quan") = mItems
                    newrow("Totalservicemoney") = totalservicemoney
                    mydataset.Tables("View_servicecard").Rows.Add(newrow)
                Next
                mShowcondition = LbYear.Text & " : " & TxtYear.Value & "   " & LbStatus.Text & " : " & ComboStatus.Text & "   " & LbBegincode.Text & " : " & TxtCode1.Text
            End If
            ' Mode 8 runs the monthly analysis filtered on Personcodecontract when a code is
            ' given.
            If RadioButton8.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน
                mReportfilename = myReportPath & "\Rep_servicecardanalysisbypersoncontract.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select Arcode As Months,Servicemoney As Quan, Servicemoney As Totalservicemoney From View_servicecard "
                mSql2 &= " Where Docno ='XXXXBLANKXXXX' "
                '---------------------------------------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql2, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql2, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql2, myConn)
                End Select
                'create new dataset 
                mydataset = New DataSet
                'filldata into Dataset
                myAdapter.Fill(mydataset, "View_servicecard")
                '--------------count-------------------------
                Dim yyvar As Integer = 0
                If TxtYear.Value > 2500 Then
                    yyvar = TxtYear.Value - 543
                Else
                    yyvar = TxtYear.Value
                End If
                For i As Integer = 1 To 12
                    Dim mItems As Integer = 0
                    Dim totalservicemoney As Decimal = 0
                    Dim mLoopParams As New List(Of Object)
                    mSql2 = "Select Count(Item) As Items,Sum(Servicemoney) As Totalservicemoney From View_servicecard "
                    mSql2 &= " Where Year(Dayappoint) =" & yyvar & " And  Month(Dayappoint)=" & i & " "
                    If ComboStatus.SelectedIndex > 0 Then
                        mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                    End If
                    If TxtCode1.Text <> "" Then
                        mSql2 &= " And Personcodecontract=" & SqlParam(mLoopParams, TxtCode1.Text) & " "
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql2
                        .Connection = myConn
                        ApplySqlParams(myCmd, mLoopParams)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Items")) Then
                            mItems = mySqldr.Item("Items")
                        Else
                            mItems = 0
                        End If

                        If Not IsDBNull(mySqldr.Item("Totalservicemoney")) Then
                            totalservicemoney = CDec(mySqldr.Item("Totalservicemoney"))
                        Else
                            totalservicemoney = 0
                        End If
                    End If
                    mySqldr.Close()
                    newrow = mydataset.Tables("View_servicecard").NewRow
                    newrow("Months") = i
                    newrow("Quan") = mItems
                    newrow("Totalservicemoney") = totalservicemoney
                    mydataset.Tables("View_servicecard").Rows.Add(newrow)
                Next
                mShowcondition = LbYear.Text & " : " & TxtYear.Value & "   " & LbStatus.Text & " : " & ComboStatus.Text & "   " & LbBegincode.Text & " : " & TxtCode1.Text
            End If
            ' Mode 9 runs the monthly analysis filtered on Personcodeservice when a code is given.
            If RadioButton9.Checked = True Then
                '--เลือกชื่อแฟ้มรายงาน
                mReportfilename = myReportPath & "\Rep_servicecardanalysisbypersonservice.mrt"
                'เลือกข้อมูลเช็คสถานะ /บาร์โค๊ดสินค้า(Docno)
                mSql2 = "Select Arcode As Months,Servicemoney As Quan, Servicemoney As Totalservicemoney From View_servicecard "
                mSql2 &= " Where Docno ='XXXXBLANKXXXX' "
                '---------------------------------------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql2, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql2, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql2, myConn)
                End Select
                'create new dataset 
                mydataset = New DataSet
                'filldata into Dataset
                myAdapter.Fill(mydataset, "View_servicecard")

                '--------------count-------------------------
                Dim yyvar As Integer = 0
                If TxtYear.Value > 2500 Then
                    yyvar = TxtYear.Value - 543
                Else
                    yyvar = TxtYear.Value
                End If
                For i As Integer = 1 To 12
                    Dim mItems As Integer = 0
                    Dim totalservicemoney As Decimal = 0
                    Dim mLoopParams As New List(Of Object)
                    mSql2 = "Select Count(Item) As Items,Sum(Servicemoney) As Totalservicemoney From View_servicecard "
                    mSql2 &= " Where Year(Dayappoint) =" & yyvar & " And  Month(Dayappoint)=" & i & " "
                    If ComboStatus.SelectedIndex > 0 Then
                        mSql2 &= " And Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                    End If
                    If TxtCode1.Text <> "" Then
                        mSql2 &= " And Personcodeservice=" & SqlParam(mLoopParams, TxtCode1.Text) & " "
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql2
                        .Connection = myConn
                        ApplySqlParams(myCmd, mLoopParams)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Items")) Then
                            mItems = mySqldr.Item("Items")
                        Else
                            mItems = 0
                        End If

                        If Not IsDBNull(mySqldr.Item("Totalservicemoney")) Then
                            totalservicemoney = CDec(mySqldr.Item("Totalservicemoney"))
                        Else
                            totalservicemoney = 0
                        End If
                    End If
                    mySqldr.Close()
                    newrow = mydataset.Tables("View_servicecard").NewRow
                    newrow("Months") = i
                    newrow("Quan") = mItems
                    newrow("Totalservicemoney") = totalservicemoney
                    mydataset.Tables("View_servicecard").Rows.Add(newrow)
                Next
                mShowcondition = LbYear.Text & " : " & TxtYear.Value & "   " & LbStatus.Text & " : " & ComboStatus.Text & "   " & LbBegincode.Text & " : " & TxtCode1.Text
            End If
            ' For the list modes, the statement in mSql2 runs only at this point, through a data
            ' adapter on the current provider, with the collected parameters.
            If RadioButton1.Checked = True Or RadioButton2.Checked = True Or RadioButton3.Checked = True Or RadioButton4.Checked = True Or RadioButton5.Checked = True Then

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql2, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql2, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql2, myConn)
                End Select
                ' SelectCommand is the new command built just above, so the parameters must be
                ' attached to it. The order in mParams matches the placeholder order in mSql2.
                ApplySqlParams(myAdapter.SelectCommand, mParams)
                'create new dataset 
                mydataset = New DataSet
                'filldata into Dataset
                myAdapter.Fill(mydataset, mTablename)
                'เช็คว่าไม่พบข้อมูล
                If mChkprintdata = "P" Then
                    ' Only preview stops on an empty result. Design mode continues, so the layout
                    ' can be edited with no rows.
                    If mydataset.Tables(mTablename).Rows.Count = 0 Then
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
            Else
                ' The year modes test the table built by the monthly loop, and design mode again
                ' skips the test.
                If mChkprintdata = "P" Then
                    If mydataset.Tables("View_servicecard").Rows.Count = 0 Then
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' The report file is loaded from myReportPath and compiled with VB as its script
            ' language. The header values are set after Compile.
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mReportfilename)
            mReport.Compile()

            '—สร้างตัวแปร -ส่งค่าไปพิมพ์รายงานหัว
            'แบบที่ ๑
            mReport.Item("Companyname") = myCompanyName
            ' Header values are passed by variable name: the company name, the printing user and
            ' the filter summary.
            mReport.Item("Printname") = myUserName
            mReport.Item("ShowCondition") = mShowcondition
            '--Register Dataset
            mReport.RegData(mydataset)
            ' Show opens the preview window and Design opens the report designer, both on the same
            ' registered data.
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any exception from the queries or the report is shown after mErrorMsg. Finally then
            ' restores the cursor and closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Mode 1 layout: only the date range is shown. The status combo and code boxes are hidden and
    ''' emptied, and controls return to their date-layout positions.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBegindays.Visible = True
        LbTodays.Visible = True
        LbBegincode.Visible = False
        LbTocode.Visible = False
        LbYear.Visible = False
        LbStatus.Visible = False
        LbBegincode.Location = New System.Drawing.Point(451, 112)
        LbStatus.Location = New System.Drawing.Point(451, 84)
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYear.Visible = False
        TxtCode1.Location = New System.Drawing.Point(567, 108)
        ComboStatus.Visible = False
        ComboStatus.Location = New System.Drawing.Point(567, 81)
        BtnSeek1.Location = New System.Drawing.Point(735, 106)
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
    End Sub
    ''' <summary>
    ''' Modes 2 to 4 share this layout: date range, status, a pair of code boxes and both seek
    ''' buttons. The codes are emptied on each switch because mode 2 takes customer codes while
    ''' modes 3 and 4 take person codes.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBegindays.Visible = True
        LbTodays.Visible = True
        LbBegincode.Visible = True
        LbTocode.Visible = True
        LbYear.Visible = False
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 112)
        LbStatus.Location = New System.Drawing.Point(451, 84)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYear.Visible = False
        TxtCode1.Location = New System.Drawing.Point(567, 108)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 81)
        BtnSeek1.Location = New System.Drawing.Point(735, 106)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True

    End Sub
    ''' <summary>
    ''' Same layout as mode 2. Here the seek buttons open the person picker instead of the customer
    ''' picker.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBegindays.Visible = True
        LbTodays.Visible = True
        LbBegincode.Visible = True
        LbTocode.Visible = True
        LbYear.Visible = False
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 112)
        LbStatus.Location = New System.Drawing.Point(451, 84)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYear.Visible = False
        TxtCode1.Location = New System.Drawing.Point(567, 108)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 81)
        BtnSeek1.Location = New System.Drawing.Point(735, 106)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True

    End Sub
    ''' <summary>
    ''' Same layout as mode 3, with person codes read against Personcodeservice.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBegindays.Visible = True
        LbTodays.Visible = True
        LbBegincode.Visible = True
        LbTocode.Visible = True
        LbYear.Visible = False
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 112)
        LbStatus.Location = New System.Drawing.Point(451, 84)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYear.Visible = False
        TxtCode1.Location = New System.Drawing.Point(567, 108)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 81)
        BtnSeek1.Location = New System.Drawing.Point(735, 106)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True

    End Sub
    ''' <summary>
    ''' Mode 5 layout: dates and status are shown, and the code boxes and seek buttons are hidden
    ''' and emptied.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBegindays.Visible = True
        LbTodays.Visible = True
        LbBegincode.Visible = False
        LbTocode.Visible = False
        LbYear.Visible = False
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 112)
        LbStatus.Location = New System.Drawing.Point(451, 84)
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYear.Visible = False
        TxtCode1.Location = New System.Drawing.Point(567, 108)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 81)
        BtnSeek1.Location = New System.Drawing.Point(735, 106)
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False

    End Sub
    ''' <summary>
    ''' Year layout for mode 6: the date pickers are hidden, and the status and code rows move up
    ''' one row, with labels going from 84 to 58 and from 112 to 84. No code input is shown.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBegindays.Visible = False
        LbTodays.Visible = False
        LbBegincode.Visible = False
        LbTocode.Visible = False
        LbYear.Visible = True
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 84)
        LbStatus.Location = New System.Drawing.Point(451, 58)
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYear.Visible = True
        TxtCode1.Location = New System.Drawing.Point(567, 81)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 55)
        BtnSeek1.Location = New System.Drawing.Point(735, 79)
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False

    End Sub
    ''' <summary>
    ''' Modes 7 to 9 show the year, the status and a single code with only BtnSeek1. This matches
    ''' PrintData, which reads only TxtCode1 in these modes.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBegindays.Visible = False
        LbTodays.Visible = False
        LbBegincode.Visible = True
        LbTocode.Visible = False
        LbYear.Visible = True
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 84)
        LbStatus.Location = New System.Drawing.Point(451, 58)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYear.Visible = True
        TxtCode1.Location = New System.Drawing.Point(567, 81)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 55)
        BtnSeek1.Location = New System.Drawing.Point(735, 79)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
    End Sub
    ''' <summary>
    ''' Same single-code year layout as mode 7. BtnSeek1 opens the person picker here.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBegindays.Visible = False
        LbTodays.Visible = False
        LbBegincode.Visible = True
        LbTocode.Visible = False
        LbYear.Visible = True
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 84)
        LbStatus.Location = New System.Drawing.Point(451, 58)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYear.Visible = True
        TxtCode1.Location = New System.Drawing.Point(567, 81)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 55)
        BtnSeek1.Location = New System.Drawing.Point(735, 79)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
    End Sub
    ''' <summary>
    ''' Same single-code year layout as mode 8, with the code read against Personcodeservice.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbBegindays.Visible = False
        LbTodays.Visible = False
        LbBegincode.Visible = True
        LbTocode.Visible = False
        LbYear.Visible = True
        LbStatus.Visible = True
        LbBegincode.Location = New System.Drawing.Point(451, 84)
        LbStatus.Location = New System.Drawing.Point(451, 58)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYear.Visible = True
        TxtCode1.Location = New System.Drawing.Point(567, 81)
        ComboStatus.Visible = True
        ComboStatus.Location = New System.Drawing.Point(567, 55)
        BtnSeek1.Location = New System.Drawing.Point(735, 79)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
    End Sub
    ''' <summary>
    ''' Opens the customer picker for modes 2 and 7 and the person picker for modes 3, 4, 8 and 9,
    ''' modally with this form as owner. After it closes, any non-blank value in the shared
    ''' myFormParameterStrA is copied into TxtCode1, and a blank value leaves the box unchanged.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Or RadioButton7.Checked = True Then
            Dim frmseekarcode As New Frm_seekarcode
            frmseekarcode.Location = New System.Drawing.Point(129, 101)
            frmseekarcode.ShowDialog(Me)
            frmseekarcode.Dispose()
        ElseIf RadioButton3.Checked = True Or RadioButton4.Checked = True Or _
        RadioButton8.Checked = True Or RadioButton9.Checked = True Then
            Dim frmseekpersoncode As New Frm_seekpersoncode
            frmseekpersoncode.Location = New System.Drawing.Point(129, 101)
            frmseekpersoncode.ShowDialog(Me)
            frmseekpersoncode.Dispose()
        End If
        If Microsoft.VisualBasic.Trim(myFormParameterStrA).Length > 0 Then
            TxtCode1.Text = myFormParameterStrA
        End If
    End Sub
    ''' <summary>
    ''' Serves only the range modes 2 to 4 and fills TxtCode2 the same way BtnSeek1 fills TxtCode1.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        If RadioButton2.Checked = True Then
            Dim frmseekarcode As New Frm_seekarcode
            frmseekarcode.Location = New System.Drawing.Point(129, 101)
            frmseekarcode.ShowDialog(Me)
            frmseekarcode.Dispose()
        ElseIf RadioButton3.Checked = True Or RadioButton4.Checked = True Then
            Dim frmseekpersoncode As New Frm_seekpersoncode
            frmseekpersoncode.Location = New System.Drawing.Point(129, 101)
            frmseekpersoncode.ShowDialog(Me)
            frmseekpersoncode.Dispose()
        End If
        If Microsoft.VisualBasic.Trim(myFormParameterStrA).Length > 0 Then
            TxtCode2.Text = myFormParameterStrA
        End If
    End Sub
    '--เพิ่มค่าพารามิเตอร์ของคำสั่ง SQL แล้วคืนตัวแทนในคำสั่ง
    Private Function SqlParam(ByVal mParamList As List(Of Object), ByVal mValue As Object) As String
        ' Appends the value and returns the placeholder to splice into the SQL text. OleDb takes
        ' positional ? marks, while the other providers get names numbered by the list's new
        ' count, so the first call gives @p1 and the second @p2. Values must be added in the same
        ' order as their placeholders appear in the text.
        mParamList.Add(mValue)
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & mParamList.Count
    End Function
    '--กำหนดพารามิเตอร์ให้คำสั่ง SQL
    Private Sub ApplySqlParams(ByVal mCommand As Object, ByVal mParamList As List(Of Object))
        ' The command is late-bound as Object, so one routine serves OleDb, SqlClient and MySQL
        ' commands. Existing parameters are cleared first because myCmd is reused across queries.
        mCommand.Parameters.Clear()
        For mIndex As Integer = 0 To mParamList.Count - 1
            Dim mParam As Object = mCommand.CreateParameter()
            ' Names run @p1, @p2 and so on in list order, matching SqlParam. OleDb binds ? marks
            ' by position, which the shared list order also satisfies.
            mParam.ParameterName = "@p" & (mIndex + 1)
            mParam.Value = mParamList(mIndex)
            mCommand.Parameters.Add(mParam)
        Next
    End Sub
End Class
