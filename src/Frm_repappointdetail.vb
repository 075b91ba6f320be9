' Builds appointment detail reports from View_arappoint for a date range, narrowed by one of eight
' radio-button modes, and either previews them ("P") or opens them in the Stimulsoft designer
' ("D"). Loading the form applies the language file, reads the Permission row that sets the print
' and design flags, and resets the inputs. Each radio button's handler shows the input its mode
' needs: the code box with its seek button, the level combo or the status combo. The seek button
' opens a lookup form, and ShowData turns its choice into a code and a description. PrintData
' reads these controls, builds a query limited by user level, fills a DataSet and passes it to the
' report. All database work uses the shared connection, command, reader and adapter in myModule,
' and each method creates them again for the configured database type before using them.
#Region "################### ประกาศนำเข้า Class ของระบบ ##########################"
Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
#End Region

Public Class Frm_repappointdetail

#Region "################### ข้อความแสดงข้อผิดพลาด ############################"
    ''' <summary>
    ''' The three permission flags start at "Y", so when no Permission row matches this user and
    ''' form, printing and designing stay allowed. CleckPermission replaces them with the values
    ''' from the row, and PrintData checks them before doing any work.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form caption as it stands after SetLanguage has run, because Load assigns it only
    ''' after the language file is applied.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    ''' <summary>
    ''' ClearText sets this to False at its start and back to True at its end, so it is False only
    ''' while the controls are being reset.
    ''' </summary>
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Prefix for database and report errors; the exception's own message is appended to it. A
    ''' language file line with tag MSG and key ERR replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' These defaults stay in use unless the language file supplies MSG lines with the keys WAN1,
    ''' WAN2, NFD or DUP; see the MSG case in SetLanguage.
    ''' </summary>
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    ''' <summary>
    ''' Shown by PrintData when a preview query returns no rows. The designer path never shows it.
    ''' </summary>
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
#End Region

    ''' <summary>
    ''' The order matters. The language file is prepared and applied first. The permission check
    ''' then sets the flags and disables toolbar buttons. ClearText runs last because it sets
    ''' SelectedIndex to 0 on both combos, which needs each combo to hold items by then.
    ''' </summary>
    Private Sub Frm_repappointdetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call myModule.CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        ' Read after SetLanguage, so this is the caption after any translation has been applied.
        mFormtext = Me.Text
        ' Runs before ClearText so the toolbar print and design buttons are already disabled when
        ' the user first sees the form.
        Call CleckPermission()
        Call ClearText()
    End Sub

