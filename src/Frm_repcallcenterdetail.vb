Imports Stimulsoft.Report
Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.SqlClient

''' <summary>
''' Builds call-center detail reports from View_callcenter for one of eight report types, chosen
''' with RadioButton1 to RadioButton8. Each report is filtered by a date range, and most types also
''' filter by a code, a customer name or an urgency. Load applies captions, reads the user's rights
''' and resets the inputs. PrintData then builds a query whose values, apart from the dates, are
''' sent as parameters, fills a DataSet and passes it to a Stimulsoft template for preview or
''' design. The form shares myConn, myCmd, mySqldr and myAdapter with the rest of the program.
''' </summary>
Public Class Frm_repcallcenterdetail
    ''' <summary>
    ''' Rights default to "Y", so a user without a Permission row may open, print and design.
    ''' </summary>
    Dim mCanopen As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Every Catch block in the form shows this text followed by the exception message. A MSG line
    ''' with the ERR key in the language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    ''' <summary>
    ''' Shown when a report query returns no rows, and also when the customer-code report is started
    ''' with an empty code.
    ''' </summary>
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' The caption fields from here down are read when a report-type button is clicked, to set
    ''' Label3, or when ShowCondition is built. A caption replaced by SetLanguage therefore takes
    ''' effect on the next click or print.
    ''' </summary>
    Dim mDatebegin As String = "ตั้งแต่วันที่"
    Dim mDateend As String = "ถึงวันที่"
    Dim mSector As String = "รหัสชนิดข้อมูล"
    Dim mName As String = "ชื่อลูกค้า"
    Dim mContact As String = "รหัสการติดต่อ"
    Dim mMedia As String = "รหัสสื่อ"
    Dim mPersoncontact As String = "พนักงานที่ติดต่อ"
    Dim mUrgent As String = "ความเร่งด่วน"
    Dim mPerson As String = "รหัสพนักงาน"
    Dim mArcode As String = "รหัสลูกค้า"

    ''' <summary>
    ''' Language captions are applied before Me.Text is captured, so mFormtext holds the translated
    ''' title. ClearText runs last so the urgency combo already has its final items when index 0 is
    ''' selected.
    ''' </summary>
    Private Sub Frm_repcallcenterdetail_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs before SetLanguage, with the same form and TabControl that the ShowLang helpers
        ' later receive.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        ' Rights are read after the captions are loaded, so a database error is reported with the
        ' translated mErrorMsg prefix.
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Applies the captions in Language\&lt;form name&gt;.ns. Each line is comma-separated and its
    ''' first field picks the handler. If the file is missing, the designer's Thai captions and the
    ''' default messages stay in place.
    ''' </summary>
    Private Sub SetLanguage()
        ' For this form the path is the startup folder followed by
        ' \Language\Frm_repcallcenterdetail.ns, because Me.Name is the form's name.
        Dim sourceFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(sourceFileName) = False Then Exit Sub
        ' Clearing first makes CMB lines replace the designer's urgency items instead of adding to
        ' them.
        ComboUrgent.Items.Clear()
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(sourceFileName)
            Dim s As String
            s = sr.ReadLine()
            Do Until s Is Nothing
                ' Fields are split on every comma, so a caption that itself contains a comma
                ' reaches the helper as extra fields.
                Dim Data() As String = Split(s, ",")
                Dim FuncString As String = Trim(Data(0))
                ' These six tags share one handler. ToolTip is passed along with the form and
                ' TabControl so that tooltip text can be set from the same line.
                If FuncString = "LAB" Or FuncString = "BTN" Or FuncString = "CKB" Or FuncString = "TOT" Or FuncString = "GRB" Or FuncString = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, Data)
                End If
                If FuncString = "RBT" Then ShowLangRadio(Me, TabControl, Data)
                If FuncString = "CMB" Then ShowLangCombo(Me, TabControl, Data)
                If FuncString = "FRM" Then ShowLangForm(Me, Data)
                If FuncString = "TST" Or FuncString = "TSP" Then ShowLangToolStrip(Me, Data)
                ' For MSG lines the second field is a three-letter key that selects which message
                ' or caption field is overwritten. Keys not listed here are ignored, and a later
                ' line with the same key overwrites an earlier one.
                If FuncString = "MSG" Then
                    If Data(1) = "ADD" Then mAddMsg = ShowLangMSG(Data(1), Data)
                    If Data(1) = "EDT" Then mEditMsg = ShowLangMSG(Data(1), Data)
                    If Data(1) = "DEL" Then mDeleteMsg = ShowLangMSG(Data(1), Data)
                    If Data(1) = "WAN" Then mWarningMsg = ShowLangMSG(Data(1), Data)
                    If Data(1) = "DUP" Then mDupMsg = ShowLangMSG(Data(1), Data)
                    If Data(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(Data(1), Data)
                    If Data(1) = "ERR" Then mErrorMsg = ShowLangMSG(Data(1), Data)
                    If Data(1) = "DAB" Then mDatebegin = ShowLangMSG(Data(1), Data)
                    If Data(1) = "DAE" Then mDateend = ShowLangMSG(Data(1), Data)
                    If Data(1) = "SEC" Then mSector = ShowLangMSG(Data(1), Data)
                    If Data(1) = "ARC" Then mArcode = ShowLangMSG(Data(1), Data)
                    If Data(1) = "NAM" Then mName = ShowLangMSG(Data(1), Data)
                    If Data(1) = "CON" Then mContact = ShowLangMSG(Data(1), Data)
                    If Data(1) = "MED" Then mMedia = ShowLangMSG(Data(1), Data)
                    If Data(1) = "PEC" Then mPersoncontact = ShowLangMSG(Data(1), Data)
                    If Data(1) = "URG" Then mUrgent = ShowLangMSG(Data(1), Data)
                    If Data(1) = "PER" Then mPerson = ShowLangMSG(Data(1), Data)
                End If
                s = sr.ReadLine()
                ' Reading stops at the first blank line as well as at end of file, because Trim
                ' turns Nothing into an empty string. Any lines after a blank line are ignored.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            ' Exceptions from the ShowLang helpers are not caught here. The Using block still
            ' disposes the reader, and the exception reaches the Load handler.
            sr.Close()
        End Using
    End Sub

    Private Function SqlValue(ByVal SqlParams As List(Of Object), ByVal Value As Object) As String
        SqlParams.Add(If(Value, ""))
        ' Type 0 is the OleDb connection, which takes positional "?" markers. The other providers
        ' take named markers that must match the @P names given in AddSqlParams.
        If myDatabasetype = 0 Then Return "?"
        Return "@P" & SqlParams.Count
    End Function

    ''' <summary>
    ''' Command is typed as Object, so Parameters and AddWithValue are resolved at run time. This
    ''' lets one routine serve the OleDb, SqlClient and MySQL commands. Clearing the collection
    ''' first keeps parameters left on a reused command from being sent again.
    ''' </summary>
    Private Sub AddSqlParams(ByVal Command As Object, ByVal SqlParams As List(Of Object))
        Command.Parameters.Clear()
        For i As Integer = 0 To SqlParams.Count - 1
            ' Parameters are always named @P1, @P2 and so on, in list order. OleDb binds "?" by
            ' position and ignores these names, which is why SqlValue must be called in
            ' placeholder order.
            Command.Parameters.AddWithValue("@P" & (i + 1), SqlParams(i))
        Next
    End Sub

    ''' <summary>
    ''' Reads this user's Permission row for this form. Only the first row is used. With no row, all
    ''' three rights keep their "Y" defaults.
    ''' </summary>
    Private Sub CleckPermission()
        ' Values 0, 1 and 2 pick OleDb, SQL Server or MySQL. Any other value leaves the shared
        ' myConn and myCmd as they were. For the three known values, new objects replace the
        ' shared ones for the rest of the program.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strSql As String = ""
        Dim FormName As String = Me.Name
        Dim SqlParams As New List(Of Object)
        Try
            With myConn
                ' ADO.NET allows ConnectionString to be changed only on a closed connection, so an
                ' open one is closed before the string is assigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' With SQL Server or MySQL the text becomes "Select * From Permission Where
            ' Personcode=@P1 And Formname=@P2". The list then holds myUserCode and
            ' "Frm_repcallcenterdetail", in that order.
            strSql = "Select * From Permission Where Personcode=" & SqlValue(SqlParams, myUserCode) & " "
            strSql &= "And Formname=" & SqlValue(SqlParams, FormName)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                AddSqlParams(myCmd, SqlParams)
                mySqldr = .ExecuteReader
            End With
            ' Read is called once before HasRows is checked, so only the first matching row is
            ' examined.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so "n" also denies a right. Any value other than "N",
                ' including an empty column, leaves the matching toolbar button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' After an error the three rights keep whatever values they had before the query.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_repcallcenterdetail_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is set on the form, so these keys are seen before the focused control gets
        ' them.
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}") : Exit Sub
        ' F4 to F12 do not exit early, but each compares against a different key, so at most one
        ' of them acts on a key press.
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' The caption is replaced by whatever SwitchMode returns for the current caption.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' In VB the "=" comparison binds tighter than And, so this tests Ctrl being held together
        ' with the key being L.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' The language editor receives the form's name through the shared
                ' myFormParameterStrA, not as a constructor argument.
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
            ' Ctrl+L ends handling here whether or not the language dialog was shown.
            Exit Sub
        End If
    End Sub

    Private Sub Frm_repcallcenterdetail_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is marked handled so the control does not also act on it after the Tab move.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to the date-range-only layout of RadioButton1. Setting Checked in code does
    ''' not raise RadioButton1's Click handler, so the visibility flags that handler would set are
    ''' repeated here.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        LabelDes.Text = ""
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        ' Both ends of the range are set to the current moment, so the default report covers today
        ' only.
        Txtdaybegin.DateTime = System.DateTime.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = System.DateTime.Now
        ' Index 0 is selected while the combo is hidden, so the urgency report always has a value
        ' to read.
        ComboUrgent.SelectedIndex = 0
        ComboUrgent.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
    End Sub

    ''' <summary>
    ''' Radio buttons 2, 3, 5, 6 and 8 each open a search dialog, and 6 and 8 share the customer
    ''' search. RadioButton1, 4 and 7 hide BtnSeek1, so for them this handler has nothing to do.
    ''' </summary>
    Private Sub BtnSeek1_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim frm As New Frm_seekarsectorcode
            frm.Location = New Point(129, 101)
            ' The dialog is modal and owned by this form. A form shown with ShowDialog is not
            ' disposed when it closes, so Dispose is called explicitly.
            frm.ShowDialog(Me)
            frm.Dispose()
            ' ShowData takes the code left in myFormParameterStrA by the search dialog. If the
            ' value is empty, nothing changes.
            ShowData(myFormParameterStrA)
        End If
        If RadioButton3.Checked = True Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton5.Checked = True Then
            Dim frm As New Frm_seekmediacode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton6.Checked = True Then
            Dim frm As New Frm_seekarcode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton8.Checked = True Then
            Dim frm As New Frm_seekarcode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in the table for the selected report type and fills TxtCode1 and LabelDes.
    ''' An unknown code clears both.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        ' An empty code leaves the fields untouched and opens no connection.
        If SeekCode.Length = 0 Then Exit Sub
        ' PrintData calls ShowData while its own connection on myConn is open. The caller's
        ' objects are kept here and put back at the end, so PrintData goes on with its own open
        ' connection instead of the one closed below.
        Dim prevConn As Object = myConn
        Dim prevCmd As Object = myCmd
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strSql As String = ""
        Dim SqlParams As New List(Of Object)
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Only the block for the checked report type runs. For RadioButton1, 4 and 7 no block
            ' matches, and the new connection is only opened and closed.
            If RadioButton2.Checked = True Then
                strSql = "Select * From Arsectorcode Where Arsectorcode=" & SqlValue(SqlParams, SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    AddSqlParams(myCmd, SqlParams)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' On a match TxtCode1 is set to the code as stored in the table, which replaces
                ' whatever text the user typed to look it up.
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arsectorcode")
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
            If RadioButton3.Checked = True Then
                strSql = "Select * From Personcode Where Personcode=" & SqlValue(SqlParams, SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    AddSqlParams(myCmd, SqlParams)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    If mySqldr.Item("Personname") <> "" Then
                        ' The description is the title and the name joined by one space. For
                        ' example, title "T" and name "N" give "T N".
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
            If RadioButton5.Checked = True Then
                strSql = "Select * From Mediacode Where Mediacode=" & SqlValue(SqlParams, SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    AddSqlParams(myCmd, SqlParams)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Mediacode")
                    If mySqldr.Item("Mediades") <> "" Then
                        LabelDes.Text = mySqldr.Item("Mediades")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton6.Checked = True Then
                strSql = "Select * From Arcode Where Arcode=" & SqlValue(SqlParams, SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    AddSqlParams(myCmd, SqlParams)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arcode")
                    ' Convert.ToString turns a DBNull Arname into an empty string, so a customer
                    ' with no name takes the Else branch and LabelDes is cleared.
                    If Convert.ToString(mySqldr.Item("Arname")) <> "" Then
                        LabelDes.Text = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton8.Checked = True Then
                strSql = "Select * From Arcode Where Arcode=" & SqlValue(SqlParams, SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    AddSqlParams(myCmd, SqlParams)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' For the customer-name report, TxtCode1 receives Arname rather than Arcode,
                    ' because that report filters on the name.
                    TxtCode1.Text = mySqldr.Item("Arname")
                    If Convert.ToString(mySqldr.Item("Arname")) <> "" Then
                        LabelDes.Text = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            ' The connection opened above is closed here, before the caller's objects are restored
            ' below.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        ' Restoration happens after both the normal path and the Catch block, so the caller always
        ' gets its own myConn and myCmd back.
        myConn = prevConn
        myCmd = prevCmd
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' "P" previews the report, and any other value opens the designer. Rights are checked again
    ''' here because F5 and F6 reach this method directly, even when the toolbar buttons are
    ''' disabled.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' F6 and the design button pass "D". Any value other than "P" is checked against the
        ' design right and opens the designer.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' New provider objects replace the shared myConn and myCmd. Because ShowData restores its
        ' caller's objects, myConn still refers to this connection when the adapter is built
        ' below.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim report As StiReport = New StiReport()
        ' Every report-type branch below replaces this template path with its own.
        Dim ReportPath As String = myReportPath & "\Rep_argroup.mrt"
        Dim strSql As String = ""
        Dim TableName As String
        Dim ShowCondition As String
        Dim SqlParams As New List(Of Object)
        Try
            ' The wait cursor stays until Finally resets it, including on the early exits for an
            ' empty code or an empty result.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each of the eight branches sets ReportPath, strSql, TableName and ShowCondition. The
            ' date range is inserted into the text from SeekDate, so only user codes, names and
            ' urgency values go into SqlParams.
            If RadioButton1.Checked = True Then
                ReportPath = myReportPath & "\Rep_calldetailbyday.mrt"
                ' Level "A" sees every contact in the range. Other users see only rows with
                ' Policylevel '1', plus documents listed for them in Callcenterpolicy.
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    ' Here the list holds only myUserCode, so for SQL Server or MySQL the subquery
                    ' uses @P1.
                    strSql &= " Where (Policylevel='1' Or Docno in(Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " Order By Docno"
                End If
                TableName = "View_callcenter"
                ' For example, the caption is the begin caption, " : ", the begin date text, then
                ' the end caption, " : " and the end date text. The template receives it as the
                ' ShowCondition variable.
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " "
            End If
            If RadioButton2.Checked = True Then
                ' Re-reads the typed code so LabelDes holds its description for ShowCondition. If
                ' the code is not found, ShowData blanks TxtCode1, and the query then filters on
                ' an empty code.
                If TxtCode1.Text = "" Then LabelDes.Text = ""
                ' ShowData runs on its own connection and puts myConn back afterwards, so the
                ' lookup does not disturb the connection opened above.
                If TxtCode1.Text <> "" Then ShowData(TxtCode1.Text)
                ReportPath = myReportPath & "\Rep_calldetailbysector.mrt"
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' For level A the list has one entry, so the code is @P1 with SQL Server or
                    ' MySQL.
                    strSql &= " And Arsectorcode =" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    ' The code filter sits inside the parenthesis and again after it. Rows let
                    ' through by Callcenterpolicy are therefore also limited to the chosen code.
                    ' The parameter count and order must follow both occurrences.
                    strSql &= " Where (Policylevel='1' And Arsectorcode =" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Or Docno IN (Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' With SQL Server, code "S1" and user "U1", the three placeholders are @P1,
                    ' @P2 and @P3 and the list is "S1", "U1", "S1". OleDb gets three "?" markers
                    ' bound in that same order.
                    strSql &= " And Arsectorcode =" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                End If
                TableName = "View_callcenter"
                ' The condition line shows the code and its description joined by a dash, for
                ' example "S1-" followed by the LabelDes text.
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mSector & " :" & TxtCode1.Text & "-" & LabelDes.Text & " "
            End If
            If RadioButton3.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = ""
                If TxtCode1.Text <> "" Then ShowData(TxtCode1.Text)
                ReportPath = myReportPath & "\Rep_calldetailbyperson.mrt"
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The person report filters on Personcodecontact, and the lookup above reads
                    ' the Personcode table.
                    strSql &= " And Personcodecontact=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where (Policylevel='1' And Personcodecontact=" & SqlValue(SqlParams, TxtCode1.Text) & "  "
                    strSql &= " Or Docno IN (Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " And Personcodecontact=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                End If
                TableName = "View_callcenter"
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mPersoncontact & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton4.Checked = True Then
                ' Urgency comes from ComboUrgent, so no lookup is made and TxtCode1 is not read.
                ReportPath = myReportPath & "\Rep_calldetailbyurgent.mrt"
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Only the first character of the combo text is sent. For example, "2 = ด่วน"
                    ' gives "2". Translated CMB items must keep that leading digit.
                    strSql &= " And Urgent=" & SqlValue(SqlParams, Mid(ComboUrgent.Text, 1, 1)) & " "
                    strSql &= " Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where (Policylevel='1' And Urgent=" & SqlValue(SqlParams, Mid(ComboUrgent.Text, 1, 1)) & " "
                    strSql &= " Or Docno IN (Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " And Urgent=" & SqlValue(SqlParams, Mid(ComboUrgent.Text, 1, 1)) & " "
                    strSql &= " Order By Docno"
                End If
                TableName = "View_callcenter"
                ' The full combo text, not just the leading digit, is printed in the condition
                ' line.
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mUrgent & " : " & ComboUrgent.Text & ""
            End If
            If RadioButton5.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = ""
                If TxtCode1.Text <> "" Then ShowData(TxtCode1.Text)
                ReportPath = myReportPath & "\Rep_calldetailbymedia.mrt"
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " And Mediacode=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where (Policylevel='1' And Mediacode=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Or Docno IN (Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " And Mediacode=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                End If
                TableName = "View_callcenter"
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mMedia & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton6.Checked = True Then
                ' The customer-code report needs a code. This exit still passes through Finally,
                ' which resets the cursor and closes the connection.
                If Trim(TxtCode1.Text).Length = 0 Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' The empty-code case has already exited above, so only the lookup line can act
                ' here.
                If TxtCode1.Text = "" Then LabelDes.Text = ""
                If TxtCode1.Text <> "" Then ShowData(TxtCode1.Text)
                ReportPath = myReportPath & "\Rep_calldetailbyarcode.mrt"
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " And Arcode=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where (Policylevel='1' And Arcode=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Or Docno IN (Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " And Arcode=" & SqlValue(SqlParams, TxtCode1.Text) & " "
                    strSql &= " Order By Docno"
                End If
                TableName = "View_callcenter"
                ' Unlike the sector, person and media reports, this condition line does not
                ' include the customer code.
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " "
            End If
            If RadioButton7.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = ""
                ' TxtCode1 is hidden and cleared for this report type, so no code filter is
                ' applied.
                If TxtCode1.Text <> "" Then ShowData(TxtCode1.Text)
                ' RadioButton7 has no code input. Its only extra filter is the non-empty Arcode
                ' below.
                ReportPath = myReportPath & "\Rep_calldetailbyar.mrt"
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Arcode <> '' keeps only contacts linked to a customer.
                    strSql &= " And Arcode <> '' Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    ' Only myUserCode is a parameter here, so non-A users get one placeholder and
                    ' level A gets none.
                    strSql &= " Where (Policylevel='1' Or Docno in(Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql &= " And Arcode <> '' Order By Docno"
                End If
                TableName = "View_callcenter"
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " "
            End If
            If RadioButton8.Checked = True Then
                ' No ShowData call is made here, so ShowCondition shows the typed name as entered.
                ReportPath = myReportPath & "\Rep_calldetailbyarname.mrt"
                If myUserLevel = "A" Then
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The name is matched anywhere in Arname. For example, "SOM" becomes "%SOM%".
                    ' An empty box gives "%%".
                    strSql &= " And Arname Like " & SqlValue(SqlParams, "%" & TxtCode1.Text & "%") & " "
                    strSql &= " Order By Docno"
                Else
                    strSql = "Select * From View_callcenter "
                    strSql &= " Where (Policylevel='1' And Arname Like " & SqlValue(SqlParams, "%" & TxtCode1.Text & "%") & " "
                    strSql &= " Or Docno IN (Select Docno From Callcenterpolicy Where Personcode=" & SqlValue(SqlParams, myUserCode) & " )) "
                    strSql &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The same wrapped pattern is added twice, matching its two placeholders, so
                    ' the list is pattern, user, pattern.
                    strSql &= " And Arname Like " & SqlValue(SqlParams, "%" & TxtCode1.Text & "%") & " "
                    strSql &= " Order By Docno"
                End If
                TableName = "View_callcenter"
                ShowCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mName & " : " & TxtCode1.Text & ""
            End If
            ' The adapter gets a new command built from strSql on the open myConn. myCmd is not
            ' used for the report query.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
            End Select
            ' The adapter's new command has no parameters yet, so the list collected above is
            ' attached to it here.
            AddSqlParams(myAdapter.SelectCommand, SqlParams)
            Dim myDataset As DataSet = New DataSet
            ' The connection is already open, so Fill leaves it open. The rows go into a table
            ' named by TableName, which every branch sets to View_callcenter.
            myAdapter.Fill(myDataset, TableName)
            ' An empty result shows a message and opens no report. Finally runs on this exit too
            ' and closes the connection again.
            If myDataset.Tables(TableName).Rows.Count = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            report.ScriptLanguage = StiReportLanguageType.VB
            ' Load and Compile come before the variable assignments below, which write into the
            ' compiled report.
            report.Load(ReportPath)
            report.Compile()
            ' The template must declare the variables Companyname, Printname and ShowCondition for
            ' these assignments to reach it.
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report("ShowCondition") = ShowCondition
            ' Rows are registered under the dataset table name View_callcenter, so a template must
            ' use that name to see them.
            report.RegData(myDataset)
            If mChkprintdata = "P" Then
                ' "P" opens the preview window. Otherwise the designer opens with the same data
                ' and variables.
                report.Show()
            Else
                report.Design()
            End If
        Catch ex As Exception
            ' Any failure is reported this way and no report is shown, including a missing
            ' template file, a failed Compile or a query error.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' Runs on every path, including the early exits, so the connection opened above is
            ' always closed.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Each report-type handler sets the whole group of visibility flags and clears TxtCode1. A
    ''' code typed for one report type is therefore never carried into another.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton1.Click
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        ' The code is cleared even though the box is hidden, so no earlier value is left in
        ' TxtCode1 for this report.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton2__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton2.Click
        ' Label3 takes mSector at click time, so a caption replaced by SetLanguage shows here.
        Label3.Text = mSector
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton3__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton3.Click
        ' The label uses mPerson, while the condition line for this report uses mPersoncontact.
        Label3.Text = mPerson
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' ComboUrgent sits at the same position as TxtCode1. Only one of the two is shown at a time.
    ''' </summary>
    Private Sub RadioButton4__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton4.Click
        Label3.Text = mUrgent
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        ' ComboUrgent keeps its current selection when switching to it. Only ClearText resets it
        ' to index 0.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = True
    End Sub

    Private Sub RadioButton5__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton5.Click
        Label3.Text = mMedia
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton6__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton6.Click
        ' The customer-code report labels its input with mArcode.
        Label3.Text = mArcode
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton7__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton7.Click
        ' Same layout as RadioButton1: only the two dates are shown and no code input is offered.
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton8_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton8.Click
        ' The customer-name report also uses the mArcode caption. mName appears only in its
        ' printed condition line.
        Label3.Text = mArcode
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboUrgent.Visible = False
    End Sub
End Class
