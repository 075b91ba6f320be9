Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports System.Data.SqlClient
Imports System.Data.OleDb
''' <summary>
''' Builds one of fourteen call-center reports, picked with RadioButton1 to RadioButton14, from a
''' date or month range and an optional code, and shows it in the Stimulsoft viewer or designer.
''' Load applies the language file and reads the user's rights. Unless opening is refused, it then
''' resets the screen through ClearText. Each radio Click handler shows only the filter controls its
''' report uses, and BtnSeek1 with ShowData turns a chosen code into a checked code and its
''' description. PrintData builds the SQL for the checked report, fills a DataSet and hands it to
''' the report file. Every data method replaces the shared myConn and myCmd with new provider
''' objects, so a ShowData call made inside PrintData swaps out the connection PrintData opened.
''' </summary>
Public Class Frm_repcallcenter
    ''' <summary>
    ''' Only "N" disables an action, and with no Permission row the default "Y" stays.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form title as it stands once the language file has been applied. Load sets it, and
    ''' F12 changes Me.Text without touching this copy.
    ''' </summary>
    Dim mFormtext As String = ""

    ''' <summary>
    ''' These are the default texts. MSG lines in the language file replace them by key.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    ''' <summary>
    ''' PrintData shows this text in an information box when a preview query returns no rows.
    ''' </summary>
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' mDatebegin and mDateend are the captions that ClearText and most radio handlers copy into
    ''' Label1 and Label2. They also open the condition line PrintData passes to every report except
    ''' the month report.
    ''' </summary>
    Dim mDatebegin As String = "ตั้งแต่วันที่"
    Dim mDateend As String = "ถึงวันที่"
    ''' <summary>
    ''' Most of the following strings serve as Label3's caption when their report is chosen and also
    ''' prefix that filter in PrintData's condition line. mMember and mPersoncontact appear only in
    ''' the condition line, because Label3 for those reports shows mArcode and mPerson.
    ''' </summary>
    Dim mSector As String = "รหัสชนิดข้อมูล"
    Dim mMember As String = "เลขที่สมาชิก"
    Dim mArcode As String = "รหัสลูกค้า"
    Dim mName As String = "ชื่อ"
    Dim mContact As String = "รหัสการติดต่อ"
    Dim mMedia As String = "รหัสสื่อ"
    Dim mPersoncontact As String = "พนักงานที่ติดต่อ"
    Dim mUrgent As String = "ความเร่งด่วน"
    Dim mPerson As String = "พนักงาน"
    Dim mProblem As String = "รหัสปัญหา"
    Dim mArlevel As String = "รหัสระดับ"
    Dim mProvince As String = "จังหวัด"
    Dim mMonthmsg As String = "ถึงเดือน"
    Dim mYearmsg As String = "ปี"

    ''' <summary>
    ''' The language file is applied before mFormtext is captured and before ClearText runs. Both
    ''' the saved title and the label texts that ClearText copies from mDatebegin and mDateend
    ''' therefore use the translated strings.
    ''' </summary>
    Private Sub Frm_repcallcenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = MyBase.Text
        ' The permission check runs after SetLanguage, so an error it reports already uses the
        ' translated mErrorMsg when the file supplies an ERR line.
        Call CleckPermission()
        If mCanopen = "N" Then
            ' Close is posted through BeginInvoke, so it runs after the Load handler has returned
            ' rather than from inside it.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            ' Leaving here skips ClearText, so a user without the open right never triggers the
            ' Province query.
            Exit Sub
        End If
        ' ClearText ends by calling ShowCombo, so every opening of the form runs one Province
        ' query after the permission query.
        Call ClearText()
       
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form Name&gt;.ns from the startup folder. Each line is split on commas,
    ''' and field 0 holds the tag that decides which helper handles the line. If the file is
    ''' missing, the designer texts and the default strings above stay in place.
    ''' </summary>
    Private Sub SetLanguage()
        ' The file name comes from Me.Name, not from the title, so translating the title does not
        ' change which file is read.
        Dim mFilename As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        Dim ReadFile As System.IO.StreamReader
        Dim nLine, nStr As String
        Dim nStrSplit() As String
        If System.IO.File.Exists(mFilename) = False Then
            Exit Sub
        End If
        ' These three lists are emptied only when the language file exists, so the file must
        ' refill them. ClearText selects index 0 of each list. RadioButton13 selects index Month -
        ' 1, which needs all twelve months in order 01 to 12.
        Call ComboBeginMonth.Items.Clear()
        Call ComboEndMonth.Items.Clear()
        Call ComboUrgent.Items.Clear()
        ' File.OpenText reads the file as UTF-8, so a language file saved in another encoding
        ' shows wrong characters for any non-ASCII text.
        ReadFile = System.IO.File.OpenText(mFilename)
        Try
            ' The first line is read before the loop and is handled even when blank. An empty line
            ' splits into one empty field that matches no tag, and only a blank line found later
            ' stops the reading.
            nLine = ReadFile.ReadLine
            Do Until nLine Is Nothing
                ' Split cuts at every comma, so a translated text that itself contains a comma is
                ' spread over extra fields instead of staying in one.
                nStrSplit = Split(nLine, ",")
                ' Only the tag field is trimmed here, so a line with spaces before LAB still
                ' matches. The other fields are passed on exactly as split.
                nStr = Trim(nStrSplit(0))
                ' These tests are separate If blocks, not ElseIf. Each tag value belongs to only
                ' one test, so a line reaches at most one helper.
                If nStr = "LAB" Or nStr = "BTN" Or nStr = "CKB" Or nStr = "TOT" Or nStr = "GRB" Or nStr = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, nStrSplit)
                End If
                If nStr = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, nStrSplit)
                End If
                If nStr = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, nStrSplit)
                End If
                If nStr = "FRM" Then
                    Call ShowLangForm(Me, nStrSplit)
                End If

                If nStr = "TST" Or nStr = "TSP" Then
                    Call ShowLangToolStrip(Me, nStrSplit)
                End If

                If nStr = "MSG" Then
                    ' A MSG line needs a key in field 1, or indexing nStrSplit(1) throws. Keys are
                    ' compared exactly, so PRO and PROM do not collide.
                    If nStrSplit(1) = "ADD" Then mAddMsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "EDT" Then mEditMsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "DEL" Then mDeleteMsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "WAN" Then mWarningMsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "DUP" Then mDupMsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "DAB" Then mDatebegin = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "DAE" Then mDateend = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "SEC" Then mSector = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "MEM" Then mMember = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "ARC" Then mArcode = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "NAM" Then mName = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "CON" Then mContact = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "MED" Then mMedia = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "PEC" Then mPersoncontact = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "URG" Then mUrgent = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "PER" Then mPerson = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "PROM" Then mProblem = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "ARL" Then mArlevel = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "PRO" Then mProvince = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "MON" Then mMonthmsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                    If nStrSplit(1) = "YEAR" Then mYearmsg = ShowLangMSG(nStrSplit(1), nStrSplit)
                End If
                nLine = ReadFile.ReadLine
                ' Reading stops at the first blank line, and any lines after it are ignored. At
                ' end of file ReadLine returns Nothing, which Trim turns into "", so the same test
                ' also ends the loop there.
                If Trim(nLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            ' Close here and Dispose in the Finally both release the file. Dispose after Close has
            ' no further effect, and Dispose alone covers the path where a helper throws.
            ReadFile.Close()
        Finally
            ' This disposes the reader even when one of the ShowLang calls throws.
            If Not ReadFile Is Nothing Then
                CType(ReadFile, IDisposable).Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling quotes, so O'Neil becomes
    ''' O''Neil. MySQL treats a backslash as an escape inside literals by default, so it is doubled
    ''' there as well, and a\b becomes a\\b. Nothing returns "".
    ''' </summary>
    Private Function SqlText(ByVal mValue As String) As String
        If mValue Is Nothing Then Return ""
        ' The backslash step runs only for MySQL, and Access and SQL Server get only the quote
        ' doubling. For example, O'Neil\x becomes O''Neil\\x on MySQL and O''Neil\x on the others.
        If myDatabasetype = DatabaseType.MySql Then mValue = mValue.Replace("\", "\\")
        Return mValue.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Reads this user's rights for this form from Permission, keyed on Me.Name. Renaming the form
    ''' changes this lookup and the language file name too. Values are uppercased, so "n" also
    ''' blocks. With no matching row all three flags stay "Y".
    ''' </summary>
    Private Sub CleckPermission()
        ' A new connection and command for the configured provider replace the shared myConn and
        ' myCmd on each call, so nothing from an earlier method's connection is reused here.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand

        End Select
        Dim mSqlStr As String = ""
        Dim mFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    Call .Close()
                End If
                .ConnectionString = myStrConn
                Call .Open()
            End With
            ' Rights are kept per user and per form. The row must match both the logged-in
            ' myUserCode and this form's Name.
            mSqlStr = "Select * From Permission Where Personcode='" & SqlText(myUserCode) & "' "
            mSqlStr = mSqlStr & "And Formname='" & mFormname & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is tested, so when several rows match only the first
            ' one is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToString turns a DBNull column into "", which is not "N", so a null right counts
                ' as allowed.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' A refused print or design right only disables its toolbar button here, and the
                ' filter controls stay usable.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' A refused open right does not close the form here. Load reads mCanopen after
                ' this method returns and posts the Close.
                If mCanopen = "N" Then
                    Call myConn.Close()
                End If
            End If
            Call myConn.Close()
        Catch ex As Exception
            ' On an error the flags keep the values they held before the failure. These are the
            ' "Y" defaults unless the row had already been read.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call myConn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' KeyPreview is on, so the form sees these keys before the focused control. Enter and Down
    ''' move to the next control, and Up moves to the previous one. F12 is also the close-up key of
    ''' both date editors.
    ''' </summary>
    Private Sub Frm_repcallcenter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' SendWait blocks until the simulated Tab has been processed, so focus has already
            ' moved when the key tests below run.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' The function keys repeat the toolbar commands: F4 clears, F5 previews, F6 opens the
        ' designer and F9 closes. F5 and F6 still pass through PrintData's permission test.
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then
            ' F12 passes the current title through SwitchMode and shows the result. mFormtext
            ' still holds the title captured at load.
            Me.Text = SwitchMode(Me.Text)
        End If
        ' Comparison binds tighter than And, so this reads as Ctrl held together with L. The
        ' language editor is not offered when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' The form name is handed to the language editor through the shared
                ' myFormParameterStrA. BtnSeek1_Click reads the same variable after its lookups.
                myFormParameterStrA = Me.Name
                Dim X As New Frm_language
                X.Location = New Point(129, 101)
                ' Nothing here reapplies the language file after the dialog closes, because
                ' SetLanguage runs only from Load, so edited texts show the next time the form
                ' opens.
                X.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_repcallcenter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter has already been turned into Tab in KeyDown. Marking its KeyPress as handled keeps
        ' the key from also reaching the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The toolbar Clear button and the F4 key run the same reset.
    ''' </summary>
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the screen to the first report's layout: a date range only, both dates set to now,
    ''' urgency at its first item and both months at index 0. The province list is reloaded at the
    ''' end.
    ''' </summary>
    Private Sub ClearText()
        ' The captions come from mDatebegin and mDateend and are set after SetLanguage. A DAB or
        ' DAE message line therefore decides these two labels, whatever the designer or a LAB line
        ' gave them.
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        LabelDes.Text = ""
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        ' Both editors get the same current date and time, so the default range starts and ends on
        ' today.
        Txtdaybegin.DateTime = DateTime.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = DateTime.Now
        ' The province text is cleared here, and none of the radio Click handlers set it.
        ComboArprovince.Text = ""
        ' This needs at least one urgency entry, because setting index 0 on an empty list throws.
        ComboUrgent.SelectedIndex = 0
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        ' Setting Checked in code raises CheckedChanged but not Click, so RadioButton1_Click does
        ' not run and the visibility settings in this method stand on their own.
        RadioButton1.Checked = True
        RadioButton1.Focus()

        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False

        ' Both month lists start at their first entry, and RadioButton13_Click later moves them to
        ' the current month.
        ComboBeginMonth.SelectedIndex = 0
        ComboEndMonth.SelectedIndex = 0
        ' Focus succeeds only on a visible control, and TxtCode1 was hidden above, so this call
        ' does not take focus away from RadioButton1.
        TxtCode1.Focus()
        ' ShowCombo runs last with its own connection. A failure there shows mErrorMsg but leaves
        ' the reset above in place.
        Call ShowCombo()
    End Sub
    ''' <summary>
    ''' Reloads the province list from the Province table on every call. Items are cleared first, so
    ''' repeated calls do not duplicate entries, and an empty table leaves the list empty.
    ''' </summary>
    Private Sub ShowCombo()
        ' As in CleckPermission, the shared connection and command are replaced before the
        ' Province query.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand

        End Select
        Dim mSqlStr As String = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then
                    Call .Close()
                End If
                .ConnectionString = myStrConn
                Call .Open()
            End With
            ' No Order By is given, so the list follows the row order the database returns.
            mSqlStr = "Select * From Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' The list is emptied only after ExecuteReader has succeeded, so a failed query leaves
            ' the previous entries in the list.
            ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                Dim i As Integer
                While mySqldr.Read
                    i = i + 1
                    ' Each item is the raw Province column value. PrintData later reads
                    ' ComboArprovince.Text, not the selected item, and matches it with Like.
                    ComboArprovince.Items.Add(mySqldr.Item("Province"))
                End While
            End If
            ' The reader is closed before the connection. On an error the Catch closes only the
            ' connection.
            Call mySqldr.Close()
            Call myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call myConn.Close()
        End Try


    End Sub
   
    ''' <summary>
    ''' Opens the lookup dialog for the selected report and then reads the chosen code back from
    ''' myFormParameterStrA. Reports 3 and 4 share the customer lookup, and reports 7 and 9 share
    ''' the person lookup. Reports 1, 8, 12, 13 and 14 hide this button.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim X As New Frm_seekarsectorcode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            ' The chosen code lives on in myFormParameterStrA, which the next line reads.
            X.Dispose()
            ' Nothing here clears myFormParameterStrA before the dialog opens, so ShowData gets
            ' whatever the variable holds when the dialog closes. An empty value makes it return
            ' at once and leaves both fields as they were.
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton3.Checked = True Then
            Dim X As New Frm_seekarcode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton4.Checked = True Then
            Dim X As New Frm_seekarcode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton5.Checked = True Then
            Dim X As New Frm_seekcontactcode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton6.Checked = True Then
            Dim X As New Frm_seekmediacode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton7.Checked = True Then
            Dim X As New Frm_seekpersoncode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton9.Checked = True Then
            Dim X As New Frm_seekpersoncode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton10.Checked = True Then
            Dim X As New Frm_seekproblemcode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton11.Checked = True Then
            Dim X As New Frm_seekarlevelcode
            X.Location = New Point(129, 101)
            X.ShowDialog(Me)
            X.Dispose()
            Call ShowData(myFormParameterStrA)
        End If

    End Sub
    ''' <summary>
    ''' Looks up SeekCode in the table for the selected report. It writes the stored code back into
    ''' TxtCode1 and its description into LabelDes, and an unknown code clears both. An empty
    ''' SeekCode returns without touching either field.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        ' SeekCode must not be Nothing, because its Length is read before the Try.
        If SeekCode.Length = 0 Then Exit Sub
        ' When PrintData calls this method, myConn is PrintData's open connection. It is closed
        ' here and replaced, and the replacement is closed at the end, so PrintData carries on
        ' with a closed myConn.
        If myConn IsNot Nothing Then Call myConn.Close()
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand

        End Select
        Dim mSqlStr As String = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then
                    Call .Close()
                End If
                .ConnectionString = myStrConn
                Call .Open()
            End With
            ' Only the block for the checked report runs a query. With report 1, 8, 12, 13 or 14
            ' checked no block matches, and the method just opens and closes a connection.
            If RadioButton2.Checked = True Then
                mSqlStr = "Select * From Arsectorcode Where Arsectorcode='" & SqlText(SeekCode) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' TxtCode1 takes the code as it is stored, so a typed code comes back in the
                    ' database's form whenever the database's comparison matched it loosely, for
                    ' example by ignoring case.
                    TxtCode1.Text = mySqldr.Item("Arsectorcode")
                    ' A found code with an empty description keeps the code in TxtCode1 and clears
                    ' only LabelDes.
                    If mySqldr.Item("Arsectordes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Arsectordes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                Call mySqldr.Close()
            End If
            If RadioButton3.Checked = True Then
                mSqlStr = "Select * From Arcode Where Arcode='" & SqlText(SeekCode) & "'"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arcode")

                    ' Convert.ToString turns a DBNull Arname into "" before the comparison, so a
                    ' customer without a name gives an empty description.
                    If Convert.ToString(mySqldr.Item("Arname")) <> "" Then
                        ' The description joins the title and the name with one space between
                        ' them. An empty name clears the description even when a title exists.
                        LabelDes.Text = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""

                End If
                Call mySqldr.Close()
            End If
            If RadioButton4.Checked = True Then
                mSqlStr = "Select * From Arcode Where Arcode='" & SqlText(SeekCode) & "'"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' For the name report the customer's name, not the code, goes into TxtCode1,
                    ' because that report filters on Arname.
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
                Call mySqldr.Close()
            End If
            If RadioButton5.Checked = True Then
                mSqlStr = "Select * From Contactcode Where Contactcode='" & SqlText(SeekCode) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Contactcode")

                    If mySqldr.Item("Contactdes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Contactdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""

                End If
                Call mySqldr.Close()
            End If
            If RadioButton6.Checked = True Then
                mSqlStr = "Select * From Mediacode Where Mediacode='" & SqlText(SeekCode) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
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
                Call mySqldr.Close()
            End If
            If RadioButton7.Checked = True Then
                ' Reports 7 and 9 share this Personcode lookup, and both build the description as
                ' title, a space, then name.
                mSqlStr = "Select * From Personcode Where Personcode='" & SqlText(SeekCode) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")

                    If mySqldr.Item("Personname") <> "" Then
                        LabelDes.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""

                End If
                Call mySqldr.Close()
            End If
            If RadioButton9.Checked = True Then
                mSqlStr = "Select * From Personcode Where Personcode='" & SqlText(SeekCode) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")

                    If mySqldr.Item("Personname") <> "" Then
                        LabelDes.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""

                End If
                Call mySqldr.Close()
            End If
            If RadioButton10.Checked = True Then
                mSqlStr = "Select * From Problemcode Where Problemcode='" & SqlText(SeekCode) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Problemcode")

                    If mySqldr.Item("Problemdes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Problemdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""

                End If
                Call mySqldr.Close()
            End If
            If RadioButton11.Checked = True Then
                mSqlStr = "Select * From Arlevelcode Where Arlevelcode='" & SqlText(SeekCode) & "'"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arlevelcode")

                    If mySqldr.Item("Arleveldes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Arleveldes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""

                End If
                Call mySqldr.Close()
            End If
            Call myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    ''' <summary>
    ''' When mChkprintdata is "P" the report is previewed, and any other value opens the designer.
    ''' Only one radio button can be checked, so exactly one branch below sets mFilename, mSqlstr,
    ''' mViewname and mShowcondition.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mShowcondition As String
        If mChkprintdata = "P" Then
            ' F5 and F6 reach this method from KeyDown even when the toolbar buttons are disabled,
            ' so the rights are checked again here. Only "N" blocks, and with no Permission row
            ' both flags keep their default "Y".
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        ' These four values are set only inside the report branches below. If no radio button were
        ' checked, mFilename would stay Nothing and report.Load would fail into the Catch.
        Dim mSqlstr, mFilename, mViewname As String
        Dim ds As DataSet
        ' A new StiReport is made on each call, so nothing from an earlier preview or design
        ' session carries over.
        Dim report As New StiReport

        ' The dates, years and day count are used only by the month report.
        Dim DateStart, DateEnd As Date
        Dim mBeginYear, mendYear As Integer
        Dim mendDays As Integer

        mSqlstr = ""
        Try
            ' The wait cursor is set before the connection opens and stays through the query and
            ' the report compilation.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    Call .Close()
                End If
                .ConnectionString = myStrConn
                Call .Open()
            End With
            Cursor.Current = Cursors.WaitCursor
            ' Report 1 filters on the date range alone.
            If RadioButton1.Checked = True Then
                mFilename = myReportPath & "\Rep_callcenterbyday.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    ' The result of SeekDate follows Between with no space, so it has to start
                    ' with its own delimiter. Users at level "A" read Callcenterhead for the whole
                    ' range. Other users read the view, limited to their own Personcode or to rows
                    ' with Policylevel '1'.
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    ' The Group By lists exactly the selected columns, so each distinct row comes
                    ' back once.
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                ' The condition line is plain text built from the translated captions and the date
                ' editors' displayed text: caption, colon, begin text, then caption, colon, end
                ' text. The report receives it as ShowCondition.
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " "

            End If
            ' Report 2 filters on an exact customer sector code that ShowData has checked first.
            If RadioButton2.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' ShowData runs before the SQL is built because it rewrites TxtCode1 and
                    ' LabelDes. An unknown code is cleared to "", so the query then filters on an
                    ' empty code and the condition line shows no description.
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbysector.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arsectorcode ='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    ' For non-A users the column list ends with Urgent rather than Arsectordes,
                    ' and the Group By has to name exactly the same columns.
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arsectorcode ='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                ' The condition ends with the code, a dash and the description, as in
                ' A01-description. With an empty code only the dash remains after the caption.
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mSector & " :" & TxtCode1.Text & "-" & LabelDes.Text & " "
            End If

            ' Report 3 filters on one customer code, which ShowData checks again before the query.
            If RadioButton3.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbyarcode.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arcode ='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arcode ='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                ' This condition line uses the mMember caption, while Label3 for the same report
                ' shows mArcode.
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mMember & ":" & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton4.Checked = True Then
                mFilename = myReportPath & "\Rep_callcenterbyarname.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Name search is a substring match. SqlText only escapes quotes and
                    ' backslashes, so % and _ typed by the user still act as wildcards, and an
                    ' empty box matches every non-null name. This report does not call ShowData,
                    ' so the text is used as typed.
                    mSqlstr = mSqlstr & " And Arname Like '%" & SqlText(TxtCode1.Text) & "%' "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arname Like '%" & SqlText(TxtCode1.Text) & "%' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                ' The condition shows only the searched text, with no description, because this
                ' report looks no code up.
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mName & " :" & TxtCode1.Text & " "
            End If
            ' Report 5 filters on an exact Contactcode.
            If RadioButton5.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbycontact.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Contactcode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Contactcode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Urgent "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mContact & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton6.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbymedia.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Mediacode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    ' From this report on, the non-A column list ends with Arsectordes instead of
                    ' Urgent, and the urgency report adds Arleveldes.
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Mediacode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mMedia & " :" & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton7.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbypersoncode.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' This report matches Personcodecontact in Callcenterhead, while report 9
                    ' matches Personcode in View_callcenterpolicy, though both use the same person
                    ' lookup.
                    mSqlstr = mSqlstr & " And Personcodecontact='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Personcodecontact='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                ' The condition uses mPersoncontact, while Label3 for this report shows mPerson.
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mPersoncontact & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton8.Checked = True Then
                mFilename = myReportPath & "\Rep_callcenterbyurgent.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select * From Callcenterhead "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Only the first character of the urgency entry is sent, so an entry "2 = ..."
                    ' gives "2". CMB lines in the language file for this list must keep the digit
                    ' first.
                    mSqlstr = mSqlstr & " And Urgent='" & SqlText(Mid(ComboUrgent.Text, 1, 1)) & "' "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    ' The urgency report's non-A column list adds Arleveldes, and the Group By
                    ' lists it too, so each returned row stays distinct.
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes,Arleveldes  "
                    mSqlstr = mSqlstr & " From View_callcenterpolicy Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Urgent='" & SqlText(Mid(ComboUrgent.Text, 1, 1)) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes,Arleveldes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                ' The condition shows the whole urgency entry, not just the first character sent
                ' to the query.
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mUrgent & " : " & ComboUrgent.Text & ""
            End If
            If RadioButton9.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbypolicy.mrt"

                ' For level "A" this report filters on the view's Personcode and has no
                ' restriction to the current user.
                If myUserLevel = "A" Then
                    mSqlstr = "Select  Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Personcode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    ' SQL's AND binds tighter than OR. This reads as the user's own rows, or the
                    ' chosen person's rows with Policylevel '1'.
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Personcode='" & SqlText(TxtCode1.Text) & "'  And Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' This limits the rows to documents that have a Callcenterpolicy row for the
                    ' chosen person.
                    mSqlstr = mSqlstr & " And Docno in(Select Docno From Callcenterpolicy Where Personcode='" & SqlText(TxtCode1.Text) & "') "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mPerson & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton10.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbyproblem.mrt"
                ' From this report on, level "A" also reads View_callcenterpolicy with a Group By
                ' rather than Callcenterhead, still with no condition on the current user.
                If myUserLevel = "A" Then
                    mSqlstr = "Select  Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Problemcode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Problemcode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mProblem & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton11.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbylevel.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select  Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arlevelcode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else

                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arlevelcode='" & SqlText(TxtCode1.Text) & "' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mArlevel & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            If RadioButton12.Checked = True Then
                ' ShowData has no block for this report, so a non-empty TxtCode1 only opens and
                ' closes a connection. TxtCode1 is cleared and hidden for this report anyway.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCode1.Text)
                End If
                mFilename = myReportPath & "\Rep_callcenterbyprovince.mrt"
                If myUserLevel = "A" Then
                    mSqlstr = "Select  Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The province is matched as a substring. ComboArprovince accepts free text,
                    ' so a partial name widens the match and empty text matches every non-null
                    ' province.
                    mSqlstr = mSqlstr & " And Arprovince Like '%" & SqlText(ComboArprovince.Text) & "%' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                Else

                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSqlstr = mSqlstr & " And Arprovince Like '%" & SqlText(ComboArprovince.Text) & "%' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Docno"
                End If
                mViewname = "View_callcenterpolicy"
                ' The condition shows the province text exactly as typed or chosen.
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mProvince & " : " & ComboArprovince.Text & " "
            End If

            If RadioButton13.Checked = True Then
                mFilename = myReportPath & "\Rep_callcenterbymonth.mrt"
                ' Years below 2500 get 543 added before the dates are built, and 2500 or above is
                ' used as typed. For example, 2024 becomes 2567 and 2567 stays 2567. RadioButton13
                ' fills these boxes with Year(Date.Now), which is below 2500, so the default
                ' always takes the shift. An empty or non-numeric year makes CDbl throw, which
                ' lands in the Catch below and shows mErrorMsg.
                If CDbl(TxtBeginYear.Text) < 2500 Then mBeginYear = TxtBeginYear.Text + 543 Else mBeginYear = TxtBeginYear.Text
                If CDbl(TxtEndYear.Text) < 2500 Then mendYear = TxtEndYear.Text + 543 Else mendYear = TxtEndYear.Text
                ' The string is day/month/year, and CDate reads it through the current culture, so
                ' a month-first culture would take the parts in the other order. CInt turns "04"
                ' into 4 before it goes into the string.
                DateStart = CDate(1 & "/" & CInt(ComboBeginMonth.Text) & "/" & mBeginYear)
                ' The end date is first built on day 28, which exists in every month, and then
                ' moved forward to the month's last day. For example, month 04 gives 28/4,
                ' DaysInMonth returns 30, and two days are added to reach 30/4. For February in a
                ' 28-day year nothing is added.
                DateEnd = CDate(28 & "/" & CInt(ComboEndMonth.Text) & "/" & mendYear)
                ' CInt needs a numeric month entry. An entry such as a month name makes CInt throw
                ' before this point and ends in the Catch with mErrorMsg.
                mendDays = Date.DaysInMonth(DateEnd.Year, DateEnd.Month)
                If mendDays > 28 Then DateEnd = DateAdd(DateInterval.Day, mendDays - 28, DateEnd)
                ' A begin month later than the end month gives an empty range. For example, begin
                ' 06 and end 03 of the same year make Days run from the 1st of June to the 31st of
                ' March, no row matches, and the preview shows mNotFoundMsg.
                If myUserLevel = "A" Then
                    mSqlstr = "Select  Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where Days Between " & SeekDate(DateStart) & " "
                    mSqlstr = mSqlstr & " And " & SeekDate(DateEnd) & " "
                    ' Rows with an empty Arcode are left out. Rows are ordered by customer and
                    ' then day, not by Docno as in the other reports.
                    mSqlstr = mSqlstr & " And Arcode <>'' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Arcode,Days"
                Else
                    mSqlstr = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes From View_callcenterpolicy "
                    mSqlstr = mSqlstr & " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSqlstr = mSqlstr & " And Days Between " & SeekDate(DateStart) & " "
                    mSqlstr = mSqlstr & " And " & SeekDate(DateEnd) & " "
                    mSqlstr = mSqlstr & " And Arcode <>'' "
                    mSqlstr = mSqlstr & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Contactdes,Arsectordes "
                    mSqlstr = mSqlstr & " Order By Arcode,Days"
                End If
                mViewname = "View_callcenterpolicy"
                ' The condition shows the month entries and the years as typed, before the 543
                ' shift applied above.
                mShowcondition = ComboBeginMonth.Text & " / " & TxtBeginYear.Text & " - " & ComboEndMonth.Text & " / " & TxtEndYear.Text
            End If
            If RadioButton14.Checked = True Then
                mFilename = myReportPath & "\Rep_callcenterfollow.mrt"
                ' This report has no user-level branch. Every user gets all rows in the range with
                ' Callstatus 'Y', ordered by Usercode and then Days.
                mSqlstr = "Select * From Callcenterhead "
                mSqlstr = mSqlstr & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                mSqlstr = mSqlstr & "Callstatus='Y' Order By Usercode,Days"
                mViewname = "View_callcenterpolicy"
                mShowcondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " "
            End If
            ' The adapter runs mSqlstr on myConn, which is closed after a ShowData call. Fill
            ' opens a closed connection itself for the query and closes it again afterwards.
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSqlstr, myConn)
                Case DatabaseType.SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSqlstr, myConn)
                Case DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqlstr, myConn)
            End Select
            ' Each call gets a new DataSet that holds only this report's table.
            ds = New DataSet
            ' Every branch fills a table named View_callcenterpolicy, including the branches that
            ' select from Callcenterhead. Each report file therefore sees its rows under that one
            ' name, and changing mViewname means changing the data source name inside the report
            ' files.
            myAdapter.Fill(ds, mViewname)

            ' The no-rows check applies only to preview. Design mode opens the designer even when
            ' the table is empty.
            If mChkprintdata = "P" Then
                ' Fill creates the named table from the result's columns even when no rows come
                ' back, so this lookup finds a table and its Count is 0.
                If ds.Tables(mViewname).Rows.Count = 0 Then
                    ' After the message the connection is closed and the method returns without
                    ' loading any report file.
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call myConn.Close()
                    Exit Sub
                End If
            End If
            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(mFilename)
            report.Compile()
            ' The three values are assigned by name only after Compile, so they reach the compiled
            ' report's variables Companyname, Printname and ShowCondition.
            report.Item("Companyname") = myCompanyName
            report.Item("Printname") = myUserName
            report.Item("ShowCondition") = mShowcondition
            report.RegData(ds)
            If mChkprintdata = "P" Then
                ' Show opens the preview window, and Design opens the designer on the loaded file
                ' with the data already registered.
                report.Show()
            Else
                report.Design()
            End If
            Call myConn.Close()
        Catch ex As Exception
            ' Errors from the branches, the query, or loading and compiling the report file are
            ' shown as mErrorMsg followed by the exception's message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            ' This runs on every path, including the early Exit Sub when there are no rows, so the
            ' cursor is always reset and the connection always closed.
            Cursor.Current = Cursors.Default
            Call myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The toolbar Design button works like F6 and opens the designer only when the design right
    ''' allows it.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Each of these Click handlers sets the visibility of every filter control, so what the screen
    ''' shows depends only on the last report clicked.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Label3 is emptied and hidden, since report 1 has no code filter.
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        ' TxtCode1 is cleared on every report switch, so a code entered for one report never
        ' reaches another.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        ' Only Label3's text changes for this report. Label1 and Label2 keep the captions that
        ' ClearText or another handler set earlier.
        Label3.Text = mSector
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label3.Text = mArcode
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mName
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        ' BtnSeek1 stays visible for the name report, so the name can come from the customer
        ' lookup or be typed by hand.
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mContact
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mMedia
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        ' Label3 shows mPerson for both person reports, 7 and 9.
        Label3.Text = mPerson
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub


    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mUrgent
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        ' The urgency list takes the place of the code box, at the same position.
        TxtCode1.Visible = False
        ' With the code box hidden there is nothing to look up, so BtnSeek1 is hidden too.
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = True
        ' The urgency choice goes back to its first entry each time this report is picked.
        ComboUrgent.SelectedIndex = 0
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mPerson
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton10__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mProblem
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

   
    Private Sub RadioButton11__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mArlevel
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False
    End Sub

    Private Sub RadioButton12__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mProvince
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ' The editable province list replaces the code box, and PrintData matches against its
        ' text.
        ComboArprovince.Visible = True
        ComboUrgent.Visible = False
        ' The province list is reloaded each time this report is chosen.
        Call ShowCombo()
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False


    End Sub

    Private Sub RadioButton13__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mProvince
        Label1.Visible = True
        Label2.Visible = True
        ' The month and year boxes replace the date editors at the same position, and Label3 stays
        ' hidden.
        Label3.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ' The date editors are hidden, and PrintData builds this report's range from the month and
        ' year boxes instead.
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        Call ShowCombo()
        TxtBeginYear.Visible = True
        TxtEndYear.Visible = True
        ComboBeginMonth.Visible = True
        ComboEndMonth.Visible = True
        ' Year and month default to the current ones. Year returns the Gregorian year, which
        ' PrintData shifts by 543.
        TxtBeginYear.Text = Year(Date.Now())
        TxtEndYear.Text = Year(Date.Now())
        ' Month gives 1 to 12 and the lists are indexed from 0. In April, for example, Month
        ' returns 4 and index 3, the fourth entry, is selected.
        ComboBeginMonth.SelectedIndex = Month(Date.Now()) - 1
        ComboEndMonth.SelectedIndex = Month(Date.Now()) - 1
    End Sub

    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        ' Report 14 shows the same layout as report 1: a date range and no other filter.
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboUrgent.Visible = False
        TxtBeginYear.Visible = False
        TxtEndYear.Visible = False
        ComboBeginMonth.Visible = False
        ComboEndMonth.Visible = False

    End Sub
End Class
