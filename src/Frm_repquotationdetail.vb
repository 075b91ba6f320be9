' Builds and shows Stimulsoft quotation detail reports in seven modes, picked by radio button.
' Mode 1 uses only a date range; the others narrow it to one product, salesperson, salesperson
' plus commission flag, sale team, customer or customer sector. On load the form applies a
' language file, reads the user's Permission row and resets the inputs, and the radio Click
' handlers then switch which filter controls are visible. BtnSeek1 opens a lookup dialog and
' ShowData turns the code into a description. PrintData rebuilds SQL from the inputs, fills a
' DataSet and hands it to a compiled .mrt report for preview or design. All database work goes
' through shared module-level connection, command, reader and adapter objects whose provider
' follows myDatabasetype, and ParamMarker and AddParam keep placeholders in step with parameters.
Imports Stimulsoft.Report
Imports System.IO
Public Class Frm_repquotationdetail
    ''' <summary>
    ''' Permission flags, one per action. They start as "Y" so the form stays fully usable when
    ''' CleckPermission finds no Permission row for the user. PrintData tests mCanprint or
    ''' mCandesign before doing any work.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Set in Load after SetLanguage has run, so it holds the translated caption whenever a
    ''' language file exists.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default user messages that SetLanguage may replace from MSG lines keyed ERR, WAN1, WAN2, NFD
    ''' and DUP. mErrorMsg is always shown as a prefix with the exception text appended after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    ''' <summary>
    ''' Shown by PrintData when a preview query returns no rows.
    ''' </summary>
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Startup order matters. Language texts are applied before the caption is saved into
    ''' mFormtext, and permissions are read before ClearText puts the controls into report mode 1.
    ''' The toolbar buttons are therefore disabled before the user can reach them.
    ''' </summary>
    Private Sub Frm_repquotationdetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        ' Replaces the shared connection and command objects and may disable the print and design
        ' toolbar buttons.
        Call CleckPermission()
        ' Leaves the form in mode 1 with today's date in both date boxes.
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Applies translated texts from Language\&lt;form name&gt;.ns under the application folder.
    ''' Each line is comma separated: the first field is a tag that picks the kind of control or
    ''' message, and the whole split line goes to the matching helper. A missing file leaves every
    ''' designer text and default message as it is and returns before anything is cleared.
    ''' </summary>
    Private Sub SetLanguage()
        Dim dataread As IO.StreamReader
        Dim Linedataread As String
        Dim pos As String
        Dim Inputdata() As String
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFilename) Then Exit Sub
        dataread = IO.File.OpenText(mFilename)
        Try
            ' The two combo lists are emptied only once the file is known to exist and before any
            ' line is handled, so designer items do not stay alongside whatever the file's lines
            ' supply.
            ComboPresalestatus.Items.Clear()
            ComboCommission.Items.Clear()
            Linedataread = dataread.ReadLine
            Do While Not Linedataread Is Nothing
                ' The split is a plain comma split, so a text that itself contains a comma arrives
                ' as extra fields. Inputdata(0) is the tag; for example a line starting "BTN,"
                ' goes to ShowLangText.
                Inputdata = Split(Linedataread, ",")
                pos = Trim((Inputdata(0)))
                If pos = "LAB" Or pos = "BTN" Or pos = "CHB" Or pos = "TOT" Or pos = "GRB" Or pos = "TAB" Then Call ShowLangText(Me, TabControl, ToolTip, Inputdata)
                If pos = "RBT" Then Call ShowLangRadio(Me, TabControl, Inputdata)
                If pos = "CMB" Then Call ShowLangCombo(Me, TabControl, Inputdata)
                If pos = "FRM" Then Call ShowLangForm(Me, Inputdata)
                If pos = "TST" Or pos = "TSP" Then Call ShowLangToolStrip(Me, Inputdata)
                ' MSG lines carry a message code in the second field. Only the five codes below
                ' are recognised, and a line with any other code changes nothing.
                If pos = "MSG" Then
                    If Inputdata(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(Inputdata(1), Inputdata)
                    If Inputdata(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(Inputdata(1), Inputdata)
                    If Inputdata(1) = "DUP" Then mDupMsg = ShowLangMSG(Inputdata(1), Inputdata)
                    If Inputdata(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(Inputdata(1), Inputdata)
                    If Inputdata(1) = "ERR" Then mErrorMsg = ShowLangMSG(Inputdata(1), Inputdata)
                End If
                Linedataread = dataread.ReadLine
                ' Reading stops at end of file or at the first blank line, so entries placed after
                ' a blank line are never applied. Visual Basic's Trim returns an empty string for
                ' Nothing, which is how reaching end of file also ends the loop here.
                If Trim(Linedataread).Length = 0 Then Exit Do
            Loop
            dataread.Close()
        Finally
            ' Disposing in Finally releases the file even when a helper throws while applying a
            ' line. The exception itself still reaches Load.
            If dataread IsNot Nothing Then
                DirectCast(dataread, IDisposable).Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Form-wide shortcuts. Enter and Down arrow move focus forward and Up arrow moves it back by
    ''' simulating Tab and Shift+Tab. F4 clears the inputs, F5 previews the report, F6 opens the
    ''' report designer, F9 closes the form, and Ctrl+L opens the language editor.
    ''' </summary>
    Private Sub Frm_repquotationdetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait blocks until the simulated key has been processed, so focus has already
            ' moved when this handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' The plus sign in SendKeys syntax holds Shift, giving Shift+Tab and moving focus
            ' backwards.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' Goes through the same permission check as the toolbar button, so the shortcut is
            ' stopped when printing is not allowed.
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor is not offered when myVersion is "SS". The form name is passed
            ' to it through the shared myFormParameterStrA before the dialog opens.
            If myModule.myVersion <> "SS" Then
                myModule.myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Marks the Enter character handled so it goes no further after KeyDown has already turned
    ''' Enter into a Tab.
    ''' </summary>
    Private Sub Frm_repquotationdetail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same reset as the F4 shortcut.
    ''' </summary>
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Puts the form back into mode 1, the date range only. It hides the code box, the seek button
    ''' and every mode-specific label, then empties the code and its description. It sets both dates
    ''' to now and selects the first entry of each combo. Index 0 of ComboPresalestatus is the
    ''' all-statuses choice, because PrintData adds no Presalestatus filter for it.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        LabelDes.Text = ""
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        ' Both boxes take the current date and time. PrintData passes the full DateTime to
        ' SeekDate and shows only its Date part in the condition text.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        ComboPresalestatus.SelectedIndex = 0
        ComboPresalestatus.Visible = True
        ComboCommission.Visible = False
        ComboCommission.SelectedIndex = 0
        ' Setting Checked from code raises CheckedChanged, not Click, so RadioButton1_Click does
        ' not run here. The control states set above match what that handler sets.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        ' TxtCode1 is hidden at this point and a hidden control cannot take focus, so focus stays
        ' where RadioButton1.Focus put it.
        TxtCode1.Focus()
    End Sub
    ''' <summary>
    ''' Opens the lookup dialog for the current mode, then passes whatever the dialog left in the
    ''' shared myFormParameterStrA to ShowData. Each dialog is shown modally with this form as owner
    ''' and is disposed before ShowData runs. Mode 1 has no lookup, and the button is hidden in that
    ''' mode.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        ' Mode 2 looks up product codes.
        If RadioButton2.Checked = True Then
            Dim frm As New Frm_seekstcode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            ' If myFormParameterStrA is empty after the dialog closes, ShowData returns at once
            ' and the code box keeps its text.
            Call ShowData(myFormParameterStrA)
        End If
        ' Modes 3 and 4 share the person lookup, since both filter on a salesperson code.
        If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        ' Mode 5 looks up sale team codes.
        If RadioButton5.Checked = True Then
            Dim frm As New Frm_seeksaleteam
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        ' Mode 6 looks up customer codes.
        If RadioButton6.Checked = True Then
            Dim frm As New Frm_seekarcode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        ' Mode 7 looks up customer sector codes.
        If RadioButton7.Checked = True Then
            Dim frm As New Frm_seekarsectorcode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in the master table for the current mode. It writes the stored code into
    ''' TxtCode1 and the description into LabelDes, and empties both when no row matches. It
    ''' replaces the shared myConn and myCmd with new objects for the provider chosen by
    ''' myDatabasetype: 0 OleDb, 1 SqlClient, 2 MySQL. Every path that opens the connection closes
    ''' it again, which PrintData meets when it calls this in the middle of a report.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim tStr As String
        Dim sqldr As OleDb.OleDbDataReader
        Dim sqldr1 As SqlClient.SqlDataReader
        Dim sqldr2 As MySql.Data.MySqlClient.MySqlDataReader

        ' An empty code changes nothing: no query runs and TxtCode1 and LabelDes keep their
        ' values.
        If SeekCode.Length = 0 Then Exit Sub
        ' The old shared connection is closed before it is replaced, so a connection opened
        ' earlier, for instance by PrintData, is not left open by the swap.
        If myConn IsNot Nothing Then myConn.Close()
        Select Case myDatabasetype
            Case 0
                ' Provider objects are created fresh on each call. A myDatabasetype outside 0 to 2
                ' matches no case and keeps the previous objects.
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        tStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Mode 2, product. ParamMarker("Code") gives "?" for OleDb and "@Code" for the other
            ' providers, matching the name AddParam uses on the next lines.
            If RadioButton2.Checked = True Then
                tStr = "Select * From Stcode Where Stcode=" & ParamMarker("Code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = tStr
                    .Connection = myConn
                    Call AddParam(myCmd, "Code", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                ' Read is called before HasRows is checked. HasRows describes the whole result, so
                ' with no match Read returns False and the Else branch clears both fields. When
                ' several rows match, only the first one is used.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Stcode")
                    ' An empty description gives an empty label instead of leaving the previous
                    ' text in place.
                    If mySqldr.Item("Stdes") <> "" Then LabelDes.Text = mySqldr.Item("Stdes") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()

            End If
            ' Modes 3 and 4 both look up Personcode. The label joins Persontitle and Personname
            ' with one space, so title T and name N show as "T N".
            If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
                tStr = "Select * From Personcode Where Personcode=" & ParamMarker("Code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = tStr
                    .Connection = myConn
                    Call AddParam(myCmd, "Code", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    If mySqldr.Item("Personname") <> "" Then LabelDes.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()

            End If
            ' Mode 5, sale team: the description comes from Saleteamdes.
            If RadioButton5.Checked = True Then
                tStr = "Select * From Saleteam Where Saleteam=" & ParamMarker("Code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = tStr
                    .Connection = myConn
                    Call AddParam(myCmd, "Code", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Saleteam")
                    If mySqldr.Item("Saleteamdes") <> "" Then LabelDes.Text = mySqldr.Item("Saleteamdes") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            ' Mode 6, customer: the label joins Artitle and Arname the same way as the person
            ' label.
            If RadioButton6.Checked = True Then
                tStr = "Select * From Arcode Where Arcode=" & ParamMarker("Code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = tStr
                    .Connection = myConn
                    Call AddParam(myCmd, "Code", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arcode")
                    ' Convert.ToString turns a DBNull Arname into an empty string, so a customer
                    ' with no name ends with an empty label.
                    If Convert.ToString(mySqldr.Item("Arname")) <> "" Then LabelDes.Text = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            ' Mode 7, customer sector: the description comes from Arsectordes.
            If RadioButton7.Checked = True Then
                tStr = "Select * From Arsectorcode Where Arsectorcode=" & ParamMarker("Code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = tStr
                    .Connection = myConn
                    Call AddParam(myCmd, "Code", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arsectorcode")
                    If mySqldr.Item("Arsectordes") <> "" Then LabelDes.Text = mySqldr.Item("Arsectordes") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            ' The connection is closed here and again in Catch, so it ends up closed whether the
            ' lookup succeeds or throws.
            myConn.Close()
        Catch ex As Exception
            ' Errors are shown to the user and then swallowed. TxtCode1 and LabelDes keep whatever
            ' they held when the failure happened.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Preview goes through the same permission check as F5.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    ''' <summary>
    ''' Design goes through the same permission check as F6.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Builds and outputs the report for the current mode. With mChkprintdata "P" it previews the
    ''' report after an empty-result check. Any other value, in practice "D", opens the Stimulsoft
    ''' designer on the same data and skips that check, so a layout can be edited with no rows. Each
    ''' mode block follows the same steps: choose one of four SQL texts, bind the parameters, fill
    ''' table View_quotation, load and compile the mode's .mrt file, set report variables, register
    ''' the data, then show or design.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim ds As DataSet
        Dim rpt As StiReport
        Dim strSQL As String
        Dim RptTable As DataTable
        Dim RptRow As DataRow
        Dim strRptfile1 As String
        Dim strRptfile2 As String
        Dim strRptfile3 As String
        Dim strRptfile4 As String
        Dim strRptfile5 As String
        Dim strRptfile6 As String
        Dim strRptfile7 As String

        ' Permission gate: preview needs mCanprint and design needs mCandesign. An "N" returns
        ' silently without a message.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only the connection is created here. Each mode block builds its own command inside a new
        ' data adapter.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' One StiReport instance per call. The mode block that runs loads its own layout file into
        ' it.
        rpt = New StiReport()

        strSQL = ""
        Try
            ' The wait cursor is restored in Finally and before each not-found message.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Mode 1 selects every column of View_quotation within the date range. The four SQL
            ' texts come from two choices. An admin user (myUserLevel "A") sees all quotations,
            ' and any other user sees only those with Policylevel '1' or listed for that user in
            ' Quotationpolicy. Status index 0 means all statuses, and any other choice filters
            ' Presalestatus.
            If RadioButton1.Checked = True Then
                If myUserLevel = "A" Then
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select * From View_quotation "
                        ' The text from SeekDate is appended directly after Between with no space.
                        ' Both dates go into the SQL text itself, not into parameters, and Between
                        ' includes both end dates.
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " Order By Days,Docno "
                    Else
                        strSQL = "Select * From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' Mid(...,1,1) keeps only the first character of the combo text, so each
                        ' status entry must start with its code. For example, an entry reading "C
                        ' ..." gives Presalestatus='C'.
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select  * From View_quotation"
                        ' The User marker sits inside the subquery. For OleDb this "?" is the
                        ' first placeholder in the text, so the User parameter has to be added
                        ' before any other.
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " ))"
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " Order By Days ,Docno "
                    Else
                        strSQL = "Select  * From View_quotation"
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " Order By Days,Docno  "
                    End If
                End If

                ' A new adapter and command of the provider family picked by myDatabasetype is
                ' created on the shared myConn.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                ' Only the non-admin texts contain the User marker, so the parameter is added
                ' under exactly the same condition.
                If myUserLevel <> "A" Then Call AddParam(myAdapter.SelectCommand, "User", myUserCode)
                ds = New DataSet
                ' DataAdapter.Fill opens the connection itself when it is closed and closes it
                ' again afterwards. The query therefore runs whether or not myConn is still open
                ' at this point.
                myAdapter.Fill(ds, "View_quotation")
                If mChkprintdata = "P" Then
                    ' Only preview checks for an empty result. It restores the cursor, warns,
                    ' closes the connection and leaves; an Exit Sub inside Try still runs the
                    ' Finally block.
                    If ds.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Each mode has its own layout file under myReportPath. A missing or unreadable
                ' file raises an exception that the Catch below reports.
                strRptfile1 = myReportPath & "\Rep_quotationdetailbyday.mrt"

                rpt.ScriptLanguage = StiReportLanguageType.VB
                rpt.Load(strRptfile1)
                ' The report is compiled after loading and before its variables are set and data
                ' registered. Item then writes named variables on the compiled report.
                rpt.Compile()

                ' ShowCondition is a one-line summary of the filters, made from the captions of
                ' Label1 to Label3 and the current inputs. Date drops the time part, and its text
                ' form follows the current culture.
                rpt.Item("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboPresalestatus.Text & " "
                rpt.Item("Companyname") = myCompanyName
                rpt.Item("Companytel") = myCompanyTel
                rpt.Item("Printname") = myUserName
                ' The caption of the chosen radio button becomes the report title.
                rpt.Item("Showtitle") = RadioButton1.Text

                ' Every mode fills its table under the same name, View_quotation, before
                ' registering the DataSet.
                rpt.RegData(ds)

                If mChkprintdata = "P" Then
                    ' Show previews the rendered report.
                    rpt.Show()
                Else
                    ' Design opens the designer with this data registered, so the data can be
                    ' previewed while the layout is edited.
                    rpt.Design()
                End If
            End If
            ' Mode 2, product code. ShowData runs first with the typed code. It replaces TxtCode1
            ' with the stored code, or empties it when no product matches, and it fills LabelDes.
            ' For example, a code with no match leaves TxtCode1 empty, and the query then filters
            ' Stcode on an empty string. ShowData also replaces and closes the shared myConn, so
            ' the adapter below is built on that new, closed connection.
            If RadioButton2.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Call ShowData(TxtCode1.Text)
                If myUserLevel = "A" Then
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        ' Unlike mode 1, this selects a fixed column list and groups by all of it,
                        ' which merges rows of the view that are identical in these columns.
                        strSQL = "Select Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' In the non-admin texts the User marker comes before this Code marker.
                        ' The parameters are added below in that same order, which OleDb's
                        ' positional "?" markers depend on.
                        strSQL = strSQL & " And Stcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename"
                        strSQL = strSQL & " Order By Days,Docno "
                    Else
                        strSQL = "Select Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Stcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename"
                        strSQL = strSQL & " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Stcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename"
                        strSQL = strSQL & " Order By Days,Docno  "
                    Else
                        strSQL = "Select Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Stcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Arcode,Artitle,Arname,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Salecode,Salename"
                        strSQL = strSQL & " Order By Days,Docno  "
                    End If
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                ' Order matters for OleDb: User first, then Code, matching their positions in the
                ' SQL text.
                If myUserLevel <> "A" Then Call AddParam(myAdapter.SelectCommand, "User", myUserCode)
                ' TxtCode1.Text is the value ShowData left, which is not always what was typed.
                Call AddParam(myAdapter.SelectCommand, "Code", TxtCode1.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_quotation")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Layout file for the product report.
                strRptfile2 = myReportPath & "\Rep_quotationdetailbystcode.mrt"

                rpt.ScriptLanguage = StiReportLanguageType.VB
                rpt.Load(strRptfile2)
                rpt.Compile()

                ' Label8 captions the product code in the condition text, followed by the code and
                ' its description.
                rpt.Item("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboPresalestatus.Text & " " & Label8.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & "  "
                rpt.Item("Companyname") = myCompanyName
                rpt.Item("Companytel") = myCompanyTel
                rpt.Item("Printname") = myUserName
                rpt.Item("Showtitle") = RadioButton2.Text

                rpt.RegData(ds)

                If mChkprintdata = "P" Then
                    rpt.Show()
                Else
                    rpt.Design()
                End If
            End If

            ' Mode 3, salesperson, filters Salecode. It selects product and status columns in
            ' place of the customer and salesperson columns used in mode 2.
            If RadioButton3.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Call ShowData(TxtCode1.Text)
                If myUserLevel = "A" Then
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        'สถานะใบเสนอราคาใน Select ด้วย
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Presalestatus From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    End If
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                If myUserLevel <> "A" Then Call AddParam(myAdapter.SelectCommand, "User", myUserCode)
                ' Same User-then-Code order as in mode 2.
                Call AddParam(myAdapter.SelectCommand, "Code", TxtCode1.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_quotation")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Layout file for the salesperson report.
                strRptfile3 = myReportPath & "\Rep_quotationdetailbysalecode.mrt"

                rpt.ScriptLanguage = StiReportLanguageType.VB
                rpt.Load(strRptfile3)
                rpt.Compile()

                ' Label6 captions the salesperson code; modes 3 and 4 share it.
                rpt.Item("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboPresalestatus.Text & " " & Label6.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & "  "
                rpt.Item("Companyname") = myCompanyName
                rpt.Item("Companytel") = myCompanyTel
                rpt.Item("Printname") = myUserName
                rpt.Item("Showtitle") = RadioButton3.Text

                rpt.RegData(ds)

                If mChkprintdata = "P" Then
                    rpt.Show()
                Else
                    rpt.Design()
                End If
            End If
            ' Mode 4 adds a Commission filter to the salesperson filter. The filter uses the first
            ' character of ComboCommission and, like the status, is written into the SQL text.
            If RadioButton4.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Call ShowData(TxtCode1.Text)
                If myUserLevel = "A" Then
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Presalestatus From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        ' The commission filter applies in every variant, because ComboCommission
                        ' always has an entry selected in this mode.
                        strSQL = strSQL & " And Commission='" & Mid(ComboCommission.Text, 1, 1) & "' "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " And Commission='" & Mid(ComboCommission.Text, 1, 1) & "' "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " And Commission='" & Mid(ComboCommission.Text, 1, 1) & "' "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Salecode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " And Commission='" & Mid(ComboCommission.Text, 1, 1) & "' "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    End If
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                ' The Commission value is not a parameter, so only User and Code are bound, in
                ' their text order.
                If myUserLevel <> "A" Then Call AddParam(myAdapter.SelectCommand, "User", myUserCode)
                Call AddParam(myAdapter.SelectCommand, "Code", TxtCode1.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_quotation")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Layout file for the commission report.
                strRptfile4 = myReportPath & "\Rep_quotationdetailbycommission.mrt"

                rpt.ScriptLanguage = StiReportLanguageType.VB
                rpt.Load(strRptfile4)
                rpt.Compile()

                ' The condition text ends with Label5's caption and the single commission
                ' character. For example, an entry beginning with X shows as ": X".
                rpt.Item("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboPresalestatus.Text & " " & Label6.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & "  " & Label5.Text & ": " & Mid(ComboCommission.Text, 1, 1)
                rpt.Item("Companyname") = myCompanyName
                rpt.Item("Companytel") = myCompanyTel
                rpt.Item("Printname") = myUserName
                rpt.Item("Showtitle") = RadioButton4.Text

                rpt.RegData(ds)

                If mChkprintdata = "P" Then
                    rpt.Show()
                Else
                    rpt.Design()
                End If
            End If
            ' Mode 5 filters the view's Saleteam column with the code resolved by the sale team
            ' lookup.
            If RadioButton5.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Call ShowData(TxtCode1.Text)
                If myUserLevel = "A" Then
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Presalestatus From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Saleteam=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Saleteam=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Saleteam=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Saleteam=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    End If
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                If myUserLevel <> "A" Then Call AddParam(myAdapter.SelectCommand, "User", myUserCode)
                ' Code is bound last, after the optional User parameter.
                Call AddParam(myAdapter.SelectCommand, "Code", TxtCode1.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_quotation")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Layout file for the sale team report.
                strRptfile5 = myReportPath & "\Rep_quotationdetailbysaleteam.mrt"

                rpt.ScriptLanguage = StiReportLanguageType.VB
                rpt.Load(strRptfile5)
                rpt.Compile()

                ' Label7 captions the sale team code.
                rpt.Item("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboPresalestatus.Text & " " & Label7.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & "  "
                rpt.Item("Companyname") = myCompanyName
                rpt.Item("Companytel") = myCompanyTel
                rpt.Item("Printname") = myUserName
                rpt.Item("Showtitle") = RadioButton5.Text

                rpt.RegData(ds)

                If mChkprintdata = "P" Then
                    rpt.Show()
                Else
                    rpt.Design()
                End If
            End If

            ' Mode 6 filters by customer code Arcode. ShowData has already set the description to
            ' the customer's title and name.
            If RadioButton6.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Call ShowData(TxtCode1.Text)
                If myUserLevel = "A" Then
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Presalestatus From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Arcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Arcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Arcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Arcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    End If
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                If myUserLevel <> "A" Then Call AddParam(myAdapter.SelectCommand, "User", myUserCode)
                ' Code is bound last, after the optional User parameter.
                Call AddParam(myAdapter.SelectCommand, "Code", TxtCode1.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_quotation")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Layout file for the customer report.
                strRptfile6 = myReportPath & "\Rep_quotationdetailbyarcode.mrt"

                rpt.ScriptLanguage = StiReportLanguageType.VB
                rpt.Load(strRptfile6)
                rpt.Compile()

                ' Label4 captions the customer code.
                rpt.Item("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboPresalestatus.Text & " " & Label4.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & "  "
                rpt.Item("Companyname") = myCompanyName
                rpt.Item("Companytel") = myCompanyTel
                rpt.Item("Printname") = myUserName
                rpt.Item("Showtitle") = RadioButton6.Text

                rpt.RegData(ds)

                If mChkprintdata = "P" Then
                    rpt.Show()
                Else
                    rpt.Design()
                End If
            End If

            ' Mode 7 filters by customer sector Arsectorcode.
            If RadioButton7.Checked = True Then
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Call ShowData(TxtCode1.Text)
                If myUserLevel = "A" Then
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Presalestatus From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Arsectorcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Arsectorcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Arsectorcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    Else
                        strSQL = "Select Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus  From View_quotation "
                        strSQL = strSQL & " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode=" & ParamMarker("User") & " )) "
                        strSQL = strSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        strSQL = strSQL & " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        strSQL = strSQL & " And Arsectorcode=" & ParamMarker("Code") & " "
                        strSQL = strSQL & " Group by  Docno,Days,Commission,SN,Quan,Price,ReduceItem,Amount, "
                        strSQL = strSQL & " Stcode,Stdes,Stcount,Presalestatus "
                        strSQL = strSQL & " Order By Days,Docno  "
                    End If
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                If myUserLevel <> "A" Then Call AddParam(myAdapter.SelectCommand, "User", myUserCode)
                ' Code is bound last, after the optional User parameter.
                Call AddParam(myAdapter.SelectCommand, "Code", TxtCode1.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_quotation")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Layout file for the sector report.
                strRptfile7 = myReportPath & "\Rep_quotationdetailbysector.mrt"

                rpt.ScriptLanguage = StiReportLanguageType.VB
                rpt.Load(strRptfile7)
                rpt.Compile()

                ' Label9 captions the sector code.
                rpt.Item("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboPresalestatus.Text & " " & Label9.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & "  "
                rpt.Item("Companyname") = myCompanyName
                rpt.Item("Companytel") = myCompanyTel
                rpt.Item("Printname") = myUserName
                rpt.Item("Showtitle") = RadioButton7.Text

                rpt.RegData(ds)

                If mChkprintdata = "P" Then
                    rpt.Show()
                Else
                    rpt.Design()
                End If
            End If
            ' Finally closes the connection again, so both successful and failed runs leave the
            ' shared connection closed.
            myConn.Close()

        Catch ex As Exception
            ' Any database, file or report error ends the whole call with a single message. A
            ' report window that is already showing stays open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Reads this user's row in table Permission for this form's Name. It stores Canopen, Canprint
    ''' and Candesign in upper case so that "n" and "N" compare alike, and disables the print and
    ''' design toolbar buttons for "N". With no matching row, or on a database error, the "Y"
    ''' defaults stay in force. Like ShowData, it replaces the shared myConn and myCmd.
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
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim tStr As String
        tStr = ""

        Dim msFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Two markers in the order User then Form. They are added below in that same order,
            ' which OleDb's positional markers require.
            tStr = "Select * From Permission Where Personcode=" & ParamMarker("User") & " "
            tStr = tStr & "And Formname=" & ParamMarker("Form")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = tStr
                .Connection = myConn
                Call AddParam(myCmd, "User", myUserCode)
                Call AddParam(myCmd, "Form", msFormname)
                mySqldr = .ExecuteReader()
            End With
            ' If several rows match, only the first one counts.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToString turns a DBNull flag into an empty string. Only "N" blocks an action, so
                ' a null Canprint or Candesign leaves printing or designing allowed.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Disabling the buttons affects only the toolbar. PrintData repeats the check for
                ' the F5 and F6 shortcuts.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            ' The connection is closed on success here and in Catch on failure.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Function ParamMarker(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Adds a parameter through late binding, so one routine serves OleDb, SqlClient and MySQL
    ''' commands. Late binding requires Option Strict Off. The name always gets an "@" prefix to
    ''' match ParamMarker. OleDb ignores the name and binds in call order, so calls must follow the
    ''' order of the markers in the SQL.
    ''' </summary>
    Private Sub AddParam(ByVal mCommand As Object, ByVal mName As String, ByVal mValue As Object)
        mCommand.Parameters.AddWithValue("@" & mName, mValue)
    End Sub

    ''' <summary>
    ''' Switches to mode 1: hides the code entry, its seek button and every code label, empties the
    ''' code, and resets the status combo to all statuses.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        ' Emptying the code on every mode switch stops a code chosen for one master table from
        ' becoming the filter of another mode.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        Label4.Visible = False
        ComboPresalestatus.Visible = True
        ComboPresalestatus.SelectedIndex = 0
        Label5.Visible = False
        ComboCommission.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 2 shows the code box and seek button, with Label8 as their caption.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = True
        ' Every mode's code label is moved to the same point (472, 111), so whichever caption is
        ' visible sits in the same place beside the code box.
        Label8.Location = New System.Drawing.Point(472, 111)
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPresalestatus.Visible = True
        ' Each switch resets the status combo to index 0, the all-statuses choice.
        ComboPresalestatus.SelectedIndex = 0
        ComboCommission.Visible = False

    End Sub

    ''' <summary>
    ''' Mode 3 uses Label6 as the caption. The seek button then opens the person lookup.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True
        Label6.Location = New System.Drawing.Point(472, 111)
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPresalestatus.Visible = True
        ComboPresalestatus.SelectedIndex = 0
        ComboCommission.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 4 is mode 3 plus the commission combo and its Label5 caption. PrintData reads only the
    ''' combo's first character.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = True
        Label6.Location = New System.Drawing.Point(472, 111)
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPresalestatus.Visible = True
        ComboPresalestatus.SelectedIndex = 0
        ComboCommission.Visible = True
        ' The commission combo is reset to its first entry whenever mode 4 is chosen, so a filter
        ' value is always present.
        ComboCommission.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Mode 5 shows Label7 for the sale team code.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = True
        Label7.Location = New System.Drawing.Point(472, 111)
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPresalestatus.Visible = True
        ComboPresalestatus.SelectedIndex = 0
        ComboCommission.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 6 shows Label4 for the customer code.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label4.Location = New System.Drawing.Point(472, 111)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPresalestatus.Visible = True
        ComboPresalestatus.SelectedIndex = 0
        ComboCommission.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 7 shows Label9 for the customer sector code.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = True
        Label9.Location = New System.Drawing.Point(472, 111)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPresalestatus.Visible = True
        ComboPresalestatus.SelectedIndex = 0
        ComboCommission.Visible = False
    End Sub

End Class
