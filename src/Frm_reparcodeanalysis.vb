' Builds statistical breakdowns of the customer (Arcode) and customer-history (Arhistory) tables
' and hands them to a Stimulsoft report for preview or design. On load the form sets up its
' language file, overrides its default captions and messages from that file, and reads this user's
' permission row, which may disable the print and design buttons. PrintData is the core: it opens
' the shared connection, builds an empty DataTable whose columns match the report, fills it with
' one row per group (count and percentage) for whichever radio button is checked, and loads the
' matching .mrt layout. Connection, command, reader and adapter are held in variables not declared
' in this class, so each step reassigns them before use.
Imports System.IO
Public Class Frm_reparcodeanalysis
    ''' <summary>
    ''' Permission flags start at "Y" and keep that value when no Permission row matches this user
    ''' and form. Only the exact upper-case value "N" removes a right.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    ''' <summary>
    ''' Takes the form title after SetLanguage has run, so it holds the translated caption and not
    ''' the designer text.
    ''' </summary>
    Dim mFormtext As String = ""

  
    ''' <summary>
    ''' Default message and caption texts. SetLanguage replaces each one whose key appears in the
    ''' language file; any key that is missing keeps the default shown here.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Group labels used when Artype is "1" or any other value. Each label carries its code prefix,
    ''' so the report shows code and text together.
    ''' </summary>
    Dim mOganizations As String = "1 = องค์กร"
    Dim mPersonal As String = "2 = บุคคล"
    ''' <summary>
    ''' Shown through the report's ShowCondition variable, but only for the three top-ten groupings
    ''' (province, business, sector).
    ''' </summary>
    Dim mTop10 As String = " ( 10 อันดับ) "
    ''' <summary>
    ''' Labels for Arhistory.Sex. Only "M" picks mMale; every other value, including an empty one,
    ''' falls through to mFemale.
    ''' </summary>
    Dim mMale As String = "M = ชาย"
    Dim mFemale As String = "F = หญิง"
    ''' <summary>
    ''' Labels for Arhistory.Marrystatus codes "1" to "5". Any other code leaves the row's label
    ''' column unset.
    ''' </summary>
    Dim mSingle As String = "1 = โสด"
    Dim mMarriage As String = "2 = สมรส"
    Dim mWidowed As String = "3 = หม้าย"
    Dim mDivorce As String = "4 = หย่า"
    Dim mOther As String = "5 = อื่นๆ"
    ''' <summary>
    ''' Labels for Arhistory.Education codes "1" to "6". Any other code leaves the label column
    ''' unset.
    ''' </summary>
    Dim mPrimary As String = "1 = ประถมศึกษา"
    Dim mSecondary As String = "2 = มัธยมศึกษา"
    Dim mDiploma As String = "3 = อนุปริญญา"
    Dim mBachelor As String = "4 = ปริญญาตรี"
    Dim mMaster As String = "5 = ปริญญาโท"
    Dim mDoctor As String = "6 = ปริญญาเอก"
    ''' <summary>
    ''' The load order matters. Languages are applied before the title is saved, and before
    ''' CleckPermission runs, so its error text is already translated. ClearText runs last so the
    ''' first radio button is selected and focused.
    ''' </summary>
    Private Sub Frm_reparcodeanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file that SetLanguage reads is prepared from this form's controls before it
        ' is read.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns line by line. Field 0 of each comma-separated line picks
    ''' the handler. Control-caption lines go to the shared ShowLang* helpers, and MSG lines replace
    ''' one of this form's message fields, chosen by the three-letter key in field 1.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mReadfile As String
        ' Built from Me.Name, so renaming the form requires renaming its language file too.
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' When no file exists, nothing is read and every caption and message keeps its designer or
        ' default value.
        If File.Exists(mFile) = False Then
        Else
            Using mystreamreader As StreamReader = File.OpenText(mFile)
                Dim mOneLine As String
                mOneLine = mystreamreader.ReadLine
                Do Until mOneLine Is Nothing
                    ' Split on every comma, so a translated text that contains a comma is cut into
                    ' extra fields. The ShowLang* helpers receive the whole array and pick out the
                    ' fields they need.
                    Dim txtSplit() As String = Split(mOneLine, ",")
                    mReadfile = Trim(txtSplit(0))
                    ' These six prefixes share one handler that sets plain control text and
                    ' tooltips. Radio, combo, form and tool-strip lines each have their own
                    ' handler below.
                    If mReadfile = "LAB" Or mReadfile = "BTN" Or mReadfile = "CKB" Or mReadfile = "TOT" Or mReadfile = "GRB" Or mReadfile = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, txtSplit)
                    End If
                    If mReadfile = "RBT" Then ShowLangRadio(Me, TabControl, txtSplit)
                    If mReadfile = "CMB" Then ShowLangCombo(Me, TabControl, txtSplit)
                    If mReadfile = "FRM" Then ShowLangForm(Me, txtSplit)
                    If mReadfile = "TST" Or mReadfile = "TSP" Then ShowLangToolStrip(Me, txtSplit)
                    ' Field 1 selects the message field. For example, a line with fields MSG and
                    ' NFD replaces mNotFoundMsg with whatever ShowLangMSG returns for it.
                    If mReadfile = "MSG" Then
                        If txtSplit(1) = "ADD" Then mAddMsg = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "EDT" Then mEditMsg = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "DEL" Then mDeleteMsg = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "WAN" Then mWarningMsg = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "DUP" Then mDupMsg = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(txtSplit(1), txtSplit)

                        ' Keys for the customer-type labels and the top-ten caption.
                        If txtSplit(1) = "OGA" Then mOganizations = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "PER" Then mPersonal = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "TOP" Then mTop10 = ShowLangMSG(txtSplit(1), txtSplit)

                        ' Keys for the sex, marital-status and education labels used by
                        ' RadioButton7 to RadioButton9.
                        If txtSplit(1) = "MAL" Then mMale = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "FEM" Then mFemale = ShowLangMSG(txtSplit(1), txtSplit)

                        If txtSplit(1) = "SIN" Then mSingle = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "MAR" Then mMarriage = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "WID" Then mWidowed = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "DIV" Then mDivorce = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "OTH" Then mOther = ShowLangMSG(txtSplit(1), txtSplit)

                        If txtSplit(1) = "PRI" Then mPrimary = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "SEC" Then mSecondary = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "DIP" Then mDiploma = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "BAC" Then mBachelor = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "MAS" Then mMaster = ShowLangMSG(txtSplit(1), txtSplit)
                        If txtSplit(1) = "DOC" Then mDoctor = ShowLangMSG(txtSplit(1), txtSplit)
                    End If
                    mOneLine = mystreamreader.ReadLine
                    ' The first blank or whitespace-only line ends reading, and later lines are
                    ' ignored. At end of file ReadLine gives Nothing, Trim turns that into an
                    ' empty string, and the loop exits the same way.
                    If Trim(mOneLine).Length = 0 Then Exit Do
                Loop
                ' Closing explicitly here is redundant with the Using block, which disposes the
                ' reader anyway.
                mystreamreader.Close()
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Looks up this user's row in Permission for this form's name and copies the three rights into
    ''' the m* flags. The print and design buttons are disabled for "N", and PrintData checks the
    ''' same flags again, so the F5 and F6 keys are also blocked.
    ''' </summary>
    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL. Any other value keeps whatever connection and
        ' command objects were assigned before. The same switch is repeated in PrintData.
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
        Dim mSql As String = ""
        Dim mFormName As String = Me.Name
        Try
            With myConn
                ' The connection string can only be changed on a closed connection, so an open one
                ' is closed before it is reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The user code has its single quotes doubled so it can sit inside the quoted SQL
            ' literal. The form name is appended as it stands.
            mSql = "Select * From Permission Where Personcode='" & Replace(myUserCode, "'", "''") & "' "
            mSql &= "And Formname='" & mFormName & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the result had any row at all. Only the first matching row
            ' is read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so "n" in the table also counts as denied.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' A denied open right only closes the connection here. The form stays loaded and
                ' ClearText still runs afterwards.
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message",
               MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts. Enter and Down move focus forward, and Up moves it back. The F keys
    ''' mirror the tool-strip buttons: F4 clears, F5 previews, F6 designs and F9 closes.
    ''' </summary>
    Private Sub Frm_reparcodeanalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' "+{Tab}" sends Shift+Tab, which moves focus to the previous control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' Goes through the same permission check as the print button, so a denied right makes
            ' F5 do nothing.
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.KeyCode = Keys.F12 Then
            ' The title is replaced by whatever SwitchMode returns for the current title.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab. Marking the Enter character handled stops it
    ''' from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_reparcodeanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

   

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the choice to the first grouping and puts focus there, so PrintData always finds a
    ''' checked option after a clear.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
   
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
   
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the designer; each mode needs its own
    ''' right. Exactly one grouping block runs for the checked radio button. Each block fills mDaTa
    ''' with a table named in mTitlename, and the end of the method loads rptName, binds the data
    ''' and shows it.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mTitlename As String
        Dim mShowcondition As String
        ' Because the flags are checked here, keyboard and button paths share one permission gate.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Fresh connection and command objects are created for each run, chosen by the same
        ' database-type switch as CleckPermission.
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
      
        Dim strSql As String = ""
        Dim mTotalcount As String
        Dim report As New Stimulsoft.Report.StiReport()
        ' This default is overwritten by every grouping block, so it only remains when no radio
        ' button is checked.
        Dim rptName As String = myReportPath & "\Rep_argroup.mrt"

        Dim mDaTa As DataSet
        Dim mTable As DataTable
        Dim mRow As DataRow
        ' Every early Exit Sub inside this Try still runs the Finally block, which restores the
        ' cursor and closes the connection.
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Cursor.Current = Cursors.WaitCursor
            ' Grouping by customer type. It counts all Arcode rows, then counts per Artype, and
            ' labels each group as organisation or person.
            If RadioButton1.Checked = True Then
                ' mTotalcount is declared as a String. Visual Basic converts it on each numeric
                ' comparison and division below.
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbytype.mrt"

                ' The connection was opened just above. It is closed and reopened here, as in
                ' every block, so each block starts from a fresh open connection.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' The filter on the literal 'Blank' is used to get a table whose aliased columns
                ' match the report fields. Totalcount and Totalpercent take their column type from
                ' HistorylinkID, and the rows added below supply the real values.
                strSql = " Select Arcode as Artypes ,HistorylinkID As Totalcount ,HistorylinkID As Totalpercent "
                strSql &= " From Arcode  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                ' The table is named "Arcode" so that mTitlename can find it for the final empty
                ' check, and the report receives it under that name.
                myAdapter.Fill(mDaTa, "Arcode")
                mTable = mDaTa.Tables("Arcode")

                ' This grand total over all Arcode rows is the denominator for every percentage in
                ' this block.
                strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTotalcount = mySqldr.Item("Arcodes")
                Else
                    mTotalcount = 0
                End If
                ' With no customers at all, the block stops before building groups. The reader
                ' left open here is discarded with the connection when Finally closes it.
                If mTotalcount = 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' The previous reader must be closed before the same command can execute the next
                ' query on this connection.
                mySqldr.Close()
                ' One result row per distinct Artype, in code order.
                strSql = "Select  Count(Arcode) As Arcodes,Artype  From Arcode "
                strSql &= " Group By  Artype Order by Artype "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                While mySqldr.Read
                    mRow = mTable.NewRow()
                    ' Only the code "1" selects mOganizations; every other Artype value, including
                    ' an empty one, is labelled mPersonal.
                    If mySqldr.Item("Artype") = "1" Then
                        mRow("Artypes") = mOganizations
                    Else
                        mRow("Artypes") = mPersonal
                    End If
                    mRow("Totalcount") = mySqldr.Item("Arcodes")
                    If mTotalcount <> 0 Then
                        ' For example, 30 of 120 customers gives 30 * 100 / 120 = 25. The result
                        ' is stored in a column typed from HistorylinkID, so it is converted to
                        ' that column's type.
                        mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                    Else
                        mRow("Totalpercent") = 0
                    End If
                    mTable.Rows.Add(mRow)

                End While
                mySqldr.Close()
                mTitlename = "Arcode"
            End If

            ' Grouping by customer level. It collects the distinct Arlevelcode values by
            ' descending count, then for each one looks up its description and counts its
            ' customers again.
            If RadioButton2.Checked = True Then
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbylevel.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                strSql = " Select Arlevelcode as Arlevelcodes ,Arleveldes as Arleveldess ,HistorylinkID As Totalcount ,HistorylinkID As Totalpercent "
                strSql &= " From Arcode  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arcode")
                mTable = mDaTa.Tables("Arcode")

                strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTotalcount = mySqldr.Item("Arcodes")
                Else
                    mTotalcount = 0
                End If
                If mTotalcount = 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                mySqldr.Close()
                ' Holds the level codes from the grouped query. It has 101 slots (indexes 0 to
                ' 100).
                Dim mArlevelcode(100) As String

                Dim mTemp As String
                Dim mTempdes As String
                Dim i As Integer
                Dim k As Integer
                k = 0
                ' Sorting by the count alias puts the largest levels first, and that order carries
                ' through to the rows added below.
                strSql = "Select  Count(Arcode) As Arcodes,Arlevelcode  From Arcode "
                strSql &= " Group By  Arlevelcode Order by Arcodes DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' k and i advance together, so after the loop i holds the number of distinct
                ' levels and bounds the For loop below.
                While mySqldr.Read
                    mArlevelcode(k) = mySqldr.Item("Arlevelcode")
                    k = k + 1
                    i = i + 1
                End While
                mySqldr.Close()

                ' k is reused here as the loop index over the collected codes.
                For k = 0 To i - 1
                    mTemp = mArlevelcode(k)
                    ' The description comes from the Arlevelcode table. A code with no entry there
                    ' gets an empty description but still produces a row.
                    strSql = "Select *  From Arlevelcode "
                    strSql &= " Where Arlevelcode='" & Replace(mTemp, "'", "''") & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mTempdes = mySqldr.Item("Arleveldes")
                    Else
                        mTempdes = ""
                    End If
                    mySqldr.Close()
                    ' The count is queried again per code instead of reusing the grouped count. A
                    ' row is added only when that count is above zero.
                    strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                    strSql &= " Where Arlevelcode='" & Replace(mTemp, "'", "''") & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If mySqldr.Item("Arcodes") > 0 Then
                            mRow = mTable.NewRow()
                            mRow("Arlevelcodes") = mTemp
                            mRow("Arleveldess") = mTempdes
                            mRow("Totalcount") = mySqldr.Item("Arcodes")
                            ' The denominator is the grand total of all customers, so the
                            ' percentages across levels add up to 100 when every level is listed.
                            If mTotalcount <> 0 Then
                                mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                            Else
                                mRow("Totalpercent") = 0
                            End If
                            mTable.Rows.Add(mRow)
                        End If
                    End If
                    mySqldr.Close()
                Next
                mTitlename = "Arcode"
            End If

            ' Grouping by customer group. It works the same way as the level block, but takes
            ' descriptions from the Argroup table and keys on Argroup.
            If RadioButton3.Checked = True Then
                Dim mArgroup(100) As String
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbygroup.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                strSql = " Select Argroup as Argroups ,Argroupdes as Argroupdess ,HistorylinkID As Totalcount ,HistorylinkID As Totalpercent "
                strSql &= " From Arcode  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arcode")
                mTable = mDaTa.Tables("Arcode")

                strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTotalcount = mySqldr.Item("Arcodes")
                Else
                    mTotalcount = 0
                End If
                If mTotalcount = 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                mySqldr.Close()
                Dim mArgroupdes As String
                Dim mTemp As String
                Dim i As Integer
                Dim k As Integer
                k = 0
                ' The largest groups come first. mArgroup holds the codes and i counts them.
                strSql = "Select  Count(Arcode) As Arcodes,Argroup  From Arcode "
                strSql &= " Group By  Argroup Order by Arcodes DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                While mySqldr.Read
                    mArgroup(k) = mySqldr.Item("Argroup")
                    k = k + 1
                    i = i + 1
                End While
                mySqldr.Close()

                ' For each collected group, it fetches the Argroupdes text and then the customer
                ' count, and adds a row only when the count is above zero.
                For k = 0 To i - 1
                    mTemp = mArgroup(k)
                    strSql = "Select *  From Argroup "
                    strSql &= " Where Argroup='" & Replace(mTemp, "'", "''") & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mArgroupdes = mySqldr.Item("Argroupdes")
                    Else
                        mArgroupdes = ""
                    End If
                    mySqldr.Close()
                    strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                    strSql &= " Where Argroup='" & Replace(mTemp, "'", "''") & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If mySqldr.Item("Arcodes") > 0 Then
                            mRow = mTable.NewRow()
                            mRow("Argroups") = mTemp
                            mRow("Argroupdess") = mArgroupdes
                            mRow("Totalcount") = mySqldr.Item("Arcodes")
                            If mTotalcount <> 0 Then
                                mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                            Else
                                mRow("Totalpercent") = 0
                            End If
                            mTable.Rows.Add(mRow)
                        End If
                    End If
                    mySqldr.Close()
                Next
                mTitlename = "Arcode"
            End If


            ' Top ten provinces. Only the first ten rows of the count-sorted grouping are used,
            ' and mTotalcount is the sum of their counts rather than the count of all customers.
            If RadioButton4.Checked = True Then
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbyprovince.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                strSql = " Select Arprovince as Arprovinces ,HistorylinkID As Totalcount ,HistorylinkID As Totalpercent "
                strSql &= " From Arcode  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arcode")
                mTable = mDaTa.Tables("Arcode")

                ' There is no grand-total query in this block. A database with no customers
                ' produces no rows, and the final empty check reports not found.
                strSql = "Select  Count(Arcode) As Arcodes,Arprovince  From Arcode "
                strSql &= " Group By  Arprovince Order by Arcodes DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Dim mArrtemp(100) As String
                Dim i As Integer
                Dim k As Integer
                k = 0
                ' i counts every grouped row, but only the first ten are considered. A blank
                ' province still uses up one of the ten positions (k advances) while its slot
                ' stays Nothing and its count is left out of the total.
                While mySqldr.Read
                    i = i + 1
                    If i <= 10 Then
                        If mySqldr.Item("Arprovince") <> "" Then
                            ' For example, top provinces with 50, 30 and 20 customers give
                            ' mTotalcount 100. Their percentages are then 50, 30 and 20, shares of
                            ' the top ten rather than of all customers.
                            mTotalcount = mTotalcount + mySqldr.Item("Arcodes")
                            mArrtemp(k) = mySqldr.Item("Arprovince")
                        End If
                        k = k + 1
                    End If
                End While
                mySqldr.Close()
                Dim mTemp As String
                Dim j As Integer
                ' Walks the ten positions. In Visual Basic, Nothing compares equal to "", so blank
                ' and unused slots are skipped.
                For j = 0 To 9
                    mTemp = mArrtemp(j)
                    If mTemp <> "" Then
                        ' The count is queried again for each province and should match the
                        ' grouped count used in the total.
                        strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                        strSql &= " Where Arprovince='" & Replace(mTemp, "'", "''") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If mySqldr.Item("Arcodes") > 0 Then
                                mRow = mTable.NewRow()
                                mRow("Arprovinces") = mTemp
                                mRow("Totalcount") = mySqldr.Item("Arcodes")
                                If mTotalcount <> 0 Then
                                    mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                                Else
                                    mRow("Totalpercent") = 0
                                End If
                                mTable.Rows.Add(mRow)
                            End If
                        End If
                        mySqldr.Close()
                    End If
                Next
                mTitlename = "Arcode"
                ' Set only by the top-ten blocks, it passes the top-ten caption to the report's
                ' ShowCondition variable.
                mShowcondition = mTop10
            End If


            ' Top ten business codes. It uses the same top-ten rule and the same denominator as
            ' the province block, and looks up each code's description in the Businesscode table.
            If RadioButton5.Checked = True Then
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbybusiness.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                strSql = " Select Businesscode As Businesscodes,Businessdes as Businessdess ,HistorylinkID As Totalcount ,"
                strSql &= " HistorylinkID As Totalpercent  From Arcode  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arcode")
                mTable = mDaTa.Tables("Arcode")

                strSql = "Select  Count(Arcode) As Arcodes,Businesscode  From Arcode "
                strSql &= " Group By  Businesscode Order by Arcodes DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Dim mArrtemp(100) As String
                Dim i As Integer
                Dim k As Integer
                k = 0
                While mySqldr.Read
                    i = i + 1
                    If i <= 10 Then

                        ' Blank business codes take up a top-ten position but add nothing to the
                        ' total and produce no row.
                        If mySqldr.Item("Businesscode") <> "" Then
                            mTotalcount = mTotalcount + mySqldr.Item("Arcodes")
                            mArrtemp(k) = mySqldr.Item("Businesscode")
                        End If
                        k = k + 1
                    End If
                End While
                mySqldr.Close()
                Dim mTemp As String
                Dim mTempdes As String
                Dim j As Integer
                For j = 0 To 9
                    mTemp = mArrtemp(j)
                    If mTemp <> "" Then
                        ' A code missing from Businesscode gets an empty description.
                        strSql = "Select *  From Businesscode "
                        strSql &= " Where Businesscode='" & Replace(mTemp, "'", "''") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mTempdes = mySqldr.Item("Businessdes")
                        Else
                            mTempdes = ""
                        End If
                        mySqldr.Close()
                        strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                        strSql &= " Where Businesscode='" & Replace(mTemp, "'", "''") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If mySqldr.Item("Arcodes") > 0 Then
                                mRow = mTable.NewRow()
                                mRow("Businesscodes") = mTemp
                                mRow("Businessdess") = mTempdes
                                mRow("Totalcount") = mySqldr.Item("Arcodes")
                                If mTotalcount <> 0 Then
                                    ' As in the province block, the percentage is a share of the
                                    ' top ten codes' combined count.
                                    mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                                Else
                                    mRow("Totalpercent") = 0
                                End If
                                mTable.Rows.Add(mRow)
                            End If
                        End If
                        mySqldr.Close()
                    End If
                Next
                mTitlename = "Arcode"
                mShowcondition = mTop10
            End If

            ' Top ten sector codes. It uses the same top-ten rule and denominator as the province
            ' and business blocks, with descriptions from the Arsectorcode table.
            If RadioButton6.Checked = True Then
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbysector.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                strSql = " Select Arsectorcode As Arsectorcodes,Arsectordes as Arsectordess ,HistorylinkID As Totalcount ,"
                strSql &= " HistorylinkID As Totalpercent  From Arcode  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arcode")
                mTable = mDaTa.Tables("Arcode")

                strSql = "Select  Count(Arcode) As Arcodes,Arsectorcode  From Arcode "
                strSql &= " Group By  Arsectorcode Order by Arcodes DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Dim mArrtemp(100) As String
                Dim i As Integer
                Dim k As Integer
                k = 0
                While mySqldr.Read
                    i = i + 1
                    If i <= 10 Then

                        ' Blank sector codes take up a position without adding to the total or
                        ' producing a row.
                        If mySqldr.Item("Arsectorcode") <> "" Then
                            mTotalcount = mTotalcount + mySqldr.Item("Arcodes")
                            mArrtemp(k) = mySqldr.Item("Arsectorcode")
                        End If
                        k = k + 1
                    End If
                End While
                mySqldr.Close()
                Dim mTemp As String
                Dim mTempdes As String
                Dim j As Integer
                For j = 0 To 9
                    mTemp = mArrtemp(j)
                    If mTemp <> "" Then
                        ' A code missing from Arsectorcode gets an empty description.
                        strSql = "Select *  From Arsectorcode "
                        strSql &= " Where Arsectorcode='" & Replace(mTemp, "'", "''") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mTempdes = mySqldr.Item("Arsectordes")
                        Else
                            mTempdes = ""
                        End If
                        mySqldr.Close()
                        strSql = "Select  Count(Arcode) As Arcodes  From Arcode "
                        strSql &= " Where Arsectorcode='" & Replace(mTemp, "'", "''") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then

                            If mySqldr.Item("Arcodes") > 0 Then
                                mRow = mTable.NewRow()
                                mRow("Arsectorcodes") = mTemp
                                mRow("Arsectordess") = mTempdes
                                mRow("Totalcount") = mySqldr.Item("Arcodes")
                                If mTotalcount <> 0 Then
                                    mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                                Else
                                    mRow("Totalpercent") = 0
                                End If
                                mTable.Rows.Add(mRow)
                            End If
                        End If
                        mySqldr.Close()
                    End If
                Next
                mTitlename = "Arcode"
                mShowcondition = mTop10
            End If


            ' Grouping by sex. It counts rows in Arhistory instead of Arcode, so the results
            ' reflect history records.
            If RadioButton7.Checked = True Then
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbysex.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' Template from Arhistory with the literal 'Blank' filter. Totalcount and
                ' Totalpercent take their type from ChildNo.
                strSql = " Select Sex as Sexs ,ChildNo As Totalcount ,ChildNo As Totalpercent "
                strSql &= " From Arhistory  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arhistory")
                mTable = mDaTa.Tables("Arhistory")

                ' The grand total of Arhistory rows is the denominator for this block's
                ' percentages.
                strSql = "Select  Count(Arcode) As Arcodes  From Arhistory "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTotalcount = mySqldr.Item("Arcodes")
                Else
                    mTotalcount = 0
                End If
                If mTotalcount = 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                mySqldr.Close()

                strSql = "Select  Count(Arcode) As Arcodes,Sex  From Arhistory "
                strSql &= " Group By  Sex Order by Sex "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                While mySqldr.Read
                    mRow = mTable.NewRow()
                    ' Groups come in Sex order. Every value other than "M" is labelled mFemale, so
                    ' two non-"M" groups would both carry that label.
                    If mySqldr.Item("Sex") = "M" Then
                        mRow("Sexs") = mMale
                    Else
                        mRow("Sexs") = mFemale
                    End If
                    mRow("Totalcount") = mySqldr.Item("Arcodes")
                    If mTotalcount <> 0 Then
                        mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                    Else
                        mRow("Totalpercent") = 0
                    End If
                    mTable.Rows.Add(mRow)

                End While
                mySqldr.Close()
                ' Tells the final empty check to look at the Arhistory table.
                mTitlename = "Arhistory"
            End If

            ' Grouping by marital status over Arhistory, using the whole-table count as
            ' denominator.
            If RadioButton8.Checked = True Then
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbymarry.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                strSql = " Select Marrystatus as Marrystatuss ,ChildNo As Totalcount ,ChildNo As Totalpercent "
                strSql &= " From Arhistory  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arhistory")
                mTable = mDaTa.Tables("Arhistory")

                strSql = "Select  Count(Arcode) As Arcodes  From Arhistory "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTotalcount = mySqldr.Item("Arcodes")
                Else
                    mTotalcount = 0
                End If
                If mTotalcount = 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                mySqldr.Close()
                strSql = "Select  Count(Arcode) As Arcodes,Marrystatus  From Arhistory "
                strSql &= " Group By  Marrystatus Order by Marrystatus "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                While mySqldr.Read
                    mRow = mTable.NewRow()
                    ' Codes "1" to "5" get their labels. Any other code leaves Marrystatuss empty
                    ' in that row while its count and percent are still filled.
                    If mySqldr.Item("Marrystatus") = "1" Then
                        mRow("Marrystatuss") = mSingle
                    ElseIf mySqldr.Item("Marrystatus") = "2" Then
                        mRow("Marrystatuss") = mMarriage
                    ElseIf mySqldr.Item("Marrystatus") = "3" Then
                        mRow("Marrystatuss") = mWidowed
                    ElseIf mySqldr.Item("Marrystatus") = "4" Then
                        mRow("Marrystatuss") = mDivorce
                    ElseIf mySqldr.Item("Marrystatus") = "5" Then
                        mRow("Marrystatuss") = mOther
                    End If
                    mRow("Totalcount") = mySqldr.Item("Arcodes")
                    If mTotalcount <> 0 Then
                        mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                    Else
                        mRow("Totalpercent") = 0
                    End If
                    mTable.Rows.Add(mRow)

                End While
                mySqldr.Close()
                mTitlename = "Arhistory"
            End If

            ' Grouping by education level over Arhistory, using the whole-table count as
            ' denominator.
            If RadioButton9.Checked = True Then
                mTotalcount = 0
                rptName = myReportPath & "\Rep_arcodeanalysisbyedu.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                strSql = " Select Education as Educations ,ChildNo As Totalcount ,ChildNo As Totalpercent "
                strSql &= " From Arhistory  Where Arcode='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                mDaTa = New DataSet
                myAdapter.Fill(mDaTa, "Arhistory")
                mTable = mDaTa.Tables("Arhistory")

                strSql = "Select  Count(Arcode) As Arcodes  From Arhistory "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTotalcount = mySqldr.Item("Arcodes")
                Else
                    mTotalcount = 0
                End If
                If mTotalcount = 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                mySqldr.Close()
                strSql = "Select  Count(Arcode) As Arcodes,Education  From Arhistory "
                strSql &= " Group By  Education Order by Education "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                While mySqldr.Read
                    mRow = mTable.NewRow()
                    ' Codes "1" to "6" get their labels. Any other code leaves Educations empty in
                    ' that row while its count and percent are still filled.
                    If mySqldr.Item("Education") = "1" Then
                        mRow("Educations") = mPrimary
                    ElseIf mySqldr.Item("Education") = "2" Then
                        mRow("Educations") = mSecondary
                    ElseIf mySqldr.Item("Education") = "3" Then
                        mRow("Educations") = mDiploma
                    ElseIf mySqldr.Item("Education") = "4" Then
                        mRow("Educations") = mBachelor
                    ElseIf mySqldr.Item("Education") = "5" Then
                        mRow("Educations") = mMaster
                    ElseIf mySqldr.Item("Education") = "6" Then
                        mRow("Educations") = mDoctor
                    End If
                    mRow("Totalcount") = mySqldr.Item("Arcodes")
                    If mTotalcount <> 0 Then
                        mRow("Totalpercent") = (mySqldr.Item("Arcodes") * 100) / mTotalcount
                    Else
                        mRow("Totalpercent") = 0
                    End If
                    mTable.Rows.Add(mRow)

                End While
                mySqldr.Close()
                mTitlename = "Arhistory"
            End If

            ' Catches groupings that had records but produced no rows, such as top-ten blocks
            ' where every code was blank. If no radio button was checked, mDaTa is Nothing, and
            ' this line throws into the Catch below.
            If mDaTa.Tables(mTitlename).Rows.Count = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message",
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            ' The layout's script language is set before Load and Compile, which must happen
            ' before the report variables are assigned.
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(rptName)
            report.Compile()
            ' These report variables are filled from values set outside this class. ShowCondition
            ' is Nothing for groupings other than the top-ten ones.
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report("ShowCondition") = mShowcondition
            ' The whole DataSet is registered, so the layout binds to the table by its name,
            ' "Arcode" or "Arhistory".
            report.RegData(mDaTa)
            ' "P" opens the preview window, and any other mode opens the designer on the same
            ' data.
            If mChkprintdata = "P" Then
                report.Show()

            Else
                report.Design()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message",
               MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the designer on the same data as a preview. PrintData silently does nothing when the
    ''' design right is "N".
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class
