' Implements a search dialog over call-center records. The user picks one of eleven search modes
' with the radio buttons, enters text or picks a combo value, and sets a date range. SeekData then
' builds a parameterised SELECT for the provider chosen by myDatabasetype and binds the result to
' the grid. Captions and the error prefix start with built-in defaults and are replaced from a
' per-form language file at load. ClearText resets the inputs and calls ShowCombo to refill the
' province and department lists. Double-clicking a row hands its Docno back through the shared
' myFormParameterStrA and closes the form.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports MySql.Data.MySqlClient


Public Class Frm_seekcallcenter

    ''' <summary>
    ''' Prefix placed before the exception message in every error box that SeekData and ShowCombo
    ''' show; an MSG line with code ERR in the language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Captions that Label1 shows for each search mode, one per radio button from RadioButton1
    ''' (this one) to RadioButton11 (mDocno). Each keeps its default until SetLanguage meets the
    ''' matching MSG code: ARN, TYD, PRO, TEL, PRB, EXP, NCT, CTC, DPM, MDC or DOC.
    ''' </summary>
    Dim mArname As String = "ชื่อลูกค้า"
    Dim mTypedata As String = "รหัสชนิดข้อมูล"
    Dim mProvice As String = "จังหวัด"
    Dim mTel As String = "เบอร์โทรศัพท์"
    Dim mProblem As String = "รหัสปัญหา"
    Dim mExpress As String = "ความเร่งด่วน"
    Dim mNamecontact As String = "ชื่อผู้ติดต่อ"
    Dim mContactcode As String = "รหัสการติดต่อ"
    Dim mDeparment As String = "แผนกที่รับผิดชอบ"
    Dim mMediacode As String = "รหัสสื่อ"
    Dim mDocno As String = "เลขที่เอกสาร"

    Dim mParamValues As New List(Of String)

    Private Sub Frm_seekcallcenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControl)

        ' Runs before ClearText so that the caption ClearText puts in Label1 is the translated
        ' mArname rather than the default.
        Call SetLanguage()

        ClearText()

        ' Clearing the shared result slot means a caller reading myFormParameterStrA after this
        ' dialog closes gets an empty string unless a row was double-clicked.
        myFormParameterStrA = ""

        ' When mySeekauto is "Y" the search runs at once with the defaults ClearText set: name
        ' mode, empty text (pattern "%%") and today as both the begin and end date.
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder. Each line is comma-separated:
    ''' Fields(0) is a tag choosing which shared helper applies the line, and for MSG lines
    ''' Fields(1) chooses which caption field ShowLangMSG overwrites. If the file is absent, every
    ''' default stays and the combos are not cleared.
    ''' </summary>
    Sub SetLanguage()
        Dim StrFile As String
        StrFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If Not File.Exists(StrFile) Then Exit Sub

        Dim SR As StreamReader
        Dim LineOfText As String
        Dim strtring As String
        Dim Fields() As String

        ' All three combos are emptied before the file is read, so whatever items they hold
        ' afterward come only from code that runs after this point.
        ComboArprovince.Items.Clear()
        ComboContactdepartment.Items.Clear()
        ComboUrgent.Items.Clear()

        SR = File.OpenText(StrFile)
        Try

            LineOfText = SR.ReadLine
            Do Until LineOfText Is Nothing
                ' The split happens at every comma, so no field can contain a comma itself; MSG
                ' lines must have at least two fields because Fields(1) is read.
                Fields = Split(LineOfText, ",")
                strtring = Trim$(Fields(0))

                ' Tags are compared exactly after trimming, and several tags route to the same
                ' helper; a line whose tag matches none of the checks is skipped.
                If strtring = "LAB" Or strtring = "BTN" Or strtring = "CKB" Or strtring = "TOT" Or strtring = "GRB" Or strtring = "TAB" Then

                    Call ShowLangText(Me, TabControl, ToolTip, Fields)

                End If

                If strtring = "RBT" Then

                    Call ShowLangRadio(Me, TabControl, Fields)

                End If

                If strtring = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, Fields)
                End If

                If strtring = "FRM" Then

                    Call ShowLangForm(Me, Fields)

                End If

                If strtring = "TST" Or strtring = "TSP" Then
                    Call ShowLangToolStrip(Me, Fields)
                End If

                If strtring = "GRD" Then
                    Call ShowLangGrid(Me, GridView, Fields)
                End If

                ' Each MSG code overwrites one caption field; if a code appears twice, the later
                ' line wins.
                If strtring = "MSG" Then
                    If Fields(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "ARN" Then
                        mArname = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "TYD" Then
                        mTypedata = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "PRO" Then
                        mProvice = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "TEL" Then
                        mTel = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "PRB" Then
                        mProblem = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "EXP" Then
                        mExpress = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "NCT" Then
                        mNamecontact = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "CTC" Then
                        mContactcode = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "DPM" Then
                        mDeparment = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "MDC" Then
                        mMediacode = ShowLangMSG(Fields(1), Fields)
                    End If
                    If Fields(1) = "DOC" Then
                        mDocno = ShowLangMSG(Fields(1), Fields)
                    End If

                End If
                ' Reading stops at end of file (ReadLine returns Nothing, which Trim$ turns into
                ' an empty string) or at the first blank or whitespace-only line, so lines after a
                ' blank line are never applied.
                LineOfText = SR.ReadLine
                If Trim$(LineOfText).Length = 0 Then
                    Exit Do
                End If
            Loop

            ' Closes on the normal path; the Finally block below still disposes the reader if a
            ' helper throws partway through the file.
            SR.Close()

        Finally
            If SR IsNot Nothing Then

                DirectCast(SR, IDisposable).Dispose()

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Enter and Down move focus forward by sending Tab, Up sends Shift+Tab, F4
    ''' clears, F7 searches, F9 closes and Ctrl+L opens the language editor.
    ''' </summary>
    Private Sub Frm_seekcallcenter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor is not offered when myVersion is "SS"; otherwise this form's
            ' name is passed through myFormParameterStrA before the editor opens modally.
            If myVersion <> "SS" Then

                myFormParameterStrA = Me.Name
                Dim mLanguage As New Frm_language
                With mLanguage
                    .Location = New Point(129, 101)
                End With

                mLanguage.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the carriage-return character of an Enter press; KeyDown has already handled that
    ''' key by sending Tab.
    ''' </summary>
    Private Sub Frm_seekcallcenter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Function AddParam(ByVal value As String) As String
        mParamValues.Add(value)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & (mParamValues.Count - 1).ToString
    End Function

    ''' <summary>
    ''' Builds one query for the checked radio button, runs it and binds the grid. Admin users
    ''' (myUserLevel "A") search all of Callcenterhead. Other users search View_callcenterpolicy,
    ''' limited to rows whose Personcode is their own code or whose Policylevel is '1', and grouped
    ''' on the seven listed columns so a document matched by several view rows appears once. Every
    ''' mode filters with LIKE '%value%' and an inclusive Days range.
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

        Dim StrSql As String = ""

        ' Must be cleared first: AddParam numbers each marker from the list's count, so leftovers
        ' from an earlier search would shift the numbering and the OleDb order.
        mParamValues.Clear()

        If RadioButton1.Checked = True Then
            If myUserLevel = "A" Then
                ' Example: TxtSeek "Som" stores "%Som%" and, for SqlClient, yields "Arname Like
                ' @p0". An empty box stores "%%", which matches every non-null name.
                StrSql = "Select * From Callcenterhead Where Arname Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                ' The date bounds are spliced in as the text SeekDate returns rather than as
                ' parameters, so mParamValues holds only the LIKE values and the user code.
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                ' The user code is added before the search pattern, so in these branches @p0 is
                ' myUserCode and @p1 is the pattern.
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Arname Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton2.Checked = True Then
            If myUserLevel = "A" Then
                StrSql = "Select * From Callcenterhead Where  Arsectorcode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Arsectorcode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton3.Checked = True Then
            If myUserLevel = "A" Then
                ' Province mode, like department mode below, takes its value from the combo text
                ' instead of TxtSeek.
                StrSql = "Select * From Callcenterhead Where Arprovince Like " & AddParam("%" & ComboArprovince.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Arprovince Like " & AddParam("%" & ComboArprovince.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton4.Checked = True Then
            If myUserLevel = "A" Then
                ' One search text is bound three times, for phone, mobile and fax. The three tests
                ' are OR-ed inside parentheses so the date condition applies to all of them. In
                ' the non-admin branch this gives four parameters: @p0 is the user code and @p1 to
                ' @p3 are the pattern.
                StrSql = "Select * From Callcenterhead Where (Artel Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " Or Armobile Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " Or Arfax Like " & AddParam("%" & TxtSeek.Text & "%") & " )"
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And (Artel Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " Or Armobile Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " Or Arfax Like " & AddParam("%" & TxtSeek.Text & "%") & " )"
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton5.Checked = True Then
            If myUserLevel = "A" Then
                StrSql = "Select * From Callcenterhead Where Problemcode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Problemcode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton6.Checked = True Then
            If myUserLevel = "A" Then
                ' Mid(..., 1, 1) keeps only the first character of the combo text, so an item
                ' starting with "2" searches Urgent Like "%2%"; an empty combo text gives "%%".
                StrSql = "Select * From Callcenterhead Where Urgent  Like " & AddParam("%" & Mid(ComboUrgent.Text, 1, 1) & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Urgent Like " & AddParam("%" & Mid(ComboUrgent.Text, 1, 1) & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton7.Checked = True Then
            If myUserLevel = "A" Then
                StrSql = "Select * From Callcenterhead Where Arcontactname Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Arcontactname Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton8.Checked = True Then
            If myUserLevel = "A" Then
                StrSql = "Select * From Callcenterhead Where Contactcode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno"
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Contactcode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton9.Checked = True Then
            If myUserLevel = "A" Then
                StrSql = "Select * From Callcenterhead Where Contactdepartment Like " & AddParam("%" & ComboContactdepartment.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno "
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Contactdepartment Like " & AddParam("%" & ComboContactdepartment.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton10.Checked = True Then
            If myUserLevel = "A" Then
                StrSql = "Select * From Callcenterhead Where Mediacode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno "
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Mediacode Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        If RadioButton11.Checked = True Then
            If myUserLevel = "A" Then
                StrSql = "Select * From Callcenterhead Where Docno Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Order By Docno "
            Else
                StrSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile From View_callcenterpolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                StrSql = StrSql + " And Docno Like " & AddParam("%" & TxtSeek.Text & "%") & " "
                StrSql = StrSql + " And Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                StrSql = StrSql + " Group By Docno,Days,Arcode,Arname,Arprovince,Artel,Armobile Order By Docno"
            End If
        End If

        Try

            With myConn
                ' A connection's ConnectionString can only be changed while the connection is
                ' closed, hence the close first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Declared as Object so that, with Option Strict Off, the Parameters.AddWithValue call
            ' below binds late to whichever provider's command was created.
            Dim mSelectCmd As Object = Nothing

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    mSelectCmd = New OleDbCommand(StrSql, myConn)
                    myAdapter.SelectCommand = mSelectCmd
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    mSelectCmd = New SqlClient.SqlCommand(StrSql, myConn)
                    myAdapter.SelectCommand = mSelectCmd
                Case 2
                    myAdapter = New MySqlDataAdapter
                    mSelectCmd = New MySqlCommand(StrSql, myConn)
                    myAdapter.SelectCommand = mSelectCmd
            End Select

            ' Stays Nothing only when myDatabasetype is outside 0 to 2.
            If mSelectCmd IsNot Nothing Then
                For i As Integer = 0 To mParamValues.Count - 1
                    ' Names follow AddParam's "@p" & index scheme. OleDb matches its "?" markers
                    ' by position, so the names go unused there and the order alone matters.
                    mSelectCmd.Parameters.AddWithValue("@p" & i, mParamValues(i))
                Next
            End If

            Dim myDat As New DataSet

            ' The result table is named "Callcenterhead" whether the table or the view was
            ' queried, and the grid binds to it by that name.
            myAdapter.Fill(myDat, "Callcenterhead")

            GridControl.DataSource = myDat.Tables("Callcenterhead")

            myConn.Close()

        Catch ex As Exception
            ' On failure the grid keeps its previous data and the message is shown after
            ' mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the search to name mode with empty text and today for both dates, hides the combos
    ''' and reloads the province and department lists. Setting RadioButton1 raises its
    ''' CheckedChanged only if it was not already checked, so visibility and the caption are also
    ''' set here directly.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True

        TxtSeek.Visible = True
        TxtSeek.Text = ""
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        ComboArprovince.Text = ""
        ComboContactdepartment.Text = ""
        ' Setting index 0 requires ComboUrgent to hold at least one item by now; SetLanguage
        ' empties it during load.
        ComboUrgent.SelectedIndex = 0

        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False


        Label1.Text = mArname
        TxtSeek.Focus()

        ShowCombo()
    End Sub

    ''' <summary>
    ''' Fills the province and department combos from the Province and Department tables, reading
    ''' the column of the same name from each. Both reads share one connection and one command, and
    ''' the first reader is closed before the second ExecuteReader because a connection without
    ''' multiple active result sets allows only one open reader.
    ''' </summary>
    Private Sub ShowCombo()

        Dim mlng As Integer
        Dim strSql As String = ""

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
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mlng = 0
            ' The list is cleared just before reloading, so repeated calls, which ClearText and
            ' the mode handlers make, do not duplicate entries.
            ComboArprovince.Items.Clear()
            strSql = "Select * From Province "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                mySqldr = .ExecuteReader

            End With
            Do While mySqldr.Read

                mlng = mlng + 1
                ' Items are added as the raw column values; the combo's text later becomes the
                ' LIKE value in SeekData.
                ComboArprovince.Items.Add(mySqldr.Item("Province"))
            Loop

            mySqldr.Close()

            mlng = 0
            ComboContactdepartment.Items.Clear()
            strSql = "Select * From Department "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                mySqldr = .ExecuteReader

            End With
            Do While mySqldr.Read

                mlng = mlng + 1
                ComboContactdepartment.Items.Add(mySqldr.Item("Department"))
            Loop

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
    ''' Returns the focused row's Docno through myFormParameterStrA and closes. Every query selects
    ''' Docno, so the column exists. Any exception while reading the cell is swallowed, leaving the
    ''' form open and the shared value unchanged.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno").ToString
            Me.Close()
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Each mode handler runs both when its button becomes checked and when it becomes unchecked,
    ''' because it does not test Checked. It shows TxtSeek or the mode's combo and sets Label1 to
    ''' that mode's caption.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mArname
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mTypedata
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' Province mode hides the text box, shows the province combo and reloads both database-backed
    ''' lists through ShowCombo whenever this button changes state.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = False
        Label1.Text = mProvice
        ComboArprovince.Visible = True
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
        ShowCombo()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mTel
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mProblem
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' Urgency mode shows ComboUrgent, whose items ShowCombo does not reload; SeekData uses only
    ''' the first character of its text.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        TxtSeek.Visible = False
        Label1.Text = mExpress
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = True
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mNamecontact
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mContactcode
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' Department mode shows the department combo and, like province mode, calls ShowCombo, which
    ''' reloads the province list as well.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        TxtSeek.Visible = False
        Label1.Text = mDeparment
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = True
        ComboUrgent.Visible = False
        ShowCombo()
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mMediacode
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' Document-number mode matches Docno by partial text, like the other free-text modes.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        TxtSeek.Visible = True
        Label1.Text = mDocno
        ComboArprovince.Visible = False
        ComboContactdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

End Class