#Region "################# กำหนดค่าตามภาษา ###################"
    Private Sub SetLanguage()
        ' The file is named after the form, for example
        ' StartupPath\Language\Frm_repappointdetail.ns, so every form reads its own translation
        ' file.
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' Without the file, the Thai default messages and the combo items set in the designer stay
        ' as they are.
        If Not System.IO.File.Exists(mFile) Then Exit Sub
        Using mFileReader As System.IO.StreamReader = System.IO.File.OpenText(mFile)
            ' The combos are emptied only once the file is known to exist. Their entries then
            ' depend on the CMB lines that follow in the file.
            ComboAppointlevel.Items.Clear()
            ComboAppointstatus.Items.Clear()
            Dim mRecord As String = mFileReader.ReadLine()
            Do Until mRecord Is Nothing
                ' Each line is comma separated. Field 0 is a tag that selects the handler, and
                ' every line is passed whole to that handler. Lines with tags not listed below are
                ' skipped.
                Dim mFields() As String = Split(mRecord, ",")
                Select Case Trim(mFields(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        Call myModule.ShowLangText(Me, TabControl, ToolTip, mFields)
                    Case "RBT"
                        Call myModule.ShowLangRadio(Me, TabControl, mFields)
                    Case "CMB"
                        Call myModule.ShowLangCombo(Me, TabControl, mFields)
                    Case "FRM"
                        Call myModule.ShowLangForm(Me, mFields)
                    Case "TST", "TSP"
                        Call myModule.ShowLangToolStrip(Me, mFields)
                    ' For MSG lines, field 1 names the message to replace. Five keys are
                    ' recognised, and any other key changes nothing.
                    Case "MSG"
                        If mFields(1) = "WAN1" Then mWarningMsg1 = myModule.ShowLangMSG(mFields(1), mFields)
                        If mFields(1) = "WAN2" Then mWarningMsg2 = myModule.ShowLangMSG(mFields(1), mFields)
                        If mFields(1) = "DUP" Then mDupMsg = myModule.ShowLangMSG(mFields(1), mFields)
                        If mFields(1) = "NFD" Then mNotFoundMsg = myModule.ShowLangMSG(mFields(1), mFields)
                        If mFields(1) = "ERR" Then mErrorMsg = myModule.ShowLangMSG(mFields(1), mFields)
                End Select
                ' Microsoft.VisualBasic Trim returns an empty string for Nothing, so this one test
                ' stops the loop both at end of file and at the first blank line. Any lines after
                ' a blank line are never applied.
                mRecord = mFileReader.ReadLine()
                If Trim(mRecord).Length = 0 Then
                    Exit Do
                End If
            Loop
            mFileReader.Close()
        End Using
    End Sub
#End Region

#Region "################# กำหนดความสามารถในการใช้งาน #################"
    ''' <summary>
    ''' Keyboard shortcuts for the whole form. Enter and Down move focus forward by sending Tab, and
    ''' Up sends Shift+Tab ("+{Tab}"). F4 resets the inputs, F5 previews, F6 opens the designer and
    ''' F9 closes the form.
    ''' </summary>
    Private Sub Frm_repappointdetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 and F6 call PrintData directly, so they bypass the toolbar's Enabled state. That
            ' is why PrintData checks mCanprint and mCandesign again itself.
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myModule.myVersion <> "SS" Then  'รุ่น SS
                ' เปิดฟอร์มเปลี่ยนภาษา
                myModule.myFormParameterStrA = Me.Name
                Dim myfrm As New Frm_language
                myfrm.Location = New System.Drawing.Point(129, 101)
                myfrm.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab. Marking the carriage-return character (Chr(13))
    ''' as handled stops the focused control from processing it as well.
    ''' </summary>
    Private Sub Frm_repappointdetail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Enter) Then e.Handled = True
    End Sub
#End Region

#Region "################ เคลียร์ค่าที่กำหนด ##################"

    '*เคลียร์ค่าใน Control
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ' Same reset that F4 triggers.
        Call ClearText()
    End Sub

    '*เคลียร์ค่าใน Control
    ' ##########################################################################
    Private Sub ClearText()
        ' Returns the form to the default mode of a plain date range, with every value emptied or
        ' reset to today.
        mChkLoop = False
        '-----------------------------------------------------
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        '-----------------------------------------------------
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False

        BtnSeek.Visible = False
        '-----------------------------------------------------
        ComboAppointlevel.Visible = False
        ' SelectedIndex 0 needs at least one item in each combo. Otherwise this throws, which is
        ' why Load runs SetLanguage first.
        ComboAppointlevel.SelectedIndex = 0
        ComboAppointstatus.Visible = False
        ComboAppointstatus.SelectedIndex = 0
        '-----------------------------------------------------
        Txtdaybegin.Visible = True
        ' Both ends default to today, so printing right after a reset covers a single day.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        '-----------------------------------------------------
        RadioButton1.Checked = True
        RadioButton1.Focus()
        ' TxtCode1 was hidden just above, and Focus does nothing on a hidden control, so focus
        ' stays on RadioButton1.
        TxtCode1.Focus()
        '-----------------------------------------------------
        mChkLoop = True
    End Sub
#End Region

#Region "------------ โหลดข้อมูล --------------"
    ''' <summary>
    ''' Opens the lookup form for the current mode as a modal dialog, then passes whatever the
    ''' lookup left in myModule.myFormParameterStrA to ShowData. The customer-code mode and the
    ''' customer-name mode both use the customer lookup. The level and status modes have no branch
    ''' here because BtnSeek is hidden in those modes.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        If RadioButton2.Checked = True Then
            Dim frm As New Frm_seekarsectorcode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' once its result has been read from the shared parameter.
            frm.Dispose()
            ' ShowData returns at once for an empty string, so an empty lookup result leaves the
            ' code box and description as they were.
            Call ShowData(myModule.myFormParameterStrA)
        End If
        If RadioButton3.Checked = True Then
            Dim frm As New Frm_seekarcode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myModule.myFormParameterStrA)
        End If
        If RadioButton4.Checked = True Then
            Dim frm As New Frm_seekarcode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myModule.myFormParameterStrA)
        End If
        If RadioButton5.Checked = True Then
            Dim frm As New Frm_seekappointcode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myModule.myFormParameterStrA)
        End If
        If RadioButton6.Checked = True Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myModule.myFormParameterStrA)
        End If
    End Sub
