' Provides a search dialog over appointment records. The user picks one of nine criteria with
' radio buttons, types text or picks from a combo, and sets a date range; the matching rows are
' then shown in a grid. On load, the captions are translated from a language file and the inputs
' are reset, and when mySeekauto is "Y" a search runs at once. SeekData builds one SQL string from
' the checked criterion, the user level and the dates, then fills the grid through the shared
' connection, adapter, command and reader globals chosen by myDatabasetype. Double-clicking a row
' stores its Docno in myFormParameterStrA and closes the form, which is how the chosen document
' reaches the caller.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Public Class Frm_seekarappoint
    ''' <summary>
    ''' Prefix placed before the exception message in every error box on this form; a MSG line with
    ''' code ERR in the language file replaces it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Default caption texts for Label1, one per search criterion. The radio handlers and ClearText
    ''' copy the matching one into Label1, and SetLanguage can replace each from a MSG line whose
    ''' second field is ARN, TDT, PRV, TEL, DOC, HED, LEV, STA or PLA.
    ''' </summary>
    Private mArname As String = "ชื่อลูกค้า"
    Private mTypedata As String = "รหัสชนิดข้อมูล"
    Private mProvice As String = "จังหวัด"
    Private mTel As String = "เบอร์โทรศัพท์"
    Private mDocno As String = "เลขที่เอกสาร"
    Private mHeadapp As String = "หัวข้อการนัดหมาย"
    Private mLevel As String = "ระดับการนัด"
    Private mStatus As String = "สถานะ"
    Private mPlant As String = "สถานที่"


    ''' <summary>
    ''' Order matters here: the language file is applied before ClearText so that Label1 receives
    ''' the translated caption, and ClearText also loads the province list before any search can
    ''' run.
    ''' </summary>
    Private Sub Frm_seekarappoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, Me.TabControl, Me.GridControl)
        Call SetLanguage()

        Call ClearText()
        ' Outside Thai, the level combo gets the plain items 1 to 3. SeekData uses only the first
        ' character of the combo text, so picking "2" searches Appointlevel Like '%2%'.
        If Not myLanguage = "TH" Then
            ComboAppointlevel.Items.Clear()
            ComboAppointlevel.Items.Add("1")
            ComboAppointlevel.Items.Add("2")
            ComboAppointlevel.Items.Add("3")
        End If

        ' Cleared so that a Docno left over from an earlier dialog is not read by the caller when
        ' this form closes without a row being chosen.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder line by line, splits each line
    ''' on commas and dispatches on the trimmed first field to the shared ShowLang helpers. MSG
    ''' lines instead overwrite this form's caption and error fields. A missing file leaves every
    ''' default text in place.
    ''' </summary>
    Public Sub SetLanguage()

        ' อ่านข้อมูลภาษาจากไฟล์ Language/Frm..vb.ns

        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If Not IO.File.Exists(mFileName) Then Exit Sub


        Dim aryLang() As String
        Dim sr As StreamReader = IO.File.OpenText(mFileName)
        Try
            Dim strLine As String = sr.ReadLine()
            Do While Not strLine Is Nothing
                aryLang = Split(strLine, ",")
                ' The first field is a tag that selects the kind of control to update; lines with
                ' any other tag are skipped without error.
                Select Case Trim(aryLang(0))
                    ' ฟอร์ม Label, Button , Tab
                    Case "LAB", "BTN", "CKB", "TOT", "GRB", "TAB"
                        ShowLangText(Me, TabControl, ToolTip, aryLang)

                        ' RadioButton
                    Case "RBT"
                        ShowLangRadio(Me, TabControl, aryLang)

                        ' ComboBox
                    Case "CMB"
                        ShowLangCombo(Me, TabControl, aryLang)

                        ' ฟอร์ม Text
                    Case "FRM"
                        ShowLangForm(Me, aryLang)

                        ' ToolStrip
                    Case "TST", "TSP"
                        ShowLangToolStrip(Me, aryLang)

                        ' Grid
                    Case "GRD"
                        ShowLangGrid(Me, Me.GridView, aryLang)

                        ' MSGBOX
                    Case "MSG"
                        ' For MSG lines the second field names which stored text to replace, and
                        ' ShowLangMSG returns the new text to keep.
                        If aryLang(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "ARN" Then
                            mArname = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "TDT" Then
                            mTypedata = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "PRV" Then
                            mProvice = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "TEL" Then
                            mTel = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "DOC" Then
                            mDocno = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "HED" Then
                            mHeadapp = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "LEV" Then
                            mLevel = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "STA" Then
                            mStatus = ShowLangMSG(aryLang(1), aryLang)
                        End If

                        If aryLang(1) = "PLA" Then
                            mPlant = ShowLangMSG(aryLang(1), aryLang)
                        End If

                End Select
                ' Trim turns the Nothing returned at end of file into an empty string, so this one
                ' test ends the loop both at end of file and at the first blank line; any lines
                ' after a blank line are never read.
                strLine = sr.ReadLine()
                If Trim(strLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            sr.Close()
        Finally
            ' The reader is disposed even when a helper throws part way through, so the file
            ' handle is released either way.
            If Not sr Is Nothing Then
                DirectCast(sr, IDisposable).Dispose()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the whole form: Enter and Down move focus forward with Tab, Up moves
    ''' back with Shift+Tab, F4 resets the inputs, F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seekarappoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter was already turned into a Tab in KeyDown; marking the key character handled keeps it
    ''' from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_seekarappoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()

    End Sub

    ''' <summary>
    ''' Makes text usable inside a single-quoted SQL literal by doubling each quote, so it's becomes
    ''' it''s. For database type 2 (MySQL) backslashes are doubled too, so a\b becomes a\\b, because
    ''' MySQL reads a backslash as an escape. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        If value Is Nothing Then Return ""
        value = value.Replace("'", "''")
        If myDatabasetype = 2 Then value = value.Replace("\", "\\")
        Return value
    End Function

    ''' <summary>
    ''' Builds the search SQL for the checked radio button and fills the grid. Level A users read
    ''' every column of Arappointhead. Others read seven columns of View_arappointpolicy, limited to
    ''' rows where Personcode is the current user or Policylevel is '1', and the Group By over all
    ''' seven columns merges duplicate rows into one. Every branch also filters on Usercode and on
    ''' Days between the two date pickers, inclusive at both ends.
    ''' </summary>
    Private Sub SeekData()


        ' A fresh connection of the matching provider replaces the shared myConn; ShowCombo does
        ' the same before its own query.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        ' Stays empty if no radio button is checked, in which case Fill fails and the error box
        ' appears. The If blocks are independent, so if more than one button were checked the last
        ' one would decide the query.
        Dim strExec As String = ""

        ' Text criteria use Like '%text%', a substring test. An empty search box gives '%%', which
        ' matches every non-null value, so the search then returns all of the user's rows in the
        ' date range.
        If RadioButton1.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where Arname Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec += " Order By Docno"
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Arname Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton2.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where  Arsectorcode Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno"
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Arsectorcode Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        ' The province criterion reads the combo text rather than TxtSeek, which is hidden while
        ' this button is checked; typed text that is not in the list is still searched.
        If RadioButton3.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
                strExec = strExec & " And " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec += " And Arprovince Like '%" + SqlEscape(ComboArprovince.Text) + "%' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno"
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " "
                strExec = strExec & " And " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec += " And Arprovince Like '%" + SqlEscape(ComboArprovince.Text) + "%' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If
        ' The phone criterion matches the text against Artel, Armobile or Arfax. The parentheses
        ' keep the Or group separate from the Usercode and date conditions that follow.
        If RadioButton4.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where (Artel Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " Or Armobile Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " Or Arfax Like '%" + SqlEscape(TxtSeek.Text) + "%' )"
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno"
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And (Artel Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec = strExec & " Or Armobile Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec = strExec & " Or Arfax Like '%" + SqlEscape(TxtSeek.Text) + "%' )"
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If
        If RadioButton5.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where Subject Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno"
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Subject Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If
        ' Level and status use only the first character of the combo text, so the search key is a
        ' single character matched anywhere in the column.
        If RadioButton6.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where Appointlevel Like '%" + SqlEscape(Mid(ComboAppointlevel.Text, 1, 1)) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno"
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Appointlevel Like '%" + SqlEscape(Mid(ComboAppointlevel.Text, 1, 1)) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If
        If RadioButton7.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where Appointstatus Like '%" + SqlEscape(Mid(ComboAppointstatus.Text, 1, 1)) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno "
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Appointstatus Like '%" + SqlEscape(Mid(ComboAppointstatus.Text, 1, 1)) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton8.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where Location Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno"
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Location Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If
        If RadioButton9.Checked = True Then
            If myUserLevel = "A" Then
                strExec = "Select * From Arappointhead Where Docno Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Order By Docno "
            Else
                strExec = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_arappointpolicy Where (Personcode='" + SqlEscape(myUserCode) + "' Or  Policylevel='1' )"
                strExec = strExec & " And Docno Like '%" + SqlEscape(TxtSeek.Text) + "%' "
                strExec += " And Usercode='" + SqlEscape(myUserCode) + "' "
                strExec = strExec & " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And  " & SeekDate(TxtEndday.DateTime) & " "
                strExec += " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        ' Any open state left on myConn is closed before it reconnects with the shared connection
        ' string.
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The adapter and command are created for the same provider as myConn, since each
            ' adapter type only accepts its own command and connection types.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strExec, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strExec, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(strExec, myConn)
            End Select
            ' Each search makes a new DataSet and rebinds the grid, so earlier results are
            ' replaced rather than merged.
            Dim objDs As New DataSet
            myAdapter.Fill(objDs, "Arappointhead")
            Me.GridControl.DataSource = objDs.Tables("Arappointhead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the dialog to the default name search: criterion 1, today for both dates, empty
    ''' inputs, first item in both combos and only the text box visible. Both combos must already
    ''' hold at least one item, because setting SelectedIndex to 0 on an empty list throws. Ends by
    ''' reloading the province list.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        TxtSeek.Visible = True
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label1.Text = mArname
        TxtSeek.Text = ""
        ComboArprovince.Text = ""
        ComboAppointlevel.SelectedIndex = 0
        ComboAppointstatus.SelectedIndex = 0
        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = False
        TxtSeek.Focus()
        Call ShowCombo()

    End Sub
    ''' <summary>
    ''' Loads the Province column of the Province table into the province combo through the shared
    ''' myCmd and mySqldr. The items are cleared first, so repeated calls from ClearText and
    ''' RadioButton3 do not pile up duplicates. Failures are reported in a message box.
    ''' </summary>
    Private Sub ShowCombo()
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

        Dim strExec As String = ""
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strExec = "Select * From Province "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strExec
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    i = i + 1
                    ComboArprovince.Items.Add(mySqldr.Item("Province"))
                End While
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the focused row's Docno to the caller through myFormParameterStrA and closes. If no
    ''' value comes back, ToString on Nothing throws, and the empty Catch keeps the form open with
    ''' the parameter unchanged.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno").ToString
            Me.Close()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Each radio handler shows the input that its criterion reads in SeekData and sets Label1 to
    ''' that criterion's caption. None of them test Checked, so each also runs when its button loses
    ''' the selection.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mArname

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = False

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mTypedata

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = False
    End Sub

    ''' <summary>
    ''' The province search swaps the text box for the province combo, clears any old province and
    ''' reloads the list from the database each time this button changes state.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = False
        Label1.Text = mProvice
        ComboArprovince.Text = ""
        ComboArprovince.Visible = True

        ComboAppointlevel.Visible = False
        ShowCombo()
        ComboAppointstatus.Visible = False
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mTel

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = False
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mHeadapp

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = False
    End Sub

    ''' <summary>
    ''' The level and status searches show their own combo and reset it to the first item, so a
    ''' search always has a first character to use.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        TxtSeek.Visible = False
        Label1.Text = mLevel

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = True
        ComboAppointstatus.Visible = False
        ComboAppointlevel.SelectedIndex = 0
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        TxtSeek.Visible = False
        Label1.Text = mStatus

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = True
        ComboAppointstatus.SelectedIndex = 0
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mPlant

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = False
    End Sub

    ''' <summary>
    ''' The document-number search matches TxtSeek anywhere inside Docno, the same column the grid
    ''' hands back on double-click.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mDocno

        ComboArprovince.Visible = False
        ComboAppointlevel.Visible = False
        ComboAppointstatus.Visible = False
    End Sub

End Class
