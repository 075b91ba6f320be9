' Implements a lookup dialog for customer records in table Arcode and their contacts in Arcontact
' and related views, searching both with one text box across whichever fields are ticked. SeekData
' builds parameterised LIKE queries through AddParam and AddParams, which share the pending list
' mParams, and binds the results to the two grids. Clicking a row in either grid loads its
' counterpart by Arcode. Double-clicking a row writes its Arcode to the shared myFormParameterStrA
' and closes the form, which is how a caller gets the chosen code back. Connection, adapter,
' database type and user details live in shared module-level variables.
Imports System.Data
Imports System.IO
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Public Class Frm_seekarcode
    ''' <summary>
    ''' Prefix for every error message box. SetLanguage replaces it when the language file has a MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Values waiting to be bound to the next query, in placeholder order. AddParam fills it and
    ''' AddParams drains it, so each query's AddParam calls must be followed by AddParams before
    ''' another query starts.
    ''' </summary>
    Private mParams As New List(Of String)
    '=======================================================================LOAD

    Private Sub Frm_seekarcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Builds the language file for this form and its grid before SetLanguage reads it, so
        ' labels are translated before the form is shown.
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        Call ClearText()
        ' Reset so that a caller reading myFormParameterStrA after the form closes sees an empty
        ' string unless a row was double-clicked.
        myFormParameterStrA = ""
        ' When mySeekauto is "Y" the search runs at once. After ClearText every field and both
        ' grids are ticked and the text is empty, so each pattern becomes "%%".
        If mySeekauto = "Y" Then Call SeekData()
    End Sub
    '                                                                                                                                          SET LANGUAGE """"""""""""""""""""""""""""""""""""" """""""

    Public Sub SetLanguage()
        Dim mFileName As String
        Dim oReader As StreamReader
        Dim mLineString As String
        Dim mSegmant() As String
        Dim mInstruction As String

        ' The file lives under Language beside the executable and is named after the form. When it
        ' is absent the form keeps its designer texts.
        mFileName = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        If Not File.Exists(mFileName) Then
            Exit Sub
        End If

        oReader = File.OpenText(mFileName)
        Try
            mLineString = oReader.ReadLine
            Do Until mLineString Is Nothing
                ' Each line is comma-separated. The first field is an instruction code that picks
                ' which helper receives the whole segment array.
                mSegmant = Split(mLineString, ",")
                mInstruction = Trim(mSegmant(0))
                If mInstruction = "LAB" _
                   Or mInstruction = "BTN" _
                   Or mInstruction = "CKB" _
                   Or mInstruction = "TOT" _
                   Or mInstruction = "GRB" _
                   Or mInstruction = "TAB" Then
                    ' Plain text controls, tooltips, group boxes and tabs share one helper. Radio
                    ' buttons, combos, the form caption, tool strip items and the two grids each
                    ' have their own.
                    Call ShowLangText(Me, TabControl, ToolTip, mSegmant)
                End If

                If mInstruction = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mSegmant)
                End If

                If mInstruction = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mSegmant)
                End If

                If mInstruction = "FRM" Then
                    Call ShowLangForm(Me, mSegmant)
                End If

                If mInstruction = "TST" Or mInstruction = "TSP" Then
                    Call ShowLangToolStrip(Me, mSegmant)
                End If

                If mInstruction = "GRD" Then
                    ' GRD lines go to the main grid view and GRDC lines to the contact grid view.
                    Call ShowLangGrid(Me, GridView, mSegmant)
                End If
                If mInstruction = "GRDC" Then
                    Call ShowLangGrid(Me, GridViewContact, mSegmant)
                End If

                If mInstruction = "MSG" Then
                    ' Only ERR messages are used here; other MSG keys are ignored.
                    If mSegmant(1) = "ERR" Then mErrorMsg = ShowLangMSG(mSegmant(1), mSegmant)
                End If
                mLineString = oReader.ReadLine
                ' Reading stops at the first blank or whitespace-only line as well as at end of
                ' file, so later lines after a blank one are never applied.
                If Trim(mLineString).Length = 0 Then Exit Do
            Loop
            oReader.Close()
        Finally
            ' Disposes the reader even when a helper throws part-way through the file.
            If Not oReader Is Nothing Then DirectCast(oReader, IDisposable).Dispose()
        End Try
    End Sub
    '--------------------------------------------------------------------------------------------- KEY
    Private Sub Frm_seekarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus to the next control, and Up sends Shift+Tab to go back.
            ' This lets the user walk the check boxes from the keyboard.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' F4 clears, F7 searches and F9 closes, matching the tool strip buttons.
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            Call SeekData()
        End If
        If e.KeyCode = Keys.F9 Then
            Close()
        End If
        ' Ctrl+L opens the language editor for this form, except when myVersion is "SS". The
        ' form's name is passed through myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim oFrm As Frm_language
                oFrm = New Frm_language
                oFrm.Location = New Point(129, 101)
                oFrm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seekarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it is not passed on after KeyDown has already
        ' turned it into a Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
    '                                                                                             Seek"""""""""""""""""""""""""""""""""""""""""
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Function AddParam(ByVal mValue As String) As String
        mParams.Add(mValue)
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & (mParams.Count - 1).ToString
    End Function

    Private Sub AddParams(ByVal oCmd As IDbCommand)
        ' Names match what AddParam returned for the named providers. For OleDb the names are not
        ' referenced in the SQL, and binding follows list order.
        For mIndex As Integer = 0 To mParams.Count - 1
            Dim oParam As IDbDataParameter = oCmd.CreateParameter()
            oParam.ParameterName = "@p" & mIndex.ToString
            oParam.Value = mParams(mIndex)
            oCmd.Parameters.Add(oParam)
        Next
        ' Clearing here lets the next query start numbering again from @p0.
        mParams.Clear()
    End Sub

    Private Sub SeekData()
        ' A new connection of the configured provider type replaces the shared myConn on every
        ' search.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSQL As String = ""
        Dim oDs As DataSet
        '-------------------ค้น
        Dim mArname As String
        Dim mArnickname As String
        Dim mAraddr1 As String
        Dim mArprovinc As String
        Dim mArtel As String
        Dim mArcode As String
        Dim mArfax As String
        Dim mArmobile As String
        Dim mArzipcode As String
        ' At least one of the two searches must run, so the main record search is forced on when
        ' both are unticked.
        If CheckBox9.Checked = False And CheckBox8.Checked = False Then
            CheckBox8.Checked = True
        End If
        ' Unticked fields keep this marker text, so their pattern "%XXBLANKXX%" matches only
        ' values that contain the marker. Ticked fields take the search text instead.
        mArname = "XXBLANKXX"
        mArnickname = "XXBLANKXX"
        mAraddr1 = "XXBLANKXX"
        mArprovinc = "XXBLANKXX"
        mArzipcode = "XXBLANKXX"
        mArtel = "XXBLANKXX"
        mArfax = "XXBLANKXX"
        mArmobile = "XXBLANKXX"
        mArcode = "XXBLANKXX"
        If CheckBox1.Checked = True Then mArname = TxtSeek.Text
        If CheckBox2.Checked = True Then mArnickname = TxtSeek.Text
        If CheckBox3.Checked = True Then mAraddr1 = TxtSeek.Text
        ' CheckBox3 feeds two variables. mAraddr1 is matched against both address lines, and
        ' mArzipcode against both mailing address lines.
        If CheckBox3.Checked = True Then mArzipcode = TxtSeek.Text
        If CheckBox4.Checked = True Then mArtel = TxtSeek.Text
        If CheckBox5.Checked = True Then mArmobile = TxtSeek.Text
        If CheckBox6.Checked = True Then mArprovinc = TxtSeek.Text
        If CheckBox7.Checked = True Then mArcode = TxtSeek.Text
        If CheckBox10.Checked = True Then mArfax = TxtSeek.Text
        Try
            ' Drops values left from an earlier failed query so placeholder numbering starts at
            ' zero.
            mParams.Clear()
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-----------------------------------------ข้อมูลหลัก-----------------------------------------
            mSQL = "Select * From Arcode Where Arcode='XXBLANKXX' "
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
            End Select
            oDs = New DataSet
            myAdapter.Fill(oDs, "Arcode")
            GridControl.DataSource = oDs.Tables("Arcode")
            '-----------------------------------------ข้อมูลผู้ติดต่อ-----------------------------------------
            mSQL = "Select * From Arcontact Where Arcode='XXBLANKXX' "
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
            End Select
            oDs = New DataSet
            myAdapter.Fill(oDs, "Arcontact")
            GridControlContact.DataSource = oDs.Tables("Arcontact")
            '-----------------------------------------ค้นข้อมูลหลักก่อน
            If CheckBox8.Checked = True Then
                ' Level "A" searches the whole Arcode table. All conditions are joined with Or, so
                ' a row appears if any ticked field contains the text.
                If myUserLevel = "A" Then
                    mSQL = "Select * From Arcode Where "
                    mSQL = mSQL & " Arname Like " & AddParam("%" & mArname & "%") & " "
                    mSQL = mSQL & " Or Arnickname Like " & AddParam("%" & mArnickname & "%") & " "
                    mSQL = mSQL & " Or Araddr1 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or Araddr2 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or Armailaddr1 Like " & AddParam("%" & mArzipcode & "%") & " "
                    mSQL = mSQL & " Or Armailaddr2 Like " & AddParam("%" & mArzipcode & "%") & " "
                    mSQL = mSQL & " Or Artel Like " & AddParam("%" & mArtel & "%") & " "
                    mSQL = mSQL & " Or Armobile Like " & AddParam("%" & mArmobile & "%") & " "
                    mSQL = mSQL & " Or Arfax Like " & AddParam("%" & mArfax & "%") & " "
                    mSQL = mSQL & " Or Arprovince Like " & AddParam("%" & mArprovinc & "%") & " "
                    mSQL = mSQL & " Or Arcode Like " & AddParam("%" & mArcode & "%") & " "
                    mSQL = mSQL & (" Order By Arcode")
                Else
                    mSQL = "Select Arcode,Artype,Artitle,Arname,Arnickname,Araddr1,Araddr2,Arprovince,Arpostcode,"
                    mSQL = mSQL & ("Armailaddr1, Armailaddr2, Armailprovince, Armailpostcode, Artel, Arfax, Armobile ")
                    mSQL = mSQL & " From View_arcodepolicy Where (Personcode=" & AddParam(myUserCode) & " Or  Policylevel='1' )"
                    mSQL = mSQL & (" And (")
                    mSQL = mSQL & " Arname Like " & AddParam("%" & mArname & "%") & " "
                    mSQL = mSQL & " Or Arnickname Like " & AddParam("%" & mArnickname & "%") & " "
                    mSQL = mSQL & " Or Araddr1 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or Araddr2 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or Armailaddr1 Like " & AddParam("%" & mArzipcode & "%") & " "
                    mSQL = mSQL & " Or Armailaddr2 Like " & AddParam("%" & mArzipcode & "%") & " "
                    mSQL = mSQL & " Or Artel Like " & AddParam("%" & mArtel & "%") & " "
                    mSQL = mSQL & " Or Armobile Like " & AddParam("%" & mArmobile & "%") & " "
                    mSQL = mSQL & " Or Arfax Like " & AddParam("%" & mArfax & "%") & " "
                    mSQL = mSQL & " Or Arprovince Like " & AddParam("%" & mArprovinc & "%") & " "
                    mSQL = mSQL & " Or Arcode Like " & AddParam("%" & mArcode & "%") & ") "
                    mSQL = mSQL & " Group By Arcode,Artype,Artitle,Arname,Arnickname,Araddr1,Araddr2,Arprovince,Arpostcode,"
                    mSQL = mSQL & ("Armailaddr1, Armailaddr2, Armailprovince, Armailpostcode, Artel, Arfax, Armobile ")
                    mSQL = mSQL & " Order by Arcode  "
                End If
                Select Case myDatabasetype
                    Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select
                ' Binds the eleven or twelve values collected above, then clears the list before
                ' the contact query adds its own.
                Call AddParams(myAdapter.SelectCommand)
                oDs = New DataSet
                myAdapter.Fill(oDs, "Arcode")
                GridControl.DataSource = oDs.Tables("Arcode")
            End If
            ' Contact search. It runs independently of the main search, and both grids can be
            ' filled by one call.
            If CheckBox9.Checked = True Then
                ' Level "A" reads View_arcontact directly and orders contacts by customer and item
                ' number.
                If myUserLevel = "A" Then
                    mSQL = "SELECT  * FROM  View_arcontact  "
                    mSQL = mSQL & " Where Arcontactname Like " & AddParam("%" & mArname & "%") & " "
                    mSQL = mSQL & " Or Arcontactnickname Like " & AddParam("%" & mArnickname & "%") & " "
                    mSQL = mSQL & " Or Arcontactaddr1 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or Arcontactaddr2 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or Arcontacttel Like " & AddParam("%" & mArtel & "%") & " "
                    mSQL = mSQL & " Or Arcontactmobile Like " & AddParam("%" & mArmobile & "%") & " "
                    mSQL = mSQL & " Or Arcontactfax Like " & AddParam("%" & mArfax & "%") & " "
                    mSQL = mSQL & " Or Arcontactprovince Like " & AddParam("%" & mArprovinc & "%") & " "
                    mSQL = mSQL & " Or Arcode Like " & AddParam("%" & mArcode & "%")
                    mSQL = mSQL & (" Order By Arcode,Arcontactitem")
                Else
                    ' Other levels join View_arcontact to Arpolicy on Arcode and keep rows owned
                    ' by the current user or with Policylevel '1'. Group By removes duplicates
                    ' when one customer has several policy rows.
                    mSQL = "SELECT  View_arcontact.Arcode, View_arcontact.Arcontactitem, View_arcontact.Arcontacttitle, View_arcontact.Arcontactname, View_arcontact.Arcontactnickname, View_arcontact.Arcontactposition, "
                    mSQL = mSQL & " View_arcontact.Arcontactaddr1, View_arcontact.Arcontactaddr2, View_arcontact.Arcontactprovince, View_arcontact.Arcontactpostcode, View_arcontact.Arcontacttel, View_arcontact.Arcontactmobile, "
                    mSQL = mSQL & " View_arcontact.Arcontactfax, Arpolicy.Personcode, Arpolicy.Personname"
                    mSQL = mSQL & " FROM  View_arcontact  LEFT OUTER JOIN"
                    mSQL = mSQL & " Arpolicy ON View_arcontact.Arcode = Arpolicy.Arcode"
                    mSQL = mSQL & " Where (Arpolicy.Personcode=" & AddParam(myUserCode) & " Or  View_arcontact.Policylevel='1' )"
                    mSQL = mSQL & " And ( View_arcontact.Arcontactname Like " & AddParam("%" & mArname & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcontactnickname Like " & AddParam("%" & mArnickname & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcontactaddr1 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcontactaddr2 Like " & AddParam("%" & mAraddr1 & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcontacttel Like " & AddParam("%" & mArtel & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcontactfax Like " & AddParam("%" & mArfax & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcontactmobile Like " & AddParam("%" & mArmobile & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcontactprovince Like " & AddParam("%" & mArprovinc & "%") & " "
                    mSQL = mSQL & " Or View_arcontact.Arcode Like " & AddParam("%" & mArcode & "%") & " )"
                    mSQL = mSQL & " Group by  View_arcontact.Arcode, View_arcontact.Arcontactitem, View_arcontact.Arcontacttitle, View_arcontact.Arcontactname, View_arcontact.Arcontactnickname, View_arcontact.Arcontactposition, "
                    mSQL = mSQL & " View_arcontact.Arcontactaddr1, View_arcontact.Arcontactaddr2, View_arcontact.Arcontactprovince, View_arcontact.Arcontactpostcode, View_arcontact.Arcontacttel, View_arcontact.Arcontactmobile, "
                    mSQL = mSQL & " View_arcontact.Arcontactfax, Arpolicy.Personcode, Arpolicy.Personname"
                    mSQL = mSQL & (" Order By View_arcontact.Arcode,View_arcontact.Arcontactitem")
                End If
                Select Case myDatabasetype
                    Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select
                Call AddParams(myAdapter.SelectCommand)
                oDs = New DataSet
                myAdapter.Fill(oDs, "Arcontact")
                GridControlContact.DataSource = oDs.Tables("Arcontact")
            End If
            ' The connection is opened and closed inside each search rather than held open. Any
            ' failure shows mErrorMsg with the exception text and still closes it.
            myConn.Close()
        Catch MyExp As Exception
            MessageBox.Show(mErrorMsg + MyExp.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    '                                                                                        CLEAR
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to its widest search: empty text, every field ticked and both grids
    ''' searched.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        ''                                      'ค้น
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True
        CheckBox6.Checked = True
        CheckBox7.Checked = True
        CheckBox8.Checked = True
        CheckBox9.Checked = True
        CheckBox10.Checked = True
        TxtSeek.Focus()
    End Sub
    '                                                                           Exit"""""""""""""""""""""""""""""""""""""""""""""""""""
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Call Me.Close()
    End Sub
    '                                                                                                   DoubleClick"""""""""""""""""""""
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Dim mCode As String
        Try
            ' The Arcode of the focused row becomes the dialog's result. If an exception is thrown
            ' it is swallowed and the form stays open.
            mCode = GridView.GetFocusedRowCellValue("Arcode")
            myFormParameterStrA = mCode
            Me.Close()
        Catch
        End Try
    End Sub

    '                                                                                                   DoubleClick"""""""""""""""""""""
    Private Sub GridViewContact_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewContact.DoubleClick
        Dim mCode As String
        Try
            ' A contact row returns its customer's Arcode, so either grid gives the caller the
            ' same kind of result.
            mCode = GridViewContact.GetFocusedRowCellValue("Arcode")
            myFormParameterStrA = mCode
            Me.Close()
        Catch
        End Try
    End Sub
    Private Sub GridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.Click
        ' Nothing to look up on an empty grid.
        If GridView.RowCount = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSQL As String = ""
        Dim oDs As DataSet
        Try
            mParams.Clear()
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------ข้อมูลผู้ติดต่อ-----------------------------------
            mSQL = "Select * From Arcontact  Where Arcode=" & AddParam("" & GridView.GetFocusedRowCellValue("Arcode"))
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
            End Select
            Call AddParams(myAdapter.SelectCommand)
            oDs = New DataSet
            myAdapter.Fill(oDs, "Arcontact")
            GridControlContact.DataSource = oDs.Tables("Arcontact")
            myConn.Close()
        Catch MyExp As Exception
            MessageBox.Show(mErrorMsg + MyExp.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridViewContact_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewContact.Click
        ' Nothing to look up on an empty grid.
        If GridViewContact.RowCount = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSQL As String = ""
        Dim oDs As DataSet
        Try
            mParams.Clear()
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------ข้อมูลผู้ติดต่อ-----------------------------------
            mSQL = "Select * From Arcode Where Arcode=" & AddParam("" & GridViewContact.GetFocusedRowCellValue("Arcode"))
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
            End Select
            Call AddParams(myAdapter.SelectCommand)
            oDs = New DataSet
            myAdapter.Fill(oDs, "Arcode")
            GridControl.DataSource = oDs.Tables("Arcode")
            myConn.Close()
        Catch MyExp As Exception
            MessageBox.Show(mErrorMsg + MyExp.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