#End Region

#Region "------------ โหลดข้อมูล --------------"
    ''' <summary>
    ''' Looks up SeekCode in the master table for the selected mode and writes the found code, or
    ''' the name in the name mode, into TxtCode1 and a description into LabelDes. When nothing
    ''' matches, both are cleared. PrintData calls it before querying, so the report heading shows
    ''' the description that matches the typed code. The level and status modes have no branch, so
    ''' in those modes the method only opens and closes the connection.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        '-----------------------------------------------------
        If SeekCode.Length = 0 Then Exit Sub
        ' Database type 0 uses OLE DB, 1 uses SqlClient and 2 uses MySQL. For any other value the
        ' objects already in myModule are used unchanged.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
                myModule.myCmd = New OleDbCommand
            Case 1
                myModule.myConn = New SqlConnection
                myModule.myCmd = New SqlCommand
            Case 2
                myModule.myConn = New MySqlConnection
                myModule.myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myModule.myConn
                ' The connection was just created and is closed, but the guard is here because a
                ' connection string cannot be changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            '-------- เรียกค่าปัจจุบัน ---------------
            If RadioButton2.Checked = True Then
                mySql = "Select * From Arsectorcode Where Arsectorcode=@SeekCode"
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    ' OLE DB binds parameters by position, not by name. The order of the
                    ' AddWithValue calls must therefore match the order of the placeholders in the
                    ' SQL, here a single one.
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With
                ' Only the first row is read. HasRows then decides whether a match was found, so
                ' when several rows share a code, the first row returned wins.
                myModule.mySqldr.Read()
                '---------------------------------
                If myModule.mySqldr.HasRows = True Then
                    ' Writing the stored code back replaces the typed text with the code exactly
                    ' as it is stored in the table.
                    TxtCode1.Text = myModule.mySqldr.Item("Arsectorcode")
                    If myModule.mySqldr.Item("Arsectordes") <> "" Then
                        LabelDes.Text = myModule.mySqldr.Item("Arsectordes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myModule.mySqldr.Close()
            End If
            If RadioButton3.Checked = True Then
                mySql = "Select * From Arcode Where Arcode=@SeekCode"
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With
                myModule.mySqldr.Read()
                '---------------------------------
                If myModule.mySqldr.HasRows = True Then
                    TxtCode1.Text = myModule.mySqldr.Item("Arcode")
                    ' Convert.ToString turns a DBNull Arname into an empty string, so a customer
                    ' with no name gets an empty description instead of an exception.
                    If Convert.ToString(myModule.mySqldr.Item("Arname")) <> "" Then
                        ' The description joins title and name with a space. For example, title
                        ' "T" and name "N" give "T N".
                        LabelDes.Text = myModule.mySqldr.Item("Artitle") & " " & myModule.mySqldr.Item("Arname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myModule.mySqldr.Close()
            End If
            If RadioButton4.Checked = True Then
                mySql = "Select * From Arcode Where Arcode=@SeekCode"
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With
                myModule.mySqldr.Read()
                '---------------------------------
                If myModule.mySqldr.HasRows = True Then
                    ' In this mode the customer name, not the code, goes into TxtCode1, because
                    ' PrintData uses TxtCode1 as a LIKE pattern on Arname in the name mode.
                    TxtCode1.Text = myModule.mySqldr.Item("Arname")
                    If Convert.ToString(myModule.mySqldr.Item("Arname")) <> "" Then
                        LabelDes.Text = myModule.mySqldr.Item("Artitle") & " " & myModule.mySqldr.Item("Arname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myModule.mySqldr.Close()
            End If
            If RadioButton5.Checked = True Then
                mySql = "Select * From Appointcode Where Appointcode=@SeekCode"
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With
                myModule.mySqldr.Read()
                '---------------------------------
                If myModule.mySqldr.HasRows = True Then
                    TxtCode1.Text = myModule.mySqldr.Item("Appointcode")
                    If myModule.mySqldr.Item("Appointdes") <> "" Then
                        LabelDes.Text = myModule.mySqldr.Item("Appointdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myModule.mySqldr.Close()
            End If
            If RadioButton6.Checked = True Then
                mySql = "Select * From Personcode Where Personcode=@SeekCode"
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With
                myModule.mySqldr.Read()
                '---------------------------------
                If myModule.mySqldr.HasRows = True Then
                    TxtCode1.Text = myModule.mySqldr.Item("Personcode")
                    If myModule.mySqldr.Item("Personname") <> "" Then
                        ' Same pattern as the customer description: Persontitle, a space, then
                        ' Personname.
                        LabelDes.Text = myModule.mySqldr.Item("Persontitle") & " " & myModule.mySqldr.Item("Personname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myModule.mySqldr.Close()
            End If

            ' The connection is closed on success here and in the Catch on failure. The reader has
            ' already been closed in every branch that opened one.
            myModule.myConn.Close()
        Catch ex As Exception
            ' The prefix from mErrorMsg, possibly translated, is followed by the exception text,
            ' such as a failed login or a missing table.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()
        End Try
    End Sub
#End Region

#Region "------------ เรียกพิมพ์ --------------"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' The toolbar print button and F5 share this path, with "P" meaning preview.
        Call PrintData("P")
    End Sub
#End Region

#Region "------------ เรียกออกแบบ --------------"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' The toolbar design button and F6 share this path. Any argument other than "P" is treated
        ' as a design request.
        Call PrintData("D")
    End Sub
#End Region

#Region "################# เรียกพิมพ์ข้อมูล หรือ เรียกออกแบบ ##################"
    ''' <summary>
    ''' Builds and shows one report. A checked radio button selects the SQL filter, the .mrt file
    ''' and the heading. The rows come from View_arappoint within the date range, limited for
    ''' non-"A" users to policy level '1' or documents listed for them in Arappointpolicy. "P"
    ''' previews the result. Any other value opens the designer and skips the check for an empty
    ''' result.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Permission gate: "P" needs mCanprint, and everything else needs mCandesign. Only the
        ' exact value "N" blocks, so an empty or lowercase flag from the database would still
        ' allow the action; CleckPermission stores the flags in upper case for that reason.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        '----------------------------------
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
            Case 1
                myModule.myConn = New SqlConnection
            Case 2
                myModule.myConn = New MySqlConnection
        End Select

        ' A new StiReport per call, so variables and data registered for one report do not carry
        ' over into the next.
        Dim mReport As New StiReport
        Dim mySql As String = ""
        Try
            ' The wait cursor is set back in Finally, and also before each message box, so the
            ' message does not appear under a busy cursor.
            Cursor.Current = Cursors.WaitCursor
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            '-------------------------------------------------------
            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton1.Checked = True Then
                ' Users at level "A" see every appointment in the range. Everyone else sees rows
                ' whose Policylevel is '1' or whose Docno is listed in Arappointpolicy for their
                ' own person code.
                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    ' The text returned by myModule.SeekDate for each date is concatenated
                    ' straight into the SQL, so it has to form a date literal the active database
                    ' accepts.
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                ' Only the non-"A" SQL contains @Usercode, so the parameter is added only in that
                ' case. It is added before @Code in the other modes because it also appears first
                ' in their SQL.
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                Dim myDataset As New DataSet
                ' The table name given to Fill is the name the empty-result check below looks up.
                ' Fill reuses the connection that is already open and leaves it open.
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        ' Exit Sub inside Try still runs Finally, which resets the cursor and
                        ' closes the connection a second time. Closing a connection that is
                        ' already closed is allowed.
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbyday.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                ' The indexer assignments below set variables on the compiled report, so Load and
                ' Compile must come before them.
                mReport.Load(mRptName)
                mReport.Compile()
                ' Heading text built from the two date captions and dates. Each Date is turned
                ' into text with the current culture's short date format, giving text such as
                ' "<Label1>: <begin date>  <Label2>: <end date>".
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton1.Text
                ' RegData attaches the filled DataSet as the report's data source. It has to come
                ' before Show or Design so that both see the rows.
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    ' Show opens a preview window, and Design opens the report designer on the
                    ' same compiled report.
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton2.Checked = True Then
                ' Before querying, the typed code is looked up again. If it is found, LabelDes
                ' gets its description for the heading. If it is not found, ShowData clears
                ' TxtCode1, and the query then runs with an empty @Code.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(Me.TxtCode1.Text)
                End If

                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    ' Sector mode adds an exact match on Arsectorcode after the date range.
                    mySql &= " And Arsectorcode =@Code "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Arsectorcode =@Code "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                ' @Code always comes after @Usercode, which matches the order of the placeholders
                ' in the non-"A" SQL, where the policy subquery comes first.
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)
                Dim myDataset As New DataSet
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbysector.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRptName)
                mReport.Compile()
                ' The sector heading adds Label4's caption with the code and its description. For
                ' example, code "S1" with description "D" appends "<Label4>: S1 - D".
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date & " " & Label4.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton2.Text
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If

            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton3.Checked = True Then
                ' Customer-code mode works the same way as sector mode, but matches Arcode and
                ' uses its own layout file.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(Me.TxtCode1.Text)
                End If
                '-----------------------
                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Arcode =@Code "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Arcode =@Code "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)
                Dim myDataset As New DataSet
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbyarcode.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRptName)
                mReport.Compile()
                ' Label5 is the caption that RadioButton3's handler shows and moves to the shared
                ' spot.
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date & " " & Label5.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton3.Text
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If

            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton4.Checked = True Then
                ' The name mode skips ShowData and matches part of Arname, so it needs no exact
                ' code lookup first.
                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Arname Like @Code "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Arname Like @Code "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                ' The text is wrapped in % signs for a contains match. For example, "abc" becomes
                ' "%abc%" and matches any Arname that contains abc. An empty box gives "%%", which
                ' matches every non-null name.
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code", "%" & TxtCode1.Text & "%")
                Dim myDataset As New DataSet
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbyarname.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRptName)
                mReport.Compile()
                ' The heading shows only the search text, because in this mode there is no
                ' looked-up description.
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date & " " & Label6.Text & ": " & TxtCode1.Text
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton4.Text
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If

            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton5.Checked = True Then
                ' Appointment-code mode is an exact match on Appointcode, with the description
                ' refreshed through ShowData as in the other code modes.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(Me.TxtCode1.Text)
                End If

                '-----------------------
                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Appointcode =@Code "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Appointcode =@Code "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)
                Dim myDataset As New DataSet
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbyappointcode.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRptName)
                mReport.Compile()
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date & " " & Label7.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton5.Text
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If

            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton6.Checked = True Then
                ' Person mode first refreshes the person description. The SQL then differs by user
                ' level, as noted below.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(Me.TxtCode1.Text)
                End If
                '-----------------------
                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    ' For level "A", a row matches when the person entered it (Usercode) or is
                    ' listed for the document in Arappointpolicy. The same code is needed twice,
                    ' so it goes in as @Code and @Code2.
                    mySql &= " And  (Usercode=@Code "
                    mySql &= " Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Code2 )) "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    ' For other users, only the Usercode match is applied, on top of their own
                    ' policy filter.
                    mySql &= " And Usercode =@Code "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                ' Order of the parameters: for non-"A" users @Usercode then @Code, and for "A"
                ' users @Code then @Code2. Each order follows the placeholders in its SQL, which
                ' positional OLE DB binding requires.
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)
                If myModule.myUserLevel = "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code2", TxtCode1.Text)
                Dim myDataset As New DataSet
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbypersoncode.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRptName)
                mReport.Compile()
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date & " " & Label8.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton6.Text
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton7.Checked = True Then
                ' Level mode takes its filter from ComboAppointlevel instead of the code box.
                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Appointlevel=@Code "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Appointlevel=@Code "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                ' Only the first character of the selected item is compared with Appointlevel. For
                ' example, an item whose text starts with "2" filters on "2", so each item's text
                ' must begin with its stored code.
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code", Mid(ComboAppointlevel.Text, 1, 1))
                Dim myDataset As New DataSet
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbyappointlevel.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRptName)
                mReport.Compile()
                ' The heading uses the full item text, not just the one-character code used in the
                ' query.
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date & " " & Label9.Text & ": " & ComboAppointlevel.Text & " "
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton7.Text
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If

            '--- ตรวจสอบสถานะ --
            ' ถ้าเป็น "ผู้ใช้ระดับ A" ให้สามารถดูข้อมูลได้ทั้งหมด - รหัสผู้ใช้ - ถ้าไม่ใช่ ให้ดูข้อมูลที่มีข้อมูลนโยบายเป็น 1 
            If RadioButton8.Checked = True Then
                If myModule.myUserLevel = "A" Then
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Appointstatus=@Code "
                    mySql &= " Order By Docno"
                Else
                    mySql = "Select * From View_arappoint "
                    mySql &= " Where (Policylevel='1' Or Docno in(Select Docno From Arappointpolicy Where Personcode=@Usercode ))"
                    mySql &= " And Days Between" & myModule.SeekDate(Me.Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Me.Txtdayend.DateTime) & " "
                    mySql &= " And Appointstatus=@Code "
                    mySql &= " Order By Docno"
                End If
                '----------------------
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                If myModule.myUserLevel <> "A" Then myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                ' Status mode works the same way: the first character of the ComboAppointstatus
                ' text is compared with Appointstatus.
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@Code", Mid(ComboAppointstatus.Text, 1, 1))
                Dim myDataset As New DataSet
                myModule.myAdapter.Fill(myDataset, "View_arappoint")
                '----------------------------------
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myModule.myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------
                Dim mRptName As String = myModule.myReportPath & "\" & "Rep_appointdetailbyappointstatus.mrt"
                ' Load report from the path physically on the disk.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRptName)
                mReport.Compile()
                ' Label3 is the status caption, which only RadioButton8's handler makes visible.
                mReport("ShowCondition") = Label1.Text & ": " & Me.Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Me.Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboAppointstatus.Text & " "
                mReport("Companyname") = myModule.myCompanyName
                mReport("Companytel") = myModule.myCompanyTel
                mReport("Printname") = myModule.myUserName
                mReport("Showtitle") = RadioButton8.Text
                mReport.RegData(myDataset)
                '----------------------
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '------------------------------------------------------------
            myModule.myConn.Close()
        Catch ex As Exception
            ' Any failure lands here, such as SQL errors, a missing .mrt file or a failed report
            ' compile. It is shown with the mErrorMsg prefix.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myModule.myConn.Close()
        End Try

    End Sub

