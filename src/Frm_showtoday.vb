' Shows a start-of-day summary screen with today's date, the time, the user name and five counts:
' open tasks, active notes, today's call-center records, today's appointments for this user, and
' messages in effect today. On load the form applies its language file, then checks the Permission
' table, and runs the five count queries in sequence only if opening is allowed. The permission
' check and every count share the global connection, command, adapter and reader. Each one
' rebuilds the connection for the provider chosen by myDatabasetype (0 OleDb, 1 SQL Server, 2
' MySQL), so these calls must not overlap. When the user level is not "A", counts are filtered by
' the user code through policy views.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb


Public Class Frm_showtoday
   
    ''' <summary>
    ''' The flags hold "Y" or "N" and default to "Y". Only Canopen and Canadd are overwritten from
    ''' the Permission row, so a user with no row for this form keeps full rights.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = True
    Private mChkPolicy As Boolean = True

    ''' <summary>
    ''' These are prompt and warning texts shown in message boxes. mErrorMsg is put in front of
    ''' every exception message. mAddMsg and mErrorMsg can be replaced by MSG lines in the language
    ''' file.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! "
    Private mWarningMsg1 As String = "โปรดตรวจสอบการป้อนรายละเอียดแผนการตลาด ! "
    Private mWarningMsg2 As String = "ไม่มีการป้อนรหัสผู้ที่สามารถดูข้อมูลได้ โปรดตรวจสอบ ! "
    Private mWarningMsg3 As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน ! "
    Private mWarningMsg4 As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"
    Private mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_showtoday_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        ' The language setup must run before SetLanguage, and Me.Text is read only afterwards, so
        ' mFormtext holds the translated caption.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        ' The permission check comes before any count query, so a user who may not open the form
        ' never triggers the five database reads.
        CleckPermission()
        If mCanopen = "N" Then
            Cursor.Current = Cursors.Default
            ' The close is posted through BeginInvoke so it runs after the Load handler has
            ' returned rather than from inside it. Exit Sub then skips the label setup and the
            ' queries.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        LabelDay.Text = Now.Date()
        LabelTime.Text = Timenow()
        LabelLoginname.Text = myUserName

        ' These run one at a time, and each reopens the shared connection. If one fails, its label
        ' keeps its design-time text, a warning is shown, and the remaining counts still run.
        ShowTask()
        ShowNote()
        ShowCallcenter()
        ShowAppoint()
        ShowMessage()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub SetLanguage()
        Dim vPathFile As String
        Dim myStreamReader As System.IO.StreamReader
        Dim vMyLine As String
        Dim vTabControl As String
        Dim vStr() As String
        ' The file is named after the form and lives in a Language folder under the application's
        ' startup directory. If it is missing, the built-in texts stay as they are.
        vPathFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(vPathFile) Then Exit Sub
        myStreamReader = System.IO.File.OpenText(vPathFile)
        Try
            vMyLine = myStreamReader.ReadLine
            Do Until vMyLine Is Nothing
                ' Each line is comma-separated. The first field is a control-kind tag that decides
                ' which helper applies the rest of the fields.
                vStr = Split(vMyLine, ",", , vbBinaryCompare)
                vTabControl = Trim(vStr(0))
                If vTabControl = "LAB" Or vTabControl = "BTN" Or vTabControl = "CHB" Or vTabControl = "TOT" Or vTabControl = "GRB" Or vTabControl = "TAB" Then ShowLangText(Me, TabControl, ToolTip, vStr)
                If vTabControl = "RBT" Then ShowLangRadio(Me, TabControl, vStr)
                If vTabControl = "CMB" Then ShowLangCombo(Me, TabControl, vStr)
                If vTabControl = "FRM" Then ShowLangForm(Me, vStr)
                If vTabControl = "TST" Or vTabControl = "TSP" Then ShowLangToolStrip(Me, vStr)
                ' For MSG lines the second field picks the message. For example, a line beginning
                ' "MSG,ADD" replaces mAddMsg. Other MSG keys are ignored here.
                If vTabControl = "MSG" Then
                    If vStr(1) = "ADD" Then mAddMsg = ShowLangMSG(vStr(1), vStr)
                    If vStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(vStr(1), vStr)
                End If
                vMyLine = myStreamReader.ReadLine
                ' Reading stops at the first blank line as well as at the end of the file. At the
                ' end, Trim of Nothing gives an empty string, so this test also ends the loop.
                If Trim(vMyLine).Length = 0 Then Exit Do
            Loop
            myStreamReader.Close()
        Finally
            ' The reader is disposed even when a helper throws partway through the file, which
            ' releases the file handle.
            If Not myStreamReader Is Nothing Then CType(myStreamReader, IDisposable).Dispose()
        End Try
    End Sub

    Private Sub Frm_showtoday_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Enter and Down move focus forward as a Tab would, and Up sends Shift+Tab to move back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' F5 opens the quick-data form only when Canadd is not "N", the same rule that disables
        ' the toolbar button. F9 closes the form.
        If e.KeyCode = Keys.F5 And mCanadd <> "N" Then OpenFastData()
        If e.KeyCode = Keys.F9 Then Me.Close()

        ' Ctrl+L opens the language editor for this form, whose name is passed through the global
        ' parameter, unless myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim vFrmlanguage As New Frm_language
                vFrmlanguage.Location = New System.Drawing.Point(129, 101)
                vFrmlanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Function UserCodeParam() As String
        If myDatabasetype = 0 Then Return "?"
        Return "@Usercode"
    End Function

    ''' <summary>
    ''' This reads the row for the current user code and this form's name from Permission. It fills
    ''' mCanopen and mCanadd and disables the quick-data button when adding is denied. If the query
    ''' fails, the warning is shown and the flags stay at "Y".
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case Is = 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim vSQL As String = ""
        Dim vFromname As String

        vFromname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The user code goes in as a parameter, while the form name is placed straight into
            ' the SQL text.
            vSQL = "Select * From Permission Where Personcode=" & UserCodeParam() & " "
            vSQL = vSQL & "And Formname='" & vFromname & "'"
            With myCmd
                .CommandType = Data.CommandType.Text
                .CommandText = vSQL
                .Connection = myConn
                ' A new command is created above on every call, so this is the only parameter it
                ' holds.
                .Parameters.AddWithValue("@Usercode", myUserCode)
                mySqldr = .ExecuteReader
            End With


            ' Read moves to the first row before the columns are read. HasRows then confirms a row
            ' exists. With no matching row the defaults are kept, and any further rows are
            ' ignored.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so a stored "n" also counts as a denial.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                ' Canadd "N" disables the quick-data button. Canopen "N" makes the load close the
                ' form before the counts run.
                If mCanadd = "N" Then ToolStripFast.Enabled = False

                If mCanopen = "N" Then myConn.Close()
            End If

            ' The connection is closed on the normal path even if it was already closed just above
            ' for a denial.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_showtoday_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' After KeyDown has turned Enter into a Tab, the Enter character itself is marked handled
        ' so it is not processed further.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' This counts tasks that are not in status 4 or 5 and shows the number in LabelTask.
    ''' </summary>
    Private Sub ShowTask()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Dim vSQL As String = ""
        Dim vDS As DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" counts every matching Taskhead row. Other users count only rows from
            ' View_taskpolicy whose Personcode is their code, or whose Policylevel is '1'.
            If myUserLevel = "A" Then
                vSQL = "Select * From Taskhead Where Taskstatus<>'5' And Taskstatus<>'4' "
            Else
                vSQL = "Select  Docno,Dateupdate,Arcode,Arname,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy Where (Personcode=" & UserCodeParam() & " Or  Policylevel='1' )"
                vSQL = vSQL & " And Taskstatus<>'5' And Taskstatus<>'4' "
                ' Grouping by every selected column collapses identical rows. For example, a task
                ' that matches both the person and policy level '1' is counted once, not twice.
                vSQL = vSQL & " Group By Docno,Dateupdate,Arcode,Arname,Tasksubject,Taskstatus,Percentcomplete "
            End If
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(vSQL, myConn)
                Case Is = 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(vSQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(vSQL, myConn)
            End Select
            ' The parameter is added only on the non-"A" path, because the "A" query has no
            ' placeholder.
            If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myUserCode)

            vDS = New DataSet
            myAdapter.Fill(vDS, "Taskhead")

            Dim vNum As Integer = 0
            vNum = vDS.Tables("Taskhead").Rows.Count
            ' A zero count shows in green and any other count in red. The same rule holds for all
            ' five labels.
            If vNum = 0 Then
                LabelTask.ForeColor = Drawing.Color.Green
            Else
                LabelTask.ForeColor = Drawing.Color.Red
            End If
            LabelTask.Text = vNum

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This counts active notes and shows the number in LabelNote.
    ''' </summary>
    Private Sub ShowNote()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Dim vSQL As String = ""
        Dim vActive As String
        Dim vDS As DataSet
        vActive = "1"
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If myUserLevel = "A" Then
                ' The LIKE '%1%' test matches any Noteactive value containing the character 1. For
                ' example, "1" matches but "0" does not.
                vSQL = "Select * From Notehead Where Noteactive Like'%" & vActive & "%' "
                vSQL = vSQL & " Order By Docno"
            Else
                vSQL = "Select Docno,Days,Notesubject,Noteactive,Policylevel From View_notepolicy Where (Personcode=" & UserCodeParam() & " Or  Policylevel='1') "
                vSQL = vSQL & " And Noteactive Like'%" & vActive & "%' "
                vSQL = vSQL & " Group By Docno,Days,Notesubject,Noteactive,Policylevel Order By Docno"
            End If

            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(vSQL, myConn)
                Case Is = 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(vSQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(vSQL, myConn)
            End Select
            ' As for tasks, the user code is bound only when the policy view query, which has the
            ' placeholder, was built.
            If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myUserCode)

            vDS = New DataSet
            myAdapter.Fill(vDS, "Notehead")

            Dim vNum As Integer = 0
            vNum = vDS.Tables("Notehead").Rows.Count
            If vNum = 0 Then
                LabelNote.ForeColor = Drawing.Color.Green
            Else
                LabelNote.ForeColor = Drawing.Color.Red
            End If
            LabelNote.Text = vNum

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This counts call-center records dated today and shows the number in LabelCall.
    ''' </summary>
    Private Sub ShowCallcenter()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Dim vSQL As String = ""
        Dim vDS As DataSet
        Dim vDateStart, vDateEnd As Date
        vDateStart = Now.Date
        vDateEnd = Now.Date
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If myUserLevel = "A" Then
                vSQL = "Select * From Callcenterhead Where "
                ' The start and end dates are both today, so BETWEEN covers just that one day.
                ' SeekDate turns each date into the SQL literal for the current database.
                vSQL = vSQL & " Days Between " & SeekDate(vDateStart) & " And " & SeekDate(vDateEnd) & " "
                vSQL = vSQL & " Order By Docno,Days"
            Else
                vSQL = "Select Docno,Days,Arcode,Arname,Arprovince,Artel, Arfax, Armobile "
                vSQL = vSQL & " From View_callcenterpolicy Where (Personcode=" & UserCodeParam() & " Or  Policylevel='1' )"
                vSQL = vSQL & " And ("
                vSQL = vSQL & " Days Between " & SeekDate(vDateStart) & " And " & SeekDate(vDateEnd) & " )"
                vSQL = vSQL & " Group By Docno,Days,Arcode,Arname,Arprovince,Artel, Arfax, Armobile "
                vSQL = vSQL & " Order by Docno,Days  "
            End If

            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(vSQL, myConn)
                Case Is = 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(vSQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(vSQL, myConn)
            End Select
            ' The user code is bound only when the policy view query was built. The "A" query has
            ' no placeholder.
            If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myUserCode)

            vDS = New DataSet
            myAdapter.Fill(vDS, "Callcenterhead")

            Dim vNum As Integer = 0
            vNum = vDS.Tables("Callcenterhead").Rows.Count
            If vNum = 0 Then
                LabelCall.ForeColor = Drawing.Color.Green
            Else
                LabelCall.ForeColor = Drawing.Color.Red
            End If
            LabelCall.Text = vNum

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This counts today's appointments that belong to the current user and shows the number in
    ''' LabelAppoint.
    ''' </summary>
    Private Sub ShowAppoint()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Dim vSQL As String = ""
        Dim vDS As DataSet
        Dim vDateStart, vDateEnd As Date
        vDateStart = Now.Date
        vDateEnd = Now.Date
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            vSQL = "Select * From Arappointhead Where "
            vSQL = vSQL & " Days Between " & SeekDate(vDateStart) & " And " & SeekDate(vDateEnd) & " "
            ' This query has no "A" branch, so every user, level "A" included, sees only
            ' appointments whose Usercode is their own.
            vSQL = vSQL & " And Usercode=" & UserCodeParam() & " "
            vSQL = vSQL & " Order By Docno,Days,Times"

            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(vSQL, myConn)
                Case Is = 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(vSQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(vSQL, myConn)
            End Select
            ' The parameter is added unconditionally because this query always contains the
            ' placeholder.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", myUserCode)

            vDS = New DataSet
            myAdapter.Fill(vDS, "Arappointhead")

            Dim vNum As Integer = 0
            vNum = vDS.Tables("Arappointhead").Rows.Count
            If vNum = 0 Then
                LabelAppoint.ForeColor = Drawing.Color.Green
            Else
                LabelAppoint.ForeColor = Drawing.Color.Red
            End If
            LabelAppoint.Text = vNum

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This counts messages whose date range includes today and shows the number in LabelMessage.
    ''' No user filter is applied.
    ''' </summary>
    Private Sub ShowMessage()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Dim vSQL As String = ""
        Dim vDS As DataSet
        Dim vDate As Date
        vDate = Now.Date
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            vSQL = "Select * From Messagehead Where "
            ' The date is placed on the left of BETWEEN, so a message counts when Beginday is on
            ' or before today and Endday is on or after it. Both ends are inclusive.
            vSQL = vSQL & SeekDate(vDate) & " Between  Beginday And Endday "
            vSQL = vSQL & " Order By Docno,Beginday"


            ' No parameter is added, because this query contains no placeholder.
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(vSQL, myConn)
                Case Is = 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(vSQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(vSQL, myConn)
            End Select

            vDS = New DataSet
            myAdapter.Fill(vDS, "Messagehead")

            Dim vNum As Integer = 0
            vNum = vDS.Tables("Messagehead").Rows.Count
            If vNum = 0 Then
                LabelMessage.ForeColor = Drawing.Color.Green
            Else
                LabelMessage.ForeColor = Drawing.Color.Red
            End If
            LabelMessage.Text = vNum

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripFast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripFast.Click
        OpenFastData()
    End Sub

    ''' <summary>
    ''' The form name is stored in myFormDataShow and the main form's TimerShow is started with a
    ''' 100 ms interval. This form then closes itself.
    ''' </summary>
    Private Sub OpenFastData()
        Try
            myFormDataShow = "Frm_fastdata"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
            ' Closing appears in both branches, so the form closes even if setting up the timer
            ' throws.
            Me.Close()
        Catch
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clicking Label15 opens a fixed web address in the default browser.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        Process.Start("http://www.vendor.example")
    End Sub

    ''' <summary>
    ''' Clicking PictureBox12 opens the same web address as Label15.
    ''' </summary>
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        Process.Start("http://www.vendor.example")
    End Sub
End Class
