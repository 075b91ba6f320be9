' Searches tracking records. The user picks one of eleven search modes with radio buttons and
' fills in the inputs that mode shows; SeekData then builds a parameterized SELECT over Trackhead
' or View_track and binds the rows to the main grid. Clicking a row loads its Trackdetail lines
' through ShowDetail, and double-clicking writes its Refdoc to myFormParameterStrA and closes the
' form, which is how a caller receives the choice. SqlParam collects values into mParams while the
' SQL text is built, and AddSqlParams attaches them afterwards, so mParams is cleared before each
' query. myConn, myAdapter, myCmd and mySqldr are replaced on every query with objects for the
' provider in myDatabasetype.
Imports System.IO
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Public Class Frm_seektrack

    ''' <summary>
    ''' Default message texts. SetLanguage replaces each one with the MSG line whose key is ERR,
    ''' DTB, DTE, PRO or STA, in that order of fields. mErrorMsg prefixes every error shown, and the
    ''' others become the captions of Label2 and Label3.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mDatebegin As String = "ตั้งแต่วันที่"
    Dim mDateeng As String = "ถึงวันที่"
    Dim mProvinc As String = "จังหวัด"
    Dim mStatuscontact As String = "สถานะการติดตาม"

    ''' <summary>
    ''' Values for the query being built, kept in placeholder order. SqlParam fills the list,
    ''' AddSqlParams reads it, and SeekData and ShowDetail both use it, each clearing it first.
    ''' </summary>
    Private mParams As New List(Of Object)

    Private Sub Frm_seektrack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The language file is applied before ClearText, so the captions ClearText copies into
        ' Label2 and Label3 are already the loaded ones.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()

        ClearText()

        ' The shared result slot is emptied so the caller sees "" unless a row is double-clicked.
        ' When mySeekauto is "Y", the search runs at once with the defaults ClearText set: Nextday
        ' mode, today to today.
        myFormParameterStrA = ""

        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub


    '----------------------------------------------------------------------------
    '--- set  Language 
    '----------------------------------------------------------------------------
    Public Sub SetLanguage()

        Dim mFile As String
        Dim mBuffer As String
        Dim mItem As String
        Dim mtext() As String

        ' The language file is at <startup folder>\Language\<form name>.ns. When it is absent, the
        ' designer texts and the defaults above stay.
        mFile = Application.StartupPath & "\" & "Language" & "\" & Me.Name & ".ns"

        If Not File.Exists(mFile) = True Then
            Exit Sub
        End If

        ' The combo items are cleared only when the file exists, before any of its lines are read.
        ComboArprovince.Items.Clear()
        ComboBoxTrackstatus.Items.Clear()
        ComboTrackstatus.Items.Clear()


        Using sr As StreamReader = File.OpenText(mFile)

            mBuffer = sr.ReadLine

            ' Each line is split on commas, with a kind code in the first field, and the whole
            ' field array goes to the matching helper. Reading stops at end of file or at the
            ' first blank line, because Trim of Nothing gives an empty string; lines after a blank
            ' line are ignored.
            Do While (Not mBuffer Is Nothing)

                mtext = Split(mBuffer, ",")
                mItem = Trim(mtext(0))

                ' Several kind codes share ShowLangText. GRD lines go to the main grid view and
                ' GRDD lines to the detail grid view.
                If mItem = "LAB" _
                    Or mItem = "BTN" _
                    Or mItem = "CKB" _
                    Or mItem = "TOT" _
                    Or mItem = "GRB" _
                    Or mItem = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mtext)
                End If

                If mItem = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mtext)
                End If
                If mItem = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mtext)
                End If

                If mItem = "FRM" Then
                    Call ShowLangForm(Me, mtext)
                End If
                If mItem = "TST" Or mItem = "TSP" Then
                    Call ShowLangToolStrip(Me, mtext)
                End If
                If mItem = "GRD" Then
                    Call ShowLangGrid(Me, GridView, mtext)
                End If
                If mItem = "GRDD" Then
                    Call ShowLangGrid(Me, GridViewDetail, mtext)
                End If

                ' MSG lines need at least a second field, the key; the helper's result overwrites
                ' the matching default text.
                If mItem = "MSG" Then
                    If mtext(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mtext(1), mtext)
                    End If
                    If mtext(1) = "DTB" Then
                        mDatebegin = ShowLangMSG(mtext(1), mtext)
                    End If
                    If mtext(1) = "DTE" Then
                        mDateeng = ShowLangMSG(mtext(1), mtext)
                    End If
                    If mtext(1) = "PRO" Then
                        mProvinc = ShowLangMSG(mtext(1), mtext)
                    End If
                    If mtext(1) = "STA" Then
                        mStatuscontact = ShowLangMSG(mtext(1), mtext)
                    End If
                End If

                mBuffer = sr.ReadLine
                If Trim(mBuffer).Length = 0 Then Exit Do
            Loop

            sr.Close()

        End Using

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. F4 resets, F7
    ''' searches and F9 closes. Ctrl+L opens the language editor unless myVersion is "SS".
    ''' </summary>
    Private Sub Frm_seektrack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim myFrmlanguage As Frm_language

        If e.KeyCode = Keys.Return Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If

        If e.KeyCode = Keys.F9 Then
            Close()
        End If

        If (e.Control = True And e.KeyCode = Keys.L) Then
            If myVersion <> "SS" Then
                ' The form name reaches the language editor through the same shared slot that
                ' carries the selected Refdoc.
                myFormParameterStrA = Me.Name
                myFrmlanguage = New Frm_language
                myFrmlanguage.Location = New Point(129, 101)
                myFrmlanguage.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_seektrack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already become a Tab in KeyDown; marking the character handled stops it from
        ' being processed again as a key press.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click

        ' The previously selected row may be missing from the new result, so the user caption and
        ' the detail grid are cleared. ShowDetail("BLANK") looks up Refdoc "BLANK", which leaves
        ' the detail grid empty unless a document with that name exists.
        LabelUser.Text = ""
        SeekData()
        ShowDetail("BLANK")

    End Sub

    '----------------------------------------------------------------------------
    '-- Query parameters
    '----------------------------------------------------------------------------
    Private Function SqlParam(ByVal mValue As Object) As String

        ' Records the value and returns its placeholder. OleDb (type 0) gets "?", since its
        ' parameters match by position; other providers get "@p" plus the new count. Example:
        ' after mParams.Clear the first call returns "@p1" and the second "@p2", matching the
        ' names AddSqlParams gives later.
        mParams.Add(mValue)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & mParams.Count

    End Function

    Private Sub AddSqlParams(ByVal mCommand As System.Data.Common.DbCommand)

        For i As Integer = 0 To mParams.Count - 1
            Dim mParam As System.Data.Common.DbParameter = mCommand.CreateParameter()
            mParam.ParameterName = "@p" & (i + 1)
            mParam.Value = mParams(i)
            mCommand.Parameters.Add(mParam)
        Next

    End Sub

    '----------------------------------------------------------------------------
    '-- Seek Data
    '----------------------------------------------------------------------------
    Private Sub SeekData()


        ' Builds a SELECT from the checked radio button and binds the rows to GridControl. Most
        ' modes follow one pattern: a mode filter, then a status filter on the first character of
        ' ComboBoxTrackstatus, plus Usercode = myUserCode when CheckBoxAll is unchecked. If no
        ' button is checked, myWhere stays empty and the Catch reports the failure.
        Dim myTable As DataSet
        Dim myWhere As String = ""
        Dim ErrMsg As Exception

        ' Type 0 is OleDb, 1 is SQL Server and 2 is MySQL; the same mapping picks the adapter
        ' below. Any other value leaves myConn as it was.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        ' Drops values from the previous query so placeholder numbers restart at @p1.
        mParams.Clear()

        If RadioButton1.Checked = True Then  'Refday

            ' The dates go into the text through SeekDate, not SqlParam, so they take no parameter
            ' slot. Between includes both end dates.
            myWhere = "Select * From Trackhead Where Refday Between " & SeekDate(TxtBeginday.DateTime) & " "
            myWhere = myWhere & " And " & SeekDate(TxtEndday.DateTime) & " "

            ' Unchecked returns only myUserCode's rows with the chosen status; checked returns any
            ' user's rows with that status. Example on SQL Server, unchecked: "Usercode=@p1 And
            ' Trackstatus=@p2", because the dates used no parameters.
            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If

        If RadioButton2.Checked = True Then  'User

            ' The search text is bound twice, so it takes two parameters. Example on SQL Server
            ' with CheckBoxAll unchecked: @p1 and @p2 hold "%text%", @p3 the user code and @p4 the
            ' status character. An empty TxtSeek gives "%%", which matches any non-null value.
            myWhere = "Select * From Trackhead Where " & _
                       " (Usercode Like " & SqlParam("%" & TxtSeek.Text & "%") & " Or " & _
                        "Username Like " & SqlParam("%" & TxtSeek.Text & "%") & ") "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If
        If RadioButton3.Checked = True Then  'arname
            myWhere = "Select * From Trackhead Where Arname Like " & SqlParam("%" & TxtSeek.Text & "%") & " "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If

        If RadioButton4.Checked Then        'province
            ' The filter uses the combo's text, so a typed value not in the list still works as a
            ' substring match.
            myWhere = "Select * From Trackhead Where Arprovince Like " & SqlParam("%" & ComboArprovince.Text & "%") & " "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If

        If RadioButton5.Checked = True Then  'tel / mobile / fax
            ' One search text is matched against telephone, mobile and fax. The parentheses keep
            ' the Or group apart from the And filters appended after it.
            myWhere = "Select * From Trackhead Where (Artel Like " & SqlParam("%" & TxtSeek.Text & "%") & " "
            myWhere = myWhere & " Or Armobile Like " & SqlParam("%" & TxtSeek.Text & "%") & " "
            myWhere = myWhere & " Or Arfax Like " & SqlParam("%" & TxtSeek.Text & "%") & ") "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If
        If RadioButton6.Checked = True Then  'track Des
            myWhere = "Select * From Trackhead Where (Trackcode Like " & SqlParam("%" & TxtSeek.Text & "%") & _
                                             " Or Trackdes Like " & SqlParam("%" & TxtSeek.Text & "%") & " ) "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If
        If RadioButton7.Checked = True Then  'track Status

            ' Status mode reads ComboTrackstatus instead of ComboBoxTrackstatus and adds no second
            ' status filter.
            myWhere = "Select * From Trackhead Where Trackstatus  =" & SqlParam(Mid(ComboTrackstatus.Text, 1, 1)) & " "

            If CheckBoxAll.Checked = True Then
                ' Opportunities is written into the text as a number, not through SqlParam, so it
                ' does not shift parameter numbering; 0 means no Opportunities filter. Example: a
                ' value of 3 adds "Opportunities > 3", and with CheckBoxAll unchecked it is
                ' followed by Usercode=@p2 on SQL Server.
                If TxtOpportunities.Value > 0 Then
                    myWhere = myWhere & " And  Opportunities > " & TxtOpportunities.Value & " "
                End If
            Else
                If TxtOpportunities.Value > 0 Then
                    myWhere = myWhere & " And  Opportunities > " & TxtOpportunities.Value & ""
                End If
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " "

            End If
            myWhere = myWhere & " Order By Refdoc"

        End If
        If RadioButton8.Checked = True Then  'Contactcode
            myWhere = "Select * From Trackhead Where (Contactcode Like " & SqlParam("%" & TxtSeek.Text & "%") & _
                              " Or Contactdes Like " & SqlParam("%" & TxtSeek.Text & "%") & " ) "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If
        If RadioButton9.Checked Then        'refdoc 
            ' Refdoc is matched as a substring, so a partial document number can return several
            ' rows.
            myWhere = "Select * From Trackhead Where Refdoc Like " & SqlParam("%" & TxtSeek.Text & "%") & " "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc "

        End If

        If RadioButton10.Checked = True Then  'Nextday

            ' The Nextday and Trackday modes read View_track instead of Trackhead, but their rows
            ' still go into the DataSet table named "Trackhead".
            myWhere = "Select * From View_track Where Nextday Between " & SeekDate(TxtBeginday.DateTime) & " "
            myWhere = myWhere & " And " & SeekDate(TxtEndday.DateTime) & " "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                  "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            myWhere = myWhere & " Order By Refdoc"

        End If

        If RadioButton11.Checked = True Then  'Trackday

            myWhere = "Select * From View_track Where Trackday Between " & SeekDate(TxtBeginday.DateTime) & " "
            myWhere = myWhere & " And " & SeekDate(TxtEndday.DateTime) & " "

            If CheckBoxAll.Checked = False Then
                myWhere = myWhere & " And Usercode=" & SqlParam(myUserCode) & " " & _
                                    "And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "

            Else
                myWhere = myWhere & " And Trackstatus=" & SqlParam(Mid(ComboBoxTrackstatus.Text, 1, 1)) & " "
            End If
            ' Trackday results are ordered by Usercode; every other mode orders by Refdoc.
            myWhere = myWhere & " Order By Usercode"

        End If

        '--- search data 

        Try

            With myConn
                ' The connection is closed first if it is open, then reopened with the shared
                ' connection string.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(myWhere, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myWhere, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(myWhere, myConn)
            End Select
            ' Parameters go onto the select command after it is built for the provider; Fill then
            ' runs it.
            AddSqlParams(myAdapter.SelectCommand)

            myTable = New DataSet
            myAdapter.Fill(myTable, "Trackhead")
            ' The grid binds to the table by the name Fill gave it. The connection is closed on
            ' both the success path and the error path.
            GridControl.DataSource = myTable.Tables("Trackhead")
            myConn.Close()

        Catch ErrMsg

            ' Errors, including an empty query, are shown with the loaded prefix, and the grid
            ' keeps its previous data.
            MessageBox.Show(mErrorMsg & ErrMsg.Message, "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to its start state: Nextday mode with today as both dates, empty search text
    ''' and province, the first entry of both status combos, Opportunities 0 and an empty detail
    ''' grid. Both status combos need at least one item, or SelectedIndex = 0 throws. The province
    ''' list is then reloaded from the database.
    ''' </summary>
    Private Sub ClearText()

        LabelUser.Text = ""
        ' Setting the button can fire RadioButton10_CheckedChanged. The lines below set the same
        ' layout directly, so it holds even when the button was already checked and no event
        ' fires.
        RadioButton10.Checked = True

        TxtSeek.Visible = False

        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        Label2.Text = mDatebegin
        Label3.Text = mDateeng
        Label2.Visible = True
        Label3.Visible = True

        TxtSeek.Text = ""

        ComboArprovince.Text = ""
        ComboArprovince.Visible = False

        ComboTrackstatus.SelectedIndex = 0
        ComboTrackstatus.Visible = False

        ComboBoxTrackstatus.SelectedIndex = 0

        TxtOpportunities.Value = 0
        Label5.Visible = False


        ShowDetail("BLANK")

        TxtSeek.Focus()
        ShowCombo()

    End Sub

    ''' <summary>
    ''' Fills ComboArprovince with the Province column of every row in the Province table, using the
    ''' shared command and data reader. ClearText and the province-mode handler both call it, so the
    ''' list is refreshed each time.
    ''' </summary>
    Private Sub ShowCombo()

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myTable As DataSet
        Dim SqlStr As String = ""
        Dim ErrMsg As Exception

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '------------------------------------------------------------------------
            SqlStr = "Select * From Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' The list is cleared only after the query succeeds, so on an error the old items
            ' stay.
            ComboArprovince.Items.Clear()

            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    ComboArprovince.Items.Add(mySqldr.Item("Province"))
                End While
            End If

            mySqldr.Close()
            myConn.Close()
            '---------------------------------------------------------------


        Catch ErrMsg
            MessageBox.Show(mErrorMsg & ErrMsg.Message, "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Returns the focused row's Refdoc to the caller through myFormParameterStrA and closes the
    ''' form. Any exception here is swallowed and the form stays open.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick

        Try
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Refdoc")
            Close()
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Date-range layout for Refday: both date pickers reset to today under the begin and end
    ''' captions, with the status combo shown. The radio handlers don't test Checked, so each also
    ''' runs when its button is cleared.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        TxtSeek.Visible = False

        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Text = mDatebegin
        Label3.Text = mDateeng
        Label2.Visible = True
        Label3.Visible = True

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True

        TxtOpportunities.Visible = False
        Label5.Visible = False


    End Sub


    ''' <summary>
    ''' Text-search layout: only TxtSeek and the status filter are shown. The hidden dates keep
    ''' their values because this handler doesn't reset them.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        TxtSeek.Visible = True

        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        Label2.Visible = False
        Label3.Visible = False

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True

        TxtOpportunities.Visible = False
        Label5.Visible = False


    End Sub

    ''' <summary>
    ''' Same text-search layout as RadioButton2.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

        TxtSeek.Visible = True

        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        Label2.Visible = False
        Label3.Visible = False

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True

        TxtOpportunities.Visible = False
        Label5.Visible = False


    End Sub

    ''' <summary>
    ''' Province layout: Label2 shows the province caption above ComboArprovince and Label3 is
    ''' hidden. The province list reloads from the database each time this button is checked or
    ''' cleared.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

        TxtSeek.Visible = False

        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Text = mProvinc
        Label2.Visible = True
        Label3.Visible = False

        ComboArprovince.Text = ""
        ComboArprovince.Visible = True

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True

        TxtOpportunities.Visible = False
        Label5.Visible = False

        ShowCombo()

    End Sub

    ''' <summary>
    ''' Text-search layout as for RadioButton2; this one also resets the hidden dates to today.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged


        TxtSeek.Visible = True

        TxtBeginday.Visible = False
        TxtEndday.Visible = False


        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Visible = False
        Label3.Visible = False

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True

        TxtOpportunities.Visible = False
        Label5.Visible = False


    End Sub

    ''' <summary>
    ''' Text-search layout for code or description, with the hidden dates reset to today.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged


        TxtSeek.Visible = True

        TxtBeginday.Visible = False
        TxtEndday.Visible = False


        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Visible = False
        Label3.Visible = False

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True
        TxtOpportunities.Visible = False
        Label5.Visible = False
    End Sub

    ''' <summary>
    ''' Status layout: the general status combo and Label4 are hidden, while ComboTrackstatus (under
    ''' the status caption in Label2), the Opportunities field and Label5 are shown. This matches
    ''' SeekData's separate branch for this mode.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        TxtSeek.Visible = False

        TxtBeginday.Visible = False
        TxtEndday.Visible = False


        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Text = mStatuscontact
        Label2.Visible = True
        Label3.Visible = False

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = True
        Label4.Visible = False
        ComboBoxTrackstatus.Visible = False
        TxtOpportunities.Visible = True
        Label5.Visible = True


    End Sub

    ''' <summary>
    ''' Text-search layout for contact code or description, with the hidden dates reset to today.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        TxtSeek.Visible = True

        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Visible = False
        Label3.Visible = False

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True

        TxtOpportunities.Visible = False
        Label5.Visible = False

    End Sub

    ''' <summary>
    ''' Text-search layout for Refdoc, with the hidden dates reset to today.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        TxtSeek.Visible = True

        TxtBeginday.Visible = False
        TxtEndday.Visible = False


        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Visible = False
        Label3.Visible = False

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True

        TxtOpportunities.Visible = False
        Label5.Visible = False

    End Sub

    ''' <summary>
    ''' Nextday layout, the same date-range layout as RadioButton1; ClearText selects this mode.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged

        TxtSeek.Visible = False

        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Text = mDatebegin
        Label3.Text = mDateeng

        Label2.Visible = True
        Label3.Visible = True

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True
        TxtOpportunities.Visible = False
        Label5.Visible = False

    End Sub


    '----------------------------------------------------------------------------
    '-- Show db 
    '----------------------------------------------------------------------------
    Private Sub ShowDetail(ByVal mRefdoc As String)

        ' Loads the Trackdetail lines of one Refdoc into the detail grid, ordered by Item, with
        ' the Refdoc bound as the only parameter. mParams is shared with SeekData, so it is
        ' cleared before SqlParam is called.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim myTable As DataSet
        Dim SqlStr As String = ""
        Dim ErrMsg As Exception

        mParams.Clear()
        SqlStr = "Select * From Trackdetail  Where Refdoc = " & SqlParam(mRefdoc)
        SqlStr = SqlStr & " Order By Item"
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(SqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(SqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(SqlStr, myConn)
            End Select
            AddSqlParams(myAdapter.SelectCommand)

            myTable = New DataSet
            myAdapter.Fill(myTable, "Trackdetail")
            GridControldetail.DataSource = myTable.Tables("Trackdetail")
            myConn.Close()

        Catch ErrMsg
            MessageBox.Show(mErrorMsg & ErrMsg.Message, "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click


        ' Runs only when the grid has rows and the focused row has a non-blank Refdoc; otherwise
        ' the previous details stay shown.
        If GridView.RowCount > 0 Then


            If Trim(GridView.GetFocusedRowCellValue("Refdoc")).Length > 0 Then


                ' The user code and name are shown as "code : name" before that row's detail lines
                ' are loaded.
                LabelUser.Text = GridView.GetFocusedRowCellValue("Usercode") & " : " & GridView.GetFocusedRowCellValue("Username")

                ShowDetail(GridView.GetFocusedRowCellValue("Refdoc"))


            End If


        End If

    End Sub

    ''' <summary>
    ''' Trackday layout, identical to RadioButton10; only SeekData's query tells the two modes
    ''' apart.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged

        TxtSeek.Visible = False

        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        Label2.Text = mDatebegin
        Label3.Text = mDateeng

        Label2.Visible = True
        Label3.Visible = True

        ComboArprovince.Visible = False

        ComboTrackstatus.Visible = False
        Label4.Visible = True
        ComboBoxTrackstatus.Visible = True
        TxtOpportunities.Visible = False
        Label5.Visible = False

    End Sub
End Class