#End Region

#Region "################# ตรวจสอบสิทธิในการเปิดหน้าจอ / พิมพ์ ##################"
    ''' <summary>
    ''' Reads this user's Permission row for this form and stores its three flags. When the print or
    ''' design flag is "N", the matching toolbar button is disabled. When no row exists, the flags
    ''' keep their "Y" defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
                myModule.myCmd = New OleDbCommand
            Case 1
                myModule.myConn = New SqlConnection
                myModule.myCmd = New SqlCommand
            Case 2
                myModule.myConn = New MySqlConnection
                myModule.myCmd = New MySqlCommand
        End Select
        Dim mCheckperson As String = ""
        ' The form's Name, "Frm_repappointdetail", is the key in the Permission table's Formname
        ' column, so renaming the form would stop its permission row from matching.
        Dim mCheckform As String = Me.Name
        Try
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            mCheckperson = "Select * From Permission Where Personcode=@Usercode "
            mCheckperson &= "And Formname=@Formname"
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mCheckperson
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myModule.myUserCode)
                .Parameters.AddWithValue("@Formname", mCheckform)
                ' Both parameters are added in the order they appear in the SQL, as positional OLE
                ' DB binding needs.
                myModule.mySqldr = .ExecuteReader
            End With
            myModule.mySqldr.Read()
            '---------------------------------
            If myModule.mySqldr.HasRows = True Then
                ' ToUpper lets a lowercase "n" count as "N". A DBNull value becomes an empty
                ' string, which is not "N" and so does not block anything.
                mCanopen = myModule.mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = myModule.mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = myModule.mySqldr.Item("Candesign").ToString.ToUpper
                ' Disabling the buttons covers mouse use only. F5 and F6 call PrintData directly,
                ' which checks the same flags again.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myModule.myConn.Close()
                End If
            End If
            myModule.myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()
        End Try
    End Sub
