' Searches call-center records whose Arcode is empty and shows the details of the one clicked.
' SeekData builds one LIKE query over the ticked fields from the search text and binds the result
' to the main grid. The query's source depends on the user level, and an optional date range can
' narrow it. Clicking a row runs GridView_Click_1, which fills the contact, urgency and user
' labels and the detail grid. Both methods use the shared connection, command and adapter, whose
' types are chosen by myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL). SetLanguage runs at load and
' can replace grid captions and the message texts those methods show.
Imports DevExpress.XtraGrid.Columns
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class Frm_seeknonarcode
    ''' <summary>
    ''' Prefix placed before the exception message in the warnings of SeekData and GridView_Click_1;
    ''' an MSG line with ERR in SetLanguage may replace it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Texts shown in LabelUrgent for urgency codes 1, 2 and 3 by the row click; MSG lines with
    ''' VRU, URG and NUR may replace them.
    ''' </summary>
    Dim mVeryUrgent As String = "ด่วนมาก"
    Dim mUrgent As String = "ด่วน"
    Dim mNoUrgent As String = "ไม่เร่งด่วน"

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder, one comma-separated entry per
    ''' line, and the first field is a tag that picks the helper applying the entry. When the file
    ''' is absent, the built-in texts stay.
    ''' </summary>
    Public Sub SetLanguage()
        Dim mFileString As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFileString) Then
            Exit Sub
        End If
        Dim instr As String
        Dim oneChar As String
        Dim parts() As String
        Using inStream As System.IO.StreamReader = System.IO.File.OpenText(mFileString)
            instr = inStream.ReadLine
            Do Until instr Is Nothing
                parts = Split(instr, ",")
                oneChar = Trim(parts(0))
                If oneChar = "LAB" Or oneChar = "BTN" Or oneChar = "CKB" _
                       Or oneChar = "TOT" Or oneChar = "GRB" Or oneChar = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, parts)
                End If
                If oneChar = "RBT" Then
                    ShowLangRadio(Me, TabControl, parts)
                End If
                If oneChar = "CMB" Then
                    ShowLangCombo(Me, TabControl, parts)
                End If
                If oneChar = "FRM" Then
                    ShowLangForm(Me, parts)
                End If
                If oneChar = "TST" Or oneChar = "TSP" Then
                    ShowLangToolStrip(Me, parts)
                End If
                ' GRD entries go to the search grid, GRDD entries to the detail grid.
                If oneChar = "GRD" Then
                    ShowLangGrid(Me, GridView, parts)
                End If
                If oneChar = "GRDD" Then
                    ShowLangGrid(Me, GridViewDetail, parts)
                End If
                ' MSG lines must carry a second field, which selects which of the four message
                ' fields receives the text.
                If oneChar = "MSG" Then
                    If parts(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(parts(1), parts)
                    End If
                    If parts(1) = "VRU" Then
                        mVeryUrgent = ShowLangMSG(parts(1), parts)
                    End If
                    If parts(1) = "URG" Then
                        mUrgent = ShowLangMSG(parts(1), parts)
                    End If
                    If parts(1) = "NUR" Then
                        mNoUrgent = ShowLangMSG(parts(1), parts)
                    End If
                End If
                instr = inStream.ReadLine
                ' Reading stops at end of file or at the first blank line, because Trim of Nothing
                ' yields an empty string; entries after a blank line are never applied.
                If Trim(instr).Length = 0 Then Exit Do
            Loop
            inStream.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward like Tab and Up moves back with Shift+Tab, so the form can
    ''' be filled from the keyboard; F4, F7 and F9 do the same as Clear, Seek and Exit.
    ''' </summary>
    Private Sub Frm_seeknonarcode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then ' Clear
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then ' Seek
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then ' Exit
            Me.Close()
        ElseIf e.KeyCode = Keys.L AndAlso e.Control Then
            ' Ctrl+L opens the language editor except in the SS version, and the form's name is
            ' handed to it through myFormParameterStrA.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim MyFrmLanguage As New Frm_language
            MyFrmLanguage.Location = New Point(129, 101)
            MyFrmLanguage.ShowDialog()
        End If
    End Sub
    Private Sub Frm_seeknonarcode_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown already turned Enter into Tab, so the carriage return character is marked
        ' handled and not processed again.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Restores the default search: all six field boxes ticked, the date range off with both dates
    ''' set to today, and the search text and the three detail labels emptied. The grids keep their
    ''' data.
    ''' </summary>
    Private Sub ClearText()
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True

        CheckBox4.Checked = True
        CheckBox5.Checked = True
        CheckBox6.Checked = True
        CheckBox7.Checked = False
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        TxtSeek.Text = ""
        LabelContact.Text = ""
        LabelUser.Text = ""
        LabelUrgent.Text = ""

    End Sub


    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Escapes text for use inside a quoted SQL literal. Single quotes are doubled, so O'Neil
    ''' becomes O''Neil, and for MySQL backslashes are doubled too, so a\b becomes a\\b. Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Function QuoteSqlText(ByVal mText As String) As String
        If mText Is Nothing Then Return ""
        If myDatabasetype = 2 Then mText = Replace(mText, "\", "\\")
        Return Replace(mText, "'", "''")
    End Function

    ''' <summary>
    ''' Each call opens a new connection of the configured type, runs two queries on it and closes
    ''' it, whether the search succeeds or fails.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mySelect As String = ""
        ' Unticked fields keep the placeholder XXBLANKXX, so their LIKE term matches only values
        ' containing that text. Ticked fields get the escaped search text, and an empty text gives
        ' LIKE '%%'.
        Dim criteriafullname As String = "XXBLANKXX"
        Dim criteriaaddress As String = "XXBLANKXX"
        Dim criteriaprovince As String = "XXBLANKXX"
        Dim criteriatel As String = "XXBLANKXX"
        Dim criteriamobile As String = "XXBLANKXX"
        Dim criteriafax As String = "XXBLANKXX"

        ' Turn on selective criteria
        If CheckBox1.Checked Then
            criteriafullname = QuoteSqlText(TxtSeek.Text)
        End If

        If CheckBox2.Checked Then
            criteriaaddress = QuoteSqlText(TxtSeek.Text)
        End If
        If CheckBox3.Checked Then
            criteriaprovince = QuoteSqlText(TxtSeek.Text)
        End If
        If CheckBox4.Checked Then
            criteriatel = QuoteSqlText(TxtSeek.Text)
        End If
        If CheckBox5.Checked Then
            criteriamobile = QuoteSqlText(TxtSeek.Text)
        End If
        If CheckBox6.Checked Then
            criteriafax = QuoteSqlText(TxtSeek.Text)
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn

                .Open()
            End With

            ' Check Empty Table
            mySelect = "Select * From Callcenterhead Where Docno='XXBLANKXX' "
            ' The first query asks for a Docno equal to the placeholder, so it normally returns
            ' the table's columns and no rows. Binding it empties the grid before the real search,
            ' and the grid stays empty if the search below fails.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySelect, myConn)

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySelect, myConn)

                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)

            End Select
            Dim tableexd As DataSet = New DataSet
            myAdapter.Fill(tableexd, "Callcenterhead")

            GridControl.DataSource = tableexd.Tables("Callcenterhead")

            ' Level A users search Callcenterhead directly. Every other level searches
            ' View_callcenterpolicy, limited to rows whose Personcode is the current user or whose
            ' Policylevel is 1. Every branch returns only records with an empty Arcode, ordered by
            ' Days, Docno and Arname.
            If myUserLevel = "A" Then
                ' With CheckBox7 unticked no date limit applies; when it is ticked, Days must lie
                ' between the two picker dates inclusive, as written by SeekDate.
                If Not CheckBox7.Checked Then
                    mySelect = "Select * From Callcenterhead Where ("
                    mySelect += " Arname Like '%" & criteriafullname & "%' "
                    mySelect += " Or Araddr1 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Araddr2 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Artel Like '%" & criteriatel & "%' "
                    mySelect += " Or Armobile Like '%" & criteriamobile & "%' "
                    mySelect += " Or Arfax Like '%" & criteriafax & "%' "
                    mySelect += " Or Arprovince Like '%" & criteriaprovince & "%') "
                    mySelect += " And Arcode=''"
                    mySelect += " Order By Days,Docno,Arname"

                Else
                    mySelect = "Select * From Callcenterhead Where ("
                    mySelect += " Arname Like '%" & criteriafullname & "%' "
                    mySelect += " Or Araddr1 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Araddr2 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Artel Like '%" & criteriatel & "%' "
                    mySelect += " Or Armobile Like '%" & criteriamobile & "%' "
                    mySelect += " Or Arfax Like '%" & criteriafax & "%' "
                    mySelect += " Or Arprovince Like '%" & criteriaprovince & "%') "
                    mySelect += " And Arcode='' And "
                    mySelect += " Days Between " & SeekDate(TxtBeginday.DateTime) & " "
                    mySelect += " And " & SeekDate(TxtEndday.DateTime) & " "
                    mySelect += " Order By Days,Docno,Arname"
                End If
            Else
                If Not CheckBox7.Checked Then
                    mySelect = "Select Docno,Days,Arname,Arprovince,Artel, Arfax, Armobile,Arsectorcode,Arsectordes"
                    mySelect += " From View_callcenterpolicy Where (Personcode='" & QuoteSqlText(myUserCode) & "' Or  Policylevel='1' )"
                    mySelect += " And ("
                    mySelect += " Arname Like '%" & criteriafullname & "%' "
                    mySelect += " Or Araddr1 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Araddr2 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Artel Like '%" & criteriatel & "%' "
                    mySelect += " Or Armobile Like '%" & criteriamobile & "%' "
                    mySelect += " Or Arfax Like '%" & criteriafax & "%' "
                    mySelect += " Or Arprovince Like '%" & criteriaprovince & "%')  And Arcode=''"
                    ' Group By over the nine selected columns returns each distinct combination
                    ' once, so a document that matches several view rows with the same values
                    ' appears only once.
                    mySelect += " Group By Docno,Days,Arname,Arprovince,Artel, Arfax, Armobile,Arsectorcode,Arsectordes "
                    mySelect += " Order by Days,Docno,Arname "

                Else
                    mySelect = "Select Docno,Days,Arname,Arprovince,Artel, Arfax, Armobile,Arsectorcode,Arsectordes"
                    mySelect += " From View_callcenterpolicy Where (Personcode='" & QuoteSqlText(myUserCode) & "' Or  Policylevel='1' )"
                    mySelect += " And ("
                    mySelect += " Arname Like '%" & criteriafullname & "%' "
                    mySelect += " Or Araddr1 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Araddr2 Like '%" & criteriaaddress & "%' "
                    mySelect += " Or Artel Like '%" & criteriatel & "%' "
                    mySelect += " Or Armobile Like '%" & criteriamobile & "%' "
                    mySelect += " Or Arfax Like '%" & criteriafax & "%' "
                    mySelect += " Or Arprovince Like '%" & criteriaprovince & "%')  And Arcode='' And "
                    mySelect += " Days Between " & SeekDate(TxtBeginday.DateTime) & " "
                    mySelect += " And " & SeekDate(TxtEndday.DateTime) & " "
                    mySelect += " Group By Docno,Days,Arname,Arprovince,Artel, Arfax, Armobile,Arsectorcode,Arsectordes "
                    mySelect += " Order by Days,Docno,Arname "

                End If

            End If


            ' The adapter is rebuilt for the second query, and the result table is named
            ' Callcenterhead even when the rows come from the view.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySelect, myConn)

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySelect, myConn)

                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)

            End Select
            Dim table As DataSet = New DataSet
            myAdapter.Fill(table, "Callcenterhead")

            GridControl.DataSource = table.Tables("Callcenterhead")
            myConn.Close()

        Catch ex As Exception
            ' The warning shows the possibly translated prefix followed by the exception text, and
            ' the connection is closed here too.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The language file is prepared and applied first. ClearText would blank TxtSeek, so the text
    ''' present at load is saved and put back afterwards.
    ''' </summary>
    Private Sub Frm_seeknonarcode_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        Dim mySeekText As String = TxtSeek.Text
        ClearText()
        TxtSeek.Text = mySeekText
        myFormParameterStrA = ""

        ' With automatic search on, the search runs with the handed-on text. With all field
        ' boxes ticked, an empty text lists every unlinked record the user may see.
        If mySeekauto = "Y" Then Call SeekData()

        ' With non-empty text the dates are reset to today, the search runs again (a second time
        ' when automatic search is on) and the detail labels are emptied. Empty text only restores
        ' the defaults.
        If Trim(TxtSeek.Text).Length = 0 Then
            ClearText()
        Else
            TxtBeginday.DateTime = Now.Date
            TxtEndday.DateTime = Now.Date
            SeekData()
            LabelContact.Text = ""
            LabelUser.Text = ""
            LabelUrgent.Text = ""

        End If


    End Sub

    ''' <summary>
    ''' Shows details for the focused row. Its header comes from View_callcenter by Docno, its lines
    ''' come from Callcenterdetail in Callitem order into the detail grid, and the owner's code and
    ''' name come from Personcode. Nothing happens when the grid has no rows.
    ''' </summary>
    Private Sub GridView_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles GridView.Click
        Dim mySelect As String
        Dim mySqlOleDbdr As OleDbDataReader
        Dim mySqlSqldr As SqlDataReader
        Dim mySqlMySqldr As MySqlDataReader

        If GridView.RowCount = 0 Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim Docno As String
        Dim Personcode As String

        mySelect = ""
        Dim tbl As New DataSet
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Docno is taken from the row that has focus when the click is handled.
            Docno = GridView.GetFocusedRowCellValue("Docno")
            mySelect = "Select * From View_callcenter Where Docno='" & QuoteSqlText(Docno) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySelect
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching header row is read, and HasRows tells whether any row exists
            ' at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                LabelContact.Text = mySqldr.Item("Contactcode") & " - " & mySqldr.Item("Contactdes")
                ' Urgent codes 1, 2 and 3 map to the three urgency texts loaded by SetLanguage.
                If mySqldr.Item("Urgent") = "1" Then LabelUrgent.Text = mVeryUrgent
                If mySqldr.Item("Urgent") = "2" Then LabelUrgent.Text = mUrgent
                If mySqldr.Item("Urgent") = "3" Then LabelUrgent.Text = mNoUrgent
                Personcode = mySqldr.Item("Usercode")
                ' The reader is closed before the adapter runs on the same connection, because
                ' SqlClient and MySQL connections normally allow one open reader at a time.
                mySqldr.Close()


                mySelect = "Select * From Callcenterdetail  Where Docno='" & QuoteSqlText(Docno) & "' Order By Callitem"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySelect, myConn)

                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySelect, myConn)

                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)
                End Select
                Dim tableD As DataSet = New DataSet
                myAdapter.Fill(tableD, "Callcenterdetail")
                GridControlDetail.DataSource = tableD.Tables("Callcenterdetail")

                mySelect = "Select * From Personcode Where Personcode='" & QuoteSqlText(Personcode) & "' "
                mySqldr.Close()

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelect
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' When no person row matches, LabelUser is emptied.
                If mySqldr.HasRows = True Then
                    LabelUser.Text = mySqldr.Item("Personcode") & " - " & mySqldr.Item("Personname")
                Else
                    LabelUser.Text = ""
                End If

            Else
                ' When the Docno has no header in View_callcenter, the three labels are emptied,
                ' while the detail grid keeps whatever lines it showed before.
                LabelContact.Text = ""
                LabelUrgent.Text = ""
                LabelUser.Text = ""

            End If
            ' This closes the reader in both branches before the connection is closed.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
