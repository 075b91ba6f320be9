' Lets a user choose one of eight report criteria with radio buttons, give a date range and an
' optional code, name, level or status, and then preview or edit a Stimulsoft report of
' appointment records. On load the form applies texts from a language file, reads the user's print
' and design rights, and resets the criteria. The seek button opens a lookup dialog and passes the
' shared myFormParameterStrA to ShowData, which fills the code box and its description. PrintData
' builds the query for the checked criterion, fills a DataSet and hands it to a report template.
' For users whose level is not "A", rows are limited to their own Personcode or Policylevel '1'.
Imports Stimulsoft.Report
Imports MySql.Data.MySqlClient

Public Class Frm_repappoint

    ''' <summary>
    ''' Permission flags start as "Y". If the Permission table has no row for this user and form,
    ''' opening, printing and designing all stay allowed. CleckPermission replaces them with the
    ''' stored values, upper-cased, and PrintData compares the print and design flags with "N"
    ''' before doing anything.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form caption as it stands after SetLanguage has run in the Load handler.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    '------------------Language file-------------------------
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    '======================Event=============================
    Private Sub Frm_repappoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--------------------------------------------
        CreateLanguageFileNoGrid(Me, TabControl)
        '-----------------กำหนดภาษา-------------
        SetLanguage()
        ' The caption is read only after SetLanguage, so mFormtext holds whatever text the
        ' language file's FRM record left on the form.
        mFormtext = Me.Text
        ' Rights are read before ClearText, so the Print and Design toolbar buttons are already
        ' disabled for a user without those rights when the reset criteria first appear.
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Reads this form's language file line by line. Each record type is passed to the matching
    ''' helper, which updates controls, combos, the caption or the toolbar, and MSG records
    ''' overwrite the message fields above. A missing file leaves every default text and the
    ''' designer's combo items unchanged, because the method exits before anything is cleared.
    ''' </summary>
    Private Sub SetLanguage()
        ' The file name comes from the form's Name, so this form reads "<startup
        ' folder>\Language\Frm_repappoint.ns". Renaming the form means renaming its language file.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim xStr, xArr() As String, xRecType As String
        If Not IO.File.Exists(mFileName) Then Exit Sub
        Dim sr As IO.StreamReader = IO.File.OpenText(mFileName)
        Try
            ' Both combos are emptied only when the file exists. Their items then come from the
            ' records handled below. RadioButton7 and RadioButton8 later select index 0, so the
            ' file must supply entries for them.
            ComboAppointlevel.Items.Clear()
            ComboAppointstatus.Items.Clear()
            xStr = sr.ReadLine()
            Do While Not xStr Is Nothing
                ' Each line is split on commas, and the trimmed first field is the record type.
                ' For example, a line starting "MSG,NFD," is handled by the MSG block with key
                ' NFD. Record types that match none of the tests below are skipped without error.
                xArr = Split(xStr, ",")
                xRecType = Trim(xArr(0))
                ' Labels, buttons, check boxes, tooltips, group boxes and tabs all share one text
                ' helper. It also receives the TabControl and ToolTip, so it can reach controls
                ' inside tab pages and set tooltip text.
                If xRecType = "LAB" Or xRecType = "BTN" Or xRecType = "CHB" Or xRecType = "TOT" Or xRecType = "GRB" Or xRecType = "TAB" Then ShowLangText(Me, TabControl, ToolTip, xArr)
                If xRecType = "RBT" Then ShowLangRadio(Me, TabControl, xArr)
                If xRecType = "CMB" Then ShowLangCombo(Me, TabControl, xArr)
                If xRecType = "FRM" Then ShowLangForm(Me, xArr)
                If xRecType = "TST" Or xRecType = "TSP" Then ShowLangToolStrip(Me, xArr)
                ' MSG records are routed by their second field. A key not listed here is ignored,
                ' and the matching default text declared above stays in use.
                If xRecType = "MSG" Then
                    If xArr(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(xArr(1), xArr)
                    If xArr(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(xArr(1), xArr)
                    If xArr(1) = "DUP" Then mDupMsg = ShowLangMSG(xArr(1), xArr)
                    If xArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(xArr(1), xArr)
                    If xArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(xArr(1), xArr)
                End If
                '
                xStr = sr.ReadLine
                ' VB's Trim turns Nothing into an empty string. This test therefore ends the loop
                ' both at end of file and at the first blank line, and any lines after a blank
                ' line are never read.
                If Trim(xStr).Length = 0 Then Exit Do
            Loop
            sr.Close()
        Finally
            ' The Finally block disposes the reader even when a helper throws. There is no Catch,
            ' so such an exception propagates to the Load handler.
            If Not sr Is Nothing Then CType(sr, IDisposable).Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' A form-wide keyboard map. Enter and the arrow keys move focus like Tab, F4 resets, F5
    ''' previews, F6 opens the designer, F9 closes, and Ctrl+L opens the language editor.
    ''' </summary>
    Private Sub Frm_repappoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendKeys.SendWait injects a Tab and waits for it to be processed, so focus has
            ' already moved when the handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys syntax "+" means Shift, so Up sends Shift+Tab and moves focus to the
            ' previous control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 and F6 go through PrintData, which checks mCanprint or mCandesign itself. The
            ' shortcuts are refused for users without those rights even though they bypass the
            ' disabled toolbar buttons.
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                ' myFormParameterStrA is a shared global. Here it carries this form's name to
                ' Frm_language, and the seek button later reads it as the chosen code.
                myFormParameterStrA = Me.Name
                Dim n As New Frm_language
                n.Location = New Point(129, 101)
                n.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the carriage-return character as handled, so Enter produces only the Tab sent in
    ''' KeyDown and not a character event as well.
    ''' </summary>
    Private Sub Frm_repappoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to its starting state: the date-range criterion, today's dates and the code
    ''' box hidden and empty. It sets the same visibility as RadioButton1_CheckedChanged, because
    ''' checking a button that is already checked raises no CheckedChanged event.
    ''' </summary>
    Private Sub ClearText()
        ' mChkLoop is False while the controls are reset and is set back to True once ClearText
        ' finishes.
        mChkLoop = False
        '----------------------------------
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        '----------------------------------
        Label1.Visible = True 'RadioButton1
        Label2.Visible = True 'RadioButton1
        Label3.Visible = False 'RadioButton1
        Label4.Visible = False 'RadioButton1
        Label5.Visible = False 'RadioButton1
        Label6.Visible = False 'RadioButton1
        Label7.Visible = False 'RadioButton1
        Label8.Visible = False 'RadioButton1
        Label9.Visible = False 'RadioButton1
        BtnSeek1.Visible = False 'RadioButton3
        ComboAppointstatus.Visible = False 'RadioButton8
        Txtdaybegin.Visible = True 'RadioButton1
        ' Both ends of the range get the current date and time. PrintData's condition text uses
        ' only the .Date part of these values.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True 'RadioButton1
        Txtdayend.DateTime = Date.Now
        ComboAppointlevel.Visible = False 'RadioButton7
        '----------------------------------
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus() 'RadioButton1
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Opens the lookup dialog that fits the checked criterion and then shows the chosen value.
    ''' Each block runs a modal dialog at a fixed screen point, disposes it, and calls ShowData with
    ''' myFormParameterStrA. If that value is empty, ShowData returns and the code box and
    ''' description are left as they were.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        Dim mForm1 As Frm_seekarsectorcode
        Dim mForm2 As Frm_seekarcode
        Dim mForm3 As Frm_seekarcode
        Dim mForm4 As Frm_seekappointcode
        Dim mForm5 As Frm_seekpersoncode
        Dim mForm6 As Frm_seekpersoncode
        '----------------------------------
        If RadioButton2.Checked Then
            mForm1 = New Frm_seekarsectorcode
            mForm1.Location = New Point(129, 101)
            mForm1.ShowDialog(Me)
            mForm1.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        '----------------------------------
        If RadioButton3.Checked Then
            mForm2 = New Frm_seekarcode
            mForm2.Location = New Point(129, 101)
            mForm2.ShowDialog(Me)
            mForm2.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        '----------------------------------
        If RadioButton4.Checked Then
            mForm3 = New Frm_seekarcode
            mForm3.Location = New Point(129, 101)
            mForm3.ShowDialog(Me)
            mForm3.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        '----------------------------------
        If RadioButton5.Checked Then
            mForm4 = New Frm_seekappointcode
            mForm4.Location = New Point(129, 101)
            mForm4.ShowDialog(Me)
            mForm4.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        '-----------------------------------
        If RadioButton6.Checked Then
            mForm5 = New Frm_seekpersoncode
            mForm5.Location = New Point(129, 101)
            mForm5.ShowDialog(Me)
            mForm5.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        '-----------------------------------
        If RadioButton7.Checked Then
            mForm6 = New Frm_seekpersoncode
            mForm6.Location = New Point(129, 101)
            mForm6.ShowDialog(Me)
            mForm6.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
    End Sub
    Private Function ParamText(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function
    ''' <summary>
    ''' Adds a parameter named "@" plus mName to any provider's command through late binding on
    ''' Object. OleDb ignores the name and binds by position, so callers must add parameters in the
    ''' same order as their markers appear in the SQL text.
    ''' </summary>
    Private Sub AddParam(ByVal mCommand As Object, ByVal mName As String, ByVal mValue As String)
        mCommand.Parameters.AddWithValue("@" & mName, mValue)
    End Sub
    ''' <summary>
    ''' Looks up a code in the master table for the checked criterion and shows it. On a match
    ''' TxtCode1 gets the stored value and LabelDes gets the description. With no match both are
    ''' cleared, so a code typed by the user that does not exist ends up as an empty box. Only the
    ''' sector, customer, name, appointment-type and person criteria have a lookup here.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim mSQL As String = ""
        Dim oRsshowdata As OleDb.OleDbDataReader
        Dim sRsshowdata As SqlClient.SqlDataReader
        Dim myRsshowdata As MySqlDataReader
        '---------------------------------------------
        If SeekCode.Length = 0 Then Exit Sub
        ' A new connection and command are created for the provider chosen by myDatabasetype.
        ' Values other than 0, 1 and 2 leave the shared myConn and myCmd as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySqlCommand
        End Select
        '--------------------------------------------
        mSQL = ""
        Try
            With myConn
                ' If the connection is still open from an earlier call it is closed first, because
                ' the connection string can only be set while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------------------------------------------
            If RadioButton2.Checked Then
                mSQL = "Select * From Arsectorcode Where "
                mSQL = mSQL & "Arsectorcode=" & ParamText("code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    ' Parameters are cleared before binding because myCmd is a shared command
                    ' object. Without this, a value left from an earlier call would shift the
                    ' positional OleDb binding.
                    .Parameters.Clear()
                    AddParam(myCmd, "code", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row, if there is one, and HasRows tells whether the
                ' query returned any row at all. A missing code therefore takes the Else branch
                ' and clears both fields.
                mySqldr.Read()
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
            '---------------------------------------------------------------------------------------------------------
            If RadioButton3.Checked Then
                mSQL = "Select * From Arcode Where "
                mSQL = mSQL & "Arcode=" & ParamText("code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    AddParam(myCmd, "code", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arcode")
                    ' Convert.ToString turns a database null into "", so a customer with no name
                    ' gets an empty description. Otherwise the description is the title and the
                    ' name joined by one space: title T and name N give "T N".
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
            '---------------------------------------------------------------------------------------------------------
            If RadioButton4.Checked Then
                mSQL = "Select * From Arcode Where "
                mSQL = mSQL & "Arcode=" & ParamText("code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    AddParam(myCmd, "code", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' In name-search mode the code box receives the customer's name rather than
                    ' the code, so PrintData searches for that name with Like.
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
            '---------------------------------------------------------------------------------------------------------
            If RadioButton5.Checked Then
                mSQL = "Select * From Appointcode Where "
                mSQL = mSQL & "Appointcode=" & ParamText("code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    AddParam(myCmd, "code", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Appointcode")
                    If mySqldr.Item("Appointdes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Appointdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton6.Checked Then
                mSQL = "Select * From Personcode Where "
                mSQL = mSQL & "Personcode=" & ParamText("code")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    AddParam(myCmd, "code", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The description joins Persontitle and Personname with a space, but only when
                    ' Personname is not empty. Otherwise it is cleared.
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
                mySqldr.Close()
            End If
            ' The connection is closed after the lookup, so PrintData, which calls this method,
            ' gets back a closed connection in myConn.
            myConn.Close()
            '------------------------------------------------------------------------------
        Catch ex As Exception
            ' On a failure the error text is shown and the connection closed. TxtCode1 and
            ' LabelDes keep whatever they held when the failure happened.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Runs the report for the checked criterion. "P" previews it and any other value opens the
    ''' Stimulsoft designer. Each branch builds its SQL, binds parameters in marker order, and fills
    ''' a DataSet. It then loads and compiles the matching .mrt template, sets the header variables,
    ''' registers the data and shows the result. All branches put their rows in a table named
    ''' View_arappointpolicy, even when the source is Arappointhead, so each template is bound to
    ''' that one table name.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mSQL As String = ""
        Dim mACMS As DataSet
        Dim mRep1 As String
        Dim mRep2 As String
        Dim mRep3 As String
        Dim mRep4 As String
        Dim mRep5 As String
        Dim mRep6 As String
        Dim mRep7 As String
        Dim mRep8 As String
        '-------------------------------------------------------
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only the connection is created here. Each branch below creates its own adapter and
        ' command for the same provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' One report object is created before the branches, and the branch that runs loads its
        ' template into it.
        Dim mReport As New StiReport
        mSQL = ""
        '------------------------------------------------------------------------------
        Try
            ' The wait cursor is reset in the Finally block, so it is restored on success, on an
            ' error and on the early exits for empty results.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------------------------
            If RadioButton1.Checked Then
                ' Level "A" reads Arappointhead directly with no policy filter. Any other level
                ' reads View_arappointpolicy, limited to rows whose Personcode is the current user
                ' or whose Policylevel is '1'.
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Appointdes,Subject,Appointstatus,Arsectordes From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The GROUP BY lists exactly the selected columns, so it works like DISTINCT.
                    ' Rows the view returns more than once for one appointment, for example one
                    ' per matching Personcode, collapse into a single report row.
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Appointdes,Subject,Appointstatus,Arsectordes "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ' Only the non-admin query has a usercode marker, so the parameter is added only
                ' in that case. With OleDb the count and order of added parameters must match the
                ' "?" markers exactly.
                If Not myUserLevel = "A" Then AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                ' The empty-result check applies only to preview. The designer opens even with no
                ' rows, so a template can be edited when the date range has no appointments.
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep1 = myReportPath & "\Rep_appointbyday.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep1)
                ' The template's VB script is compiled before any variables are assigned. The
                ' values below are therefore set on the compiled report instance that Show or
                ' Design displays.
                mReport.Compile()
                ' The header reads "<Label1 text>: <begin date>  <Label2 text>: <end date>". Using
                ' .Date drops the time of day, and the date is turned into text by VB's default
                ' conversion.
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton1.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    ' Design opens the Stimulsoft designer with the template and data already
                    ' loaded, so the layout can be changed against real rows.
                    mReport.Design()
                End If
            End If
            '-------------------------------------------------------------------------------------
            If RadioButton2.Checked Then
                ' An empty code skips the lookup and clears the description. The empty string is
                ' still bound as the code below, so the query matches only rows whose Arsectorcode
                ' equals the empty string.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' ShowData replaces myConn with a new connection that it closes before
                    ' returning. The adapter created below uses that closed connection, and
                    ' DataAdapter.Fill opens and closes it itself.
                    myConn.Close()
                    ' Refreshing through ShowData normalises TxtCode1 to the stored code and sets
                    ' LabelDes, so the report header shows "code - description". An unknown code
                    ' clears TxtCode1, and the query then runs with an empty code.
                    Call ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Arsectorcode =" & ParamText("code") & " "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Appointdes,Subject,Appointstatus,Appointlevel From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Arsectorcode =" & ParamText("code") & " "
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Appointdes,Subject,Appointstatus,Appointlevel "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                If Not myUserLevel = "A" Then AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                ' The code parameter is added after usercode, which matches the marker order in
                ' the non-admin SQL. In the admin SQL it is the only marker.
                AddParam(myAdapter.SelectCommand, "code", TxtCode1.Text)
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep2 = myReportPath & "\Rep_appointbysector.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep2)
                mReport.Compile()
                ' The header adds Label4's text, the code and its description to the date range,
                ' for example "<dates> <Label4 text>: S01 - <sector description>".
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label4.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton2.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '-------------------------------------------------------------------------------------
            If RadioButton3.Checked Then
                ' Same refresh as the sector branch, but against Arcode. The description in the
                ' header becomes the customer's title and name.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    Call ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Arcode =" & ParamText("code") & " "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Arsectordes,Appointstatus,Appointlevel From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Arcode =" & ParamText("code") & " "
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Arsectordes,Appointstatus,Appointlevel "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                If Not myUserLevel = "A" Then AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                ' The customer code is bound exactly as shown in TxtCode1 after the ShowData
                ' refresh.
                AddParam(myAdapter.SelectCommand, "code", TxtCode1.Text)
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep3 = myReportPath & "\Rep_appointbyarcode.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep3)
                mReport.Compile()
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label5.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton3.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '-------------------------------------------------------------------------------------
            If RadioButton4.Checked Then
                ' The name criterion does not call ShowData, so the text typed in TxtCode1 is used
                ' as the search text without being changed.
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Arname Like " & ParamText("name") & " "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Artel,Armobile,Appointdes,Subject,Location,Arsectordes,Appointstatus,Appointlevel From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Arname Like " & ParamText("name") & " "
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Artel,Armobile,Arname,Appointdes,Subject,Location,Arsectordes,Appointstatus,Appointlevel "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                If Not myUserLevel = "A" Then AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                ' The name is wrapped in % wildcards for a contains-match: typing "ab" binds
                ' "%ab%" and matches any Arname containing "ab". An empty box binds "%%", which
                ' matches every row with a non-null Arname in the date range.
                AddParam(myAdapter.SelectCommand, "name", "%" & TxtCode1.Text & "%")
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep4 = myReportPath & "\Rep_appointbyarname.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep4)
                mReport.Compile()
                ' The header for a name search shows only the typed text, because this criterion
                ' has no description lookup.
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label6.Text & ": " & TxtCode1.Text
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton4.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '-------------------------------------------------------------------------------------
            If RadioButton5.Checked Then
                ' Same refresh as the other code criteria, against Appointcode, so the header
                ' shows the appointment type's description.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    Call ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Appointcode =" & ParamText("code") & " "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Appointstatus,Appointlevel From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Appointcode =" & ParamText("code") & " "
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Appointstatus,Appointlevel "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                If Not myUserLevel = "A" Then AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                AddParam(myAdapter.SelectCommand, "code", TxtCode1.Text)
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep5 = myReportPath & "\Rep_appointbyappoint.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep5)
                mReport.Compile()
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label7.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton5.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '-------------------------------------------------------------------------------------
            If RadioButton6.Checked Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    Call ShowData(TxtCode1.Text)
                End If
                ' For level "A" the person criterion matches appointments the person entered
                ' (Usercode) or is listed on in Arappointpolicy. The non-admin query below tests
                ' only Usercode, inside the user's policy filter.
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And ( Usercode=" & ParamText("code") & " "
                    ' The same code is bound twice under two names because OleDb needs one value
                    ' per "?" marker. The Docno subquery is grouped with the Usercode test, so
                    ' rows reached through it are limited by the date range as well.
                    mSQL = mSQL & " Or Docno in(Select Docno From Arappointpolicy Where Personcode=" & ParamText("code2") & " ) ) "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Arsectordes,Appointstatus,Appointlevel From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Usercode=" & ParamText("code") & " "
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Arsectordes,Appointstatus,Appointlevel "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ' Binding follows the marker order of each query. Admin binds code and then code2,
                ' while non-admin binds usercode and then code. Adding them in a different order
                ' would give OleDb's positional markers the wrong values.
                If myUserLevel = "A" Then
                    AddParam(myAdapter.SelectCommand, "code", TxtCode1.Text)
                    AddParam(myAdapter.SelectCommand, "code2", TxtCode1.Text)
                Else
                    AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                    AddParam(myAdapter.SelectCommand, "code", TxtCode1.Text)
                End If
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep6 = myReportPath & "\Rep_appointbypersoncode.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep6)
                mReport.Compile()
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label8.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton6.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '-------------------------------------------------------------------------------------------
            If RadioButton7.Checked Then
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Appointlevel=" & ParamText("level") & " "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Appointstatus,Appointlevel From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Appointlevel=" & ParamText("level") & " "
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Appointstatus,Appointlevel "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                If Not myUserLevel = "A" Then AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                ' Only the first character of the combo text is bound. A level entry whose text
                ' starts with "2" binds "2", and an empty combo text binds "".
                AddParam(myAdapter.SelectCommand, "level", Mid(ComboAppointlevel.Text, 1, 1))
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep7 = myReportPath & "\Rep_appointbyappointlivel.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep7)
                mReport.Compile()
                ' The header shows the whole combo text for the level, not just the single
                ' character that was used in the query.
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label9.Text & ": " & ComboAppointlevel.Text & " "
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton7.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '-----------------------------------------------------------------------------
            If RadioButton8.Checked Then
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arappointhead "
                    mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Appointstatus=" & ParamText("status") & " "
                    mSQL = mSQL & " Order By Docno"
                Else
                    mSQL = "Select Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Appointstatus,Appointlevel From View_arappointpolicy "
                    mSQL = mSQL & " Where (Personcode=" & ParamText("usercode") & " Or Policylevel='1' ) "
                    mSQL = mSQL & " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL = mSQL & " And Appointstatus=" & ParamText("status") & " "
                    mSQL = mSQL & " Group by Docno,Days,Times,Arcode,Artitle,Arname,Appointdes,Subject,Location,Appointstatus,Appointlevel "
                    mSQL = mSQL & " Order By Docno"
                End If
                '
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                If Not myUserLevel = "A" Then AddParam(myAdapter.SelectCommand, "usercode", myUserCode)
                ' Same first-character rule as the level criterion: a status entry beginning "C"
                ' binds "C".
                AddParam(myAdapter.SelectCommand, "status", Mid(ComboAppointstatus.Text, 1, 1))
                mACMS = New DataSet
                myAdapter.Fill(mACMS, "View_arappointpolicy")
                If mChkprintdata = "P" Then
                    If mACMS.Tables("View_arappointpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRep8 = myReportPath & "\Rep_appointbyappointstatus.mrt"
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRep8)
                mReport.Compile()
                ' The status header uses Label3, the label RadioButton8_CheckedChanged shows for
                ' this criterion.
                mReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboAppointstatus.Text & " "
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                mReport("Showtitle") = RadioButton8.Text
                mReport.RegData(mACMS)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            '-----------------------------------------------------------------------------
            myConn.Close()
            '------------------------------------------------------------------------------
        Catch ex As Exception
            ' Any failure in building, filling, loading or compiling is shown with mErrorMsg in
            ' front of the exception text and is not rethrown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally also runs after the Exit Sub on an empty result. The cursor is always
            ' restored, and the connection may be closed twice, which ADO.NET connections allow.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads this user's rights for this form from the Permission table. The query is keyed by
    ''' myUserCode and the form's Name. On a match the three flags are loaded and the Print and
    ''' Design toolbar buttons are disabled where the flag is "N".
    ''' </summary>
    Private Sub CleckPermission()
        Dim mSQL As String = ""
        Dim mFormname As String
        Dim oRsPermis As OleDb.OleDbDataReader
        Dim sRsPermis As SqlClient.SqlDataReader
        Dim myRsPermis As MySqlDataReader
        '----------------------------------------------
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mFormname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Both values are bound as parameters in marker order, usercode first and then
            ' formname, to match OleDb's positional "?" markers.
            mSQL = "Select * From Permission Where Personcode=" & ParamText("usercode") & " "
            mSQL = mSQL & "And Formname=" & ParamText("formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                AddParam(myCmd, "usercode", myUserCode)
                AddParam(myCmd, "formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With no row the defaults of "Y" stay, so the user keeps every right for this form.
            If mySqldr.HasRows = True Then
                ' ToString and ToUpper make a stored "n" count the same as "N", and turn a
                ' database null into "".
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Disabling the buttons blocks only the toolbar. The F5 and F6 keys reach
                ' PrintData, which checks the same flags again.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' A stored Canopen of "N" only closes the connection early. Nothing in this form
                ' reads mCanopen afterwards.
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
            '-------------------------------------
        Catch ex As Exception
            ' If the permission query fails, the error is shown and all three flags keep their "Y"
            ' defaults.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Date-range criterion: only the begin and end labels and date pickers are shown, and the code
    ''' box is emptied and hidden. The handler does not test RadioButton1.Checked, so it runs the
    ''' same way whether the button is being checked or unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Visible = True 'RadioButton1
        Label2.Visible = True 'RadioButton1
        Label3.Visible = False 'RadioButton1
        Label4.Visible = False 'RadioButton1
        Label5.Visible = False 'RadioButton1
        Label6.Visible = False 'RadioButton1
        Label7.Visible = False 'RadioButton1
        Label8.Visible = False 'RadioButton1
        Label9.Visible = False 'RadioButton1
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub
    ''' <summary>
    ''' Sector criterion: shows the code box and seek button next to Label4. Clearing TxtCode1 stops
    ''' a code typed for another criterion from being used as a sector code.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True 'RadioButton2
        ' Each criterion label (Label4 to Label9) is moved to the same point, so whichever one is
        ' visible appears in one fixed spot beside the input.
        Label4.Location = New Point(472, 85)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub
    ''' <summary>
    ''' Customer-code criterion: the same layout as the sector one, but labelled by Label5. BtnSeek1
    ''' then opens the customer lookup.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True 'RadioButton3
        Label5.Location = New Point(472, 85)
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub
    ''' <summary>
    ''' Customer-name criterion: labelled by Label6. The text typed here becomes a Like pattern in
    ''' PrintData, and the seek button fills it with a customer's name.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True 'RadioButton4
        Label6.Location = New Point(472, 85)
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub
    ''' <summary>
    ''' Appointment-type criterion: labelled by Label7, with the seek button opening the
    ''' appointment-code lookup.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = True 'RadioButton5
        Label7.Location = New Point(472, 85)
        Label8.Visible = False
        Label9.Visible = False
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub
    ''' <summary>
    ''' Person criterion: labelled by Label8, with the seek button opening the person lookup.
    ''' PrintData then matches Usercode and, for level "A", Arappointpolicy entries.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = True 'RadioButtin6
        Label8.Location = New Point(472, 85)
        Label9.Visible = False
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub
    ''' <summary>
    ''' Level criterion: hides the code box and seek button and shows the level combo under Label9.
    ''' Only the combo's first character is used in the query.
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
        Label9.Visible = True 'Radiobutton7
        Label9.Location = New Point(472, 85)
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboAppointstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = True  'RadioButton7
        ' Selecting index 0 makes sure the combo has text for PrintData to use. It requires at
        ' least one item, because setting SelectedIndex 0 on an empty combo throws
        ' ArgumentOutOfRangeException.
        ComboAppointlevel.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Status criterion: shows Label3 and the status combo in place of the code box. Label3 is not
    ''' moved, unlike Label4 to Label9.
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
        '----------------------------------
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboAppointstatus.Visible = True
        ' As with the level combo, index 0 gives PrintData a status text to take the first
        ' character from, and the combo must hold at least one item.
        ComboAppointstatus.SelectedIndex = 0
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboAppointlevel.Visible = False
    End Sub

End Class