#End Region

#Region "------------------ Event -----------------"
    ''' <summary>
    ''' Mode 1 layout: only the two date pickers and their labels are visible. The code box is
    ''' emptied so a code from an earlier mode cannot stay behind hidden.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        ' TxtCode1 is emptied in every mode change because PrintData reads it as the filter for
        ' whichever mode is checked when printing.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 2 layout: the date range plus the code box and seek button, with Label4 as the caption.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True
        ' Every mode caption (Label4 to Label9) is moved to the same point, so whichever one is
        ' visible sits in one shared spot next to the input.
        Label4.Location = New Point(472, 85)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 3 layout: the same as mode 2, with Label5 as the caption for the customer code.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label5.Location = New Point(472, 85)
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 4 layout: the code box holds a name fragment, with Label6 as the caption. The seek
    ''' button fills it with a full name through ShowData.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True
        Label6.Location = New Point(472, 85)
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 5 layout: the code box and seek button for an appointment code, with Label7 as the
    ''' caption.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = True
        Label7.Location = New Point(472, 85)
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 6 layout: the code box and seek button for a person code, with Label8 as the caption.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = True
        Label8.Location = New Point(472, 85)
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 7 layout: the code box and seek button are hidden and the level combo is shown, with
    ''' Label9 as the caption.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = True
        Label9.Location = New Point(472, 85)

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = True
        ' Selecting the first item means PrintData always has a level character to filter on. This
        ' needs the combo to contain at least one item.
        ComboAppointlevel.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Mode 8 layout: the status combo is shown with Label3 as its caption. Label3 is not moved, so
    ''' it keeps its designer position.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        ComboAppointstatus.Visible = True
        ' Selecting the first item gives PrintData a status character to filter on, just as the
        ' level combo does in mode 7.
        ComboAppointstatus.SelectedIndex = 0
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub
#End Region

#Region "############### ออกจากหน้าจอ #################"
    ''' <summary>
    ''' The toolbar exit does the same as F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region

End Class
