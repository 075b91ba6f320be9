' Builds and shows or opens for design a Stimulsoft report of tracking data, in one of four modes
' picked by radio buttons. On load, the form applies a language file to its captions and messages,
' then reads the user's permission row, then resets the inputs. Each radio click rearranges the
' same labels and inputs for its mode. PrintData later reads whichever inputs that mode uses and
' builds the SQL. The connection, command, adapter, reader and the dialog result string
' myFormParameterStrA are shared globals, and each method recreates or reopens them before use.
Imports System.IO 
Public Class Frm_reptrack
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed when no Permission row exists
    ''' for this user and form; only an exact "N" read in CleckPermission blocks an action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""

    ''' <summary>
    ''' Default message and caption texts; SetLanguage overwrites each one whose MSG key appears in
    ''' the language file, and ClearText, the radio handlers and PrintData read them afterwards.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    Dim mDatebegin As String = "ตั้งแต่วันที่"
    Dim mDateend As String = "ถึงวันที่"
    Dim mCodebegin As String = "ตั้งแต่รหัส"
    Dim mCodeend As String = "ถึงรหัส"
    Dim mMonthmsg As String = "ถึงเดือน"
    Dim mYearmsg As String = "ประจำปี"
    Dim mOpportunities As String = "โอกาสมากกว่า"
    
    ''' <summary>
    ''' Order matters: SetLanguage must run before mFormtext is captured and before ClearText copies
    ''' the message texts into the labels, or the defaults would be shown.
    ''' </summary>
    Private Sub Frm_reptrack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Reads the comma-separated language file named after the form and routes each line by its
    ''' first field; for MSG lines the second field picks which stored text to replace.
    ''' </summary>
    Private Sub SetLanguage()

        Dim mfilepath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim myID As String
        Dim mArry As String()
        ' Without a language file the month combo lists are left untouched and the defaults stay
        ' in place.
        If Not System.IO.File.Exists(mfilepath) Then
            Exit Sub
        End If
        ' Both month lists are emptied only when a language file exists, before any CMB lines are
        ' applied.
        ComboBoxMonth.Items.Clear()
        ComboMonth.Items.Clear()

        Using inFile As StreamReader = File.OpenText(mfilepath)
            Dim instring As String = inFile.ReadLine()
            Do Until instring Is Nothing
                ' A MSG line must have at least two fields, because mArry(1) is indexed without a
                ' length check.
                mArry = Split(instring, ",")
                myID = Trim(mArry(0))
                If myID = "LAB" Or myID = "BTN" Or myID = "CKB" Or myID = "TOT" Or myID = "GRB" Or myID = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mArry)
                End If
                If myID = "RBT" Then
                    ShowLangRadio(Me, TabControl, mArry)
                End If
                If myID = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mArry)
                End If
                If myID = "FRM" Then
                    Call ShowLangForm(Me, mArry)
                End If
                If myID = "TST" Or myID = "TSP" Then
                    Call ShowLangToolStrip(Me, mArry)
                End If
                If myID = "MSG" Then
                    If mArry(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "DAB" Then
                        mDatebegin = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "DAE" Then
                        mDateend = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "CDB" Then
                        mCodebegin = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "CDE" Then
                        mCodeend = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "MON" Then
                        mMonthmsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "YEAR" Then
                        mYearmsg = ShowLangMSG(mArry(1), mArry)
                    End If
                    If mArry(1) = "OPP" Then
                        mOpportunities = ShowLangMSG(mArry(1), mArry)
                    End If
                End If
                ' Reading stops at the first blank line. At end of file ReadLine returns Nothing,
                ' and VB's Trim turns that into an empty string, so the same length check also
                ' ends the loop there.
                instring = inFile.ReadLine
                If Trim(instring).Length = 0 Then
                    Exit Do
                End If
            Loop
            inFile.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Reads Canopen, Canprint and Candesign for the current user and this form name, then disables
    ''' the matching toolbar buttons or closes the form.
    ''' </summary>
    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value leaves the previous
        ' connection and command objects in place.
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""
        Dim myFormname As String
        myFormname = Me.Name
        Dim mUserMark As String = "@Personcode"
        Dim mFormMark As String = "@Formname"
        ' OleDb only supports positional "?" markers. Its parameters are bound by the order they
        ' are added, so Personcode must be added before Formname to match the SQL.
        If myDatabasetype = 0 Then
            mUserMark = "?"
            mFormMark = "?"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Permission Where Personcode=" & mUserMark & " "
            mySQL = mySQL & "And Formname=" & mFormMark
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue(mUserMark, myUserCode)
                .Parameters.AddWithValue(mFormMark, myFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is read; if it exists, the flags are taken from it in upper case,
            ' so "n" also counts as "N".
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                    ' The close is posted with BeginInvoke, so it runs after the Load handler has
                    ' finished rather than from inside it.
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

   
    ''' <summary>
    ''' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab ("+" is Shift in
    ''' SendKeys) to move it back; these return at once so no other key action runs.
    ''' </summary>
    Private Sub Frm_reptrack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        End If
        ' In VB "=" binds tighter than And, so this tests Control together with the L key.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' The form name is passed to the language dialog through the shared global string.
                myFormParameterStrA = Me.Name
                Dim mFrm_Language As New Frm_language()
                mFrm_Language.Location = New Point(129, 101)
                mFrm_Language.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled; KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_reptrack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the day-based layout of mode 1 with today's dates, empty codes and an opportunity
    ''' threshold of 0.
    ''' </summary>
    Private Sub ClearText()
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mCodebegin
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        TxtYear.Visible = False
        TxtOpportunities.Visible = False
        TxtOpportunities.Value = 0
        Dim mthmonth As Integer
        Dim mthyear As Integer = 0
        mthmonth = Month(Date.Now)
        ' Year is kept in Buddhist Era. A system year above 2500 is taken as already BE; otherwise
        ' 543 is added, e.g. 2024 becomes 2567.
        If Year(Date.Now) > 2500 Then
            mthyear = Year(Date.Now)
        Else
            mthyear = Year(Date.Now) + 543
        End If
        TxtYear.Text = mthyear
        TxtCode1.Location = New Point(566, 80)
        TxtCode2.Location = New Point(566, 107)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        BtnSeek1.Location = New Point(734, 79)
        BtnSeek2.Location = New Point(734, 105)
        ComboMonth.Visible = False
        ' The two month lists are offset by one: in March (month 3), ComboMonth gets index 2 and
        ' ComboBoxMonth gets index 3. PrintData reads ComboBoxMonth's text either as "ALL" or as a
        ' month number.
        ComboMonth.SelectedIndex = mthmonth - 1
        ComboBoxMonth.SelectedIndex = mthmonth
        ComboBoxMonth.Visible = False
        ' Focus goes to RadioButton1 and then to TxtCode1, so the code box is the one left
        ' focused.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()

    End Sub

    ''' <summary>
    ''' The lookup dialog returns its choice through the shared myFormParameterStrA; a blank value
    ''' leaves TxtCode1 unchanged.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        Dim mySeekpersoncode As New Frm_seekpersoncode()
        mySeekpersoncode.Location = New Point(129, 101)
        mySeekpersoncode.ShowDialog(Me)
        mySeekpersoncode.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCode1.Text = myFormParameterStrA
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    ''' <summary>
    ''' "P" shows the report for printing and any other value opens the designer; each path first
    ''' checks its own permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mTitle As String
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim myFilename, myTablename As String
        Dim mySQL As String = ""
        Dim myReport As Stimulsoft.Report.StiReport
        myReport = New Stimulsoft.Report.StiReport()
        ' This default report file is kept only if none of the four radio buttons is checked.
        myFilename = myReportPath & "\Rep_argroup.mrt" 'group file path
        mTitle = ""
        Try


            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mChkyear As Integer = 0
            ' Converts the BE year back to a Gregorian year for SQL, e.g. 2567 becomes 2024; a
            ' value of 2500 or less is used as typed. A non-numeric year throws and lands in the
            ' Catch.
            If CInt(TxtYear.Text) > 2500 Then
                mChkyear = CInt(TxtYear.Text) - 543
            Else
                mChkyear = TxtYear.Text
            End If
            Dim mCode1Mark As String = "@Code1"
            Dim mCode2Mark As String = "@Code2"
            ' As in CleckPermission, OleDb uses "?" for both codes. The SQL always names Code1
            ' before Code2, matching the order the parameters are added later.
            If myDatabasetype = 0 Then
                mCode1Mark = "?"
                mCode2Mark = "?"
            End If
            
            ' Mode 1 lists track rows whose Trackday falls in the date range.
            If RadioButton1.Checked = True Then
                myFilename = myReportPath & "\Rep_trackbyday.mrt"
                mySQL = "Select * From View_track "
                mySQL += " Where Trackday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' Code filter: with both codes it takes a Between range; with only one code it
                ' takes an exact match on that code; with neither it adds no filter.
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mySQL += " And Usercode Between " & mCode1Mark & " And " & mCode2Mark & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mySQL += " And Usercode =" & mCode2Mark & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mySQL += " And Usercode=" & mCode1Mark & " "
                End If
                mySQL += " Order By Item,Trackday,Refdoc "
                myTablename = "View_track"

                mTitle = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mCodebegin & " : " & TxtCode1.Text & " " & mCodeend & " : " & TxtCode2.Text

            End If

            ' Mode 2 summarises closed-out tracks (Trackstatus 'Y') per user for one month and
            ' year: count of documents, summed Oppvalue and average Opportunities, counting only
            ' rows above the entered threshold.
            If RadioButton2.Checked = True Then
                myFilename = myReportPath & "\Rep_trackbyopportunities.mrt"
                mySQL = "Select Usercode,Username,Count(Refdoc) As Refdocs,Sum(Oppvalue) As Oppvalues, AVG(Opportunities) As Opportunitiess  "
                mySQL += "  From Trackhead "
                ' The month is parsed from the first two characters of ComboMonth's text, so an
                ' item beginning "03" gives 3.
                mySQL += " Where Month(Lastday)=" & CInt(Mid(ComboMonth.Text, 1, 2)) & " And Year(Lastday)=" & mChkyear & " "
                mySQL += " And Opportunities >" & TxtOpportunities.Value & " "
                mySQL += " And Trackstatus='Y' "
                mySQL += " Group by Usercode,Username Order By Usercode"
                myTablename = "Trackhead"
                mTitle = mYearmsg & " : " & TxtYear.Text & " " & mMonthmsg & " : " & ComboMonth.Text & " " & mOpportunities & " : " & TxtOpportunities.Value & " %"

            End If

            ' Mode 3 counts documents and sums Oppvalue per user and track code for a year, with
            ' an optional month and the same code filter as mode 1.
            If RadioButton3.Checked = True Then
                myFilename = myReportPath & "\Rep_trackbyusercode.mrt"
                mySQL = "Select Usercode,Username,Trackcode,Trackdes,Count(Refdoc) As Refdocs,Sum(Oppvalue) As Oppvalues  "
                mySQL += "  From Trackhead "
                mySQL += " Where Year(Lastday) =" & mChkyear & " "
                ' "ALL" drops the month condition; any other text must convert to a month number.
                If Trim(ComboBoxMonth.Text) <> "ALL" Then
                    mySQL += " And Month(Lastday) =" & CInt(ComboBoxMonth.Text) & " "
                End If
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mySQL += " And Usercode Between " & mCode1Mark & " And " & mCode2Mark & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mySQL += " And Usercode =" & mCode2Mark & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mySQL += " And Usercode=" & mCode1Mark & " "
                End If
                mySQL += " Group by Usercode,Username,Trackcode,Trackdes Order By Usercode,Trackcode"
                myTablename = "Trackhead"
                mTitle = mMonthmsg & " : " & ComboBoxMonth.Text & " " & mYearmsg & " : " & TxtYear.Text & " " & _
                    mCodebegin & " : " & TxtCode1.Text & " " & mCodeend & " : " & TxtCode2.Text
            End If


            ' Mode 4 filters on Nextday within the date range but sorts by Lastday, and keeps only
            ' rows with Trackstatus 'Y'.
            If RadioButton4.Checked = True Then
                myFilename = myReportPath & "\Rep_trackbylastday.mrt"
                mySQL = "Select * From View_track "
                mySQL += " Where Nextday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mySQL += " And Usercode Between " & mCode1Mark & " And " & mCode2Mark & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mySQL += " And Usercode =" & mCode2Mark & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mySQL += " And Usercode=" & mCode1Mark & " "
                End If
                mySQL += " And Trackstatus='Y' "
                mySQL += " Order By Lastday,Refdoc "
                myTablename = "View_track"
                mTitle = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & _
                    mCodebegin & " : " & TxtCode1.Text & " " & mCodeend & " : " & TxtCode2.Text
            End If
            ' The adapter is built for the same provider as the connection; its command carries
            ' the finished SQL.
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New OleDb.OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case Is = 1
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            ' Parameters are added only for non-empty codes, so their number matches the markers
            ' placed in the SQL; mode 2 has no code markers and takes none.
            If RadioButton1.Checked Or RadioButton3.Checked Or RadioButton4.Checked Then
                If TxtCode1.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue(mCode1Mark, TxtCode1.Text)
                If TxtCode2.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue(mCode2Mark, TxtCode2.Text)
            End If

            Dim myDs As New DataSet
            ' The DataSet table is filled under myTablename, the name the data carries when
            ' registered with the report.
            myAdapter.Fill(myDs, myTablename)
            ' An empty result shows the not-found message and returns without loading the report;
            ' Finally still restores the cursor and closes the connection.
            If myDs.Tables(myTablename).Rows.Count = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' The script language is set before Load and Compile so the report's VB script
            ' compiles. Compile runs before the Item values are set, and the three values fill the
            ' company name, the printing user and the filter summary built in mTitle.
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            myReport.Load(myFilename)
            myReport.Compile()
            'SET Value Object
            myReport.Item("Companyname") = myCompanyName
            myReport.Item("Printname") = myUserName
            myReport.Item("ShowCondition") = mTitle
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Each radio handler clears both codes and rearranges the same shared controls, so a value
    ''' typed for one mode never carries into another.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mCodebegin
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        TxtYear.Visible = False
        TxtOpportunities.Visible = False

        TxtCode1.Location = New Point(566, 80)
        TxtCode2.Location = New Point(566, 107)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        BtnSeek1.Location = New Point(734, 79)
        BtnSeek2.Location = New Point(734, 105)

        ComboBoxMonth.Visible = False
        ComboMonth.Visible = False
        
    End Sub

    ''' <summary>
    ''' Mode 2 hides the code and date inputs. It uses Label1 to Label3 for year, month and
    ''' opportunity threshold, moving TxtYear, ComboMonth and TxtOpportunities into those rows.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Text = mYearmsg
        Label2.Text = mMonthmsg
        Label3.Text = mOpportunities
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYear.Visible = True
        TxtOpportunities.Visible = True
        TxtYear.Location = New Point(566, 29)
        TxtOpportunities.Location = New Point(566, 80)
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        
        ComboBoxMonth.Visible = False
        ComboMonth.Visible = True
        ComboMonth.Location = New Point(566, 55)
        
    End Sub

    ''' <summary>
    ''' Mode 3 puts the month list in the first row and moves the code boxes and seek buttons up one
    ''' row. TxtYear is made visible here but not moved.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Text = mMonthmsg
        Label2.Text = mCodebegin
        Label3.Text = mCodeend
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYear.Visible = True
        TxtOpportunities.Visible = False
        TxtCode1.Location = New Point(566, 55)
        TxtCode2.Location = New Point(566, 80)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        BtnSeek1.Location = New Point(734, 54)
        BtnSeek2.Location = New Point(734, 79)

        ComboBoxMonth.Visible = True
        ComboMonth.Visible = False
        ComboBoxMonth.Location = New Point(566, 29)
        
    End Sub

    ''' <summary>
    ''' Mode 4 uses the same layout as mode 1; only the SQL in PrintData differs.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Text = mDatebegin
        Label2.Text = mDateend
        Label3.Text = mCodebegin

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYear.Visible = False
        TxtOpportunities.Visible = False
        TxtCode1.Location = New Point(566, 80)
        TxtCode2.Location = New Point(566, 107)
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        BtnSeek1.Location = New Point(734, 79)
        BtnSeek2.Location = New Point(734, 105)

        ComboMonth.Visible = False
        ComboBoxMonth.Visible = False
        
    End Sub

    ''' <summary>
    ''' Same lookup as BtnSeek1, filling the end code; a blank return leaves TxtCode2 unchanged.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        Dim mySeekpersoncode As New Frm_seekpersoncode()
        mySeekpersoncode.Location = New Point(129, 101)
        mySeekpersoncode.ShowDialog(Me)
        mySeekpersoncode.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCode2.Text = myFormParameterStrA
        End If
    End Sub
End Class
