' Maintains rows of the Callcenterinformation table (a date, topic, description and file path
' keyed by InfoID) through a Windows form, and prints or designs a Stimulsoft report of every row.
' Load applies the language file, keeps the translated caption, reads this user's permissions,
' then clears the form into Add mode. Save chooses insert or update from the mode held in the
' caption: ClearText sets Add, and loading a record through the seek dialog sets Edit. Each
' database action rebuilds the shared connection and command for the configured database type and
' closes the connection before returning. Each write checks the row and then changes it inside one
' ReadCommitted transaction.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Public Class Frm_callcenterinformation

    ''' <summary>
    ''' Permission flags start as "Y", so everything stays allowed when no Permission row matches;
    ''' CleckPermission overwrites them, and an "N" makes the matching method exit early.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Base caption, taken after the language file is applied; SetMode builds the Add and Edit
    ''' titles from it, so the mode text is never added twice.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default dialog texts; SetLanguage replaces them from MSG records. mErrorMsg is a prefix that
    ''' each catch block puts before the exception message.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
#Region "KeyPreview"

    ''' <summary>
    ''' Keyboard shortcuts that match the toolbar: Enter and Down move focus forward, Up moves it
    ''' back, F2 saves, F3 deletes, F4 clears, F5 prints, F6 opens the report designer, F9 closes
    ''' and F12 toggles the caption mode.
    ''' </summary>
    Private Sub Frm_callcenterinformation_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf (e.KeyCode = Keys.F2) Then
            SaveData()
        ElseIf (e.KeyCode = Keys.F3) Then
            DeleteData()
        ElseIf (e.KeyCode = Keys.F4) Then
            ClearText()
        ElseIf (e.KeyCode = Keys.F5) Then
            PrintData("P")
        ElseIf (e.KeyCode = Keys.F6) Then
            PrintData("D")
        ElseIf (e.KeyCode = Keys.F9) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.F12) Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf (e.Control = True) And (e.KeyCode = Keys.L) Then
            ' Ctrl+L does nothing when myVersion is "SS". Otherwise the form name goes into the
            ' shared myFormParameterStrA before the language dialog opens. BtnSeek_Click reads
            ' that same variable to get the chosen code.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim MyFrm_language As New Frm_language
                MyFrm_language.Location = New Point(129, 101)
                MyFrm_language.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter has already been turned into a Tab in KeyDown; marking its character as handled keeps
    ''' it from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_callcenterinformation_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Language Properties"

    ''' <summary>
    ''' The order matters: the language file must exist and be applied before the caption is
    ''' captured, and permissions must be loaded before ClearText sets Add mode.
    ''' </summary>
    Private Sub Frm_callcenterinformation_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' Reads the language file from the Language folder under the startup path, named after the
        ' form with an ".ns" extension; a missing file keeps the built-in texts.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(mFileName) = False Then Exit Sub ' ไม่มีไฟล์ ก็จบ Sub
        Using mStreamReader As System.IO.StreamReader = System.IO.File.OpenText(mFileName)
            Dim mRecord As String = mStreamReader.ReadLine()
            While Not mRecord Is Nothing
                ' Each line is split on commas. The first field is the record type, which picks
                ' the helper that applies the rest of the fields to a control, the form or the
                ' tool strip.
                Dim mSplitString() As String = Split(mRecord, ",")
                Dim mRecType As String = Trim(mSplitString(0))
                If mRecType = "LAB" Or mRecType = "BTN" Or mRecType = "CKB" Or mRecType = "TOT" Or mRecType = "GRB" Or mRecType = "TAB" Then ' Text Form Label Button Checkbox Tool Tip Group Tab
                    ShowLangText(Me, TabControl, ToolTip, mSplitString)
                End If
                If mRecType = "RBT" Then ' RadioBox
                    ShowLangRadio(Me, TabControl, mSplitString)
                End If
                If mRecType = "CMB" Then ' Combo Box
                    ShowLangCombo(Me, TabControl, mSplitString)
                End If
                If mRecType = "FRM" Then '  Form
                    ShowLangForm(Me, mSplitString)
                End If
                If mRecType = "TST" Or mRecType = "TSP" Then ' Tool Strip Text
                    ShowLangToolStrip(Me, mSplitString)
                End If
                ' For MSG records the second field picks the message to replace; for example
                ' "MSG,DEL,..." replaces mDeleteMsg and leaves the other messages unchanged.
                If mRecType = "MSG" Then
                    If mSplitString(1) = "ADD" Then mAddMsg = ShowLangMSG(mSplitString(1), mSplitString)
                    If mSplitString(1) = "EDT" Then mEditMsg = ShowLangMSG(mSplitString(1), mSplitString)
                    If mSplitString(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mSplitString(1), mSplitString)
                    If mSplitString(1) = "WAN" Then mWarningMsg = ShowLangMSG(mSplitString(1), mSplitString)
                    If mSplitString(1) = "DUP" Then mDupMsg = ShowLangMSG(mSplitString(1), mSplitString)
                    If mSplitString(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mSplitString(1), mSplitString)
                    If mSplitString(1) = "ERR" Then mErrorMsg = ShowLangMSG(mSplitString(1), mSplitString)
                End If
                mRecord = mStreamReader.ReadLine()
                ' Reading stops at the first blank line as well as at the end of the file, so any
                ' records after a blank line are ignored.
                If Trim(mRecord).Length = 0 Then Exit While
            End While
            mStreamReader.Close()
        End Using
    End Sub

#End Region

#Region "SQLParameter"

    Private Function AddSQLParameter(ByVal mParamName As String, ByVal mParamValue As Object) As String
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = mParamName
        mParam.Value = mParamValue
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = DATABASETYPE.OLEDB Then Return "?"
        Return mParamName
    End Function

#End Region

#Region "CleckPermission"

    Private Sub CleckPermission()
        ' A new connection and command are created for whichever provider myDatabasetype names. If
        ' none of the three cases matches, the objects from the last operation are reused.
        Select Case myDatabasetype
            Case DATABASETYPE.OLEDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DATABASETYPE.SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DATABASETYPE.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQL As String = ""
        Dim mFormCode As String = ""
        mFormCode = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Permission"
            ' Looks up the one row for the signed-in user and this form; for SQL Server the text
            ' becomes "Where Personcode=@Personcode And Formname=@Formname".
            mSQL = mSQL & " Where Personcode=" & AddSQLParameter("@Personcode", myUserCode) & " "
            mSQL = mSQL & "And Formname=" & AddSQLParameter("@Formname", mFormCode)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row, if there is one, so the later Item calls read that row;
            ' HasRows then tells whether the lookup found anything.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Flags are upper-cased, so a stored "n" also counts as denied.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled if either add or edit is allowed, because one button serves
                ' both modes.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "AddData"

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' The mode is read back from the caption: "A" means the form was cleared for a new entry, and
    ''' any other mode updates the record that was loaded.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' The control's value is turned into text before trimming. A value of 0, as set by
        ' ClearText, becomes "0" with length 1 and passes this check.
        If Trim(TxtInfoID.Value).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Answering No stops the save before any connection is opened.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case DATABASETYPE.OLEDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DATABASETYPE.SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DATABASETYPE.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The duplicate check and the insert share one transaction, so a failure rolls back
            ' the whole save.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' InfoID is written into the SQL text directly, not passed as a parameter, so this
            ' SELECT adds nothing to myCmd's parameter list.
            mSQL = "Select * From  Callcenterinformation Where InfoID=" & TxtInfoID.Value & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The reader must be closed before the connection is closed or another command
                ' runs on it; the Finally block closes the connection again.
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' Closing the reader here frees the connection for the INSERT that runs on the same
            ' command.
            mySqldr.Close()

            ' InfoID is not in the column list, so the new row's key comes from the database. The
            ' date is placed into the text as a quoted string built by CheckDate, and the three
            ' text fields are added as parameters in column order.
            mSQL = "Insert Into Callcenterinformation (Days,Infotopic,Infodes,Infofilepath)"
            mSQL = mSQL & " Values ('" & CheckDate(TxtDays.DateTime) & "',"
            mSQL = mSQL & AddSQLParameter("@Infotopic", TxtInfotopic.Text) & ","
            mSQL = mSQL & AddSQLParameter("@Infodes", TxtInfodes.Text) & ","
            mSQL = mSQL & AddSQLParameter("@Infofilepath", TxtInfofilepath.Text) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            ' The form is cleared after a save only when the shared myClearText setting is "Y";
            ' otherwise the entered values stay for the next entry.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own empty handler, so an error during rollback does not replace the
            ' message already shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "EditData"

    ''' <summary>
    ''' Update path: the record must already exist. Its key comes from the InfoID control, which
    ''' ShowCallcenterinformation fills.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtInfoID.Value).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub


        Select Case myDatabasetype
            Case DATABASETYPE.OLEDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DATABASETYPE.SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DATABASETYPE.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Select * From  Callcenterinformation Where InfoID=" & TxtInfoID.Value & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When the lookup finds no row, the user gets the not-found message and nothing is
            ' changed.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' Rewrites all four data columns of the row, with the parameters added in the same
            ' order as their placeholders; for OleDb this becomes
            ' "Infotopic=?,Infodes=?,Infofilepath=?".
            mSQL = " Update Callcenterinformation Set Days='" & CheckDate(TxtDays.DateTime) & "',"
            mSQL = mSQL & " Infotopic=" & AddSQLParameter("@Infotopic", TxtInfotopic.Text) & ","
            mSQL = mSQL & " Infodes=" & AddSQLParameter("@Infodes", TxtInfodes.Text) & ","
            mSQL = mSQL & " Infofilepath=" & AddSQLParameter("@Infofilepath", TxtInfofilepath.Text) & " "
            mSQL = mSQL & " Where InfoID=" & TxtInfoID.Value & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "Cleartext"

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' Clearing always returns the form to Add mode through the caption, so the next save
        ' inserts. It resets the key to 0 and the date to the current time.
        Me.Text = SetMode(mFormtext, "Add")

        TxtInfoID.Value = 0
        TxtDays.DateTime = System.DateTime.Now
        TxtInfotopic.Text = ""
        TxtInfodes.Text = ""
        TxtInfofilepath.Text = ""
        TxtInfotopic.Focus()
    End Sub

#End Region


    Private Sub BtnOpenfile_Click(sender As System.Object, e As System.EventArgs) Handles BtnOpenfile.Click

        ' Only the chosen path is stored in the text box; the file itself is not read or copied.
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then TxtInfofilepath.Text = OpenFileDialog.FileName
    End Sub

#Region "DeleteData"

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Delete path: the same permission and key checks as editing, then a confirmation, then a
    ''' lookup and a delete in one transaction.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtInfoID.Value).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case DATABASETYPE.OLEDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DATABASETYPE.SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DATABASETYPE.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Select * From Callcenterinformation  Where InfoID=" & TxtInfoID.Value & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            mSQL = "Delete From Callcenterinformation "
            mSQL = mSQL & "Where InfoID=" & TxtInfoID.Value & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            ' The form is cleared after every successful delete, whatever myClearText says,
            ' because the shown record no longer exists.
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "ShowData"

    ''' <summary>
    ''' The seek dialog returns its choice through the shared myFormParameterStrA. A blank value
    ''' means nothing was chosen, and the current form contents stay.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim MyFrm_seekcallcenterinformation As New Frm_seekcallcenterinformation
        MyFrm_seekcallcenterinformation.Location = New Point(129, 101)
        MyFrm_seekcallcenterinformation.ShowDialog(Me)
        MyFrm_seekcallcenterinformation.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCallcenterinformation(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Loads one record by key and switches the caption to Edit mode, so the next save updates this
    ''' record.
    ''' </summary>
    Private Sub ShowCallcenterinformation(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case DATABASETYPE.OLEDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DATABASETYPE.SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DATABASETYPE.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSQL As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' CInt turns the code into a number before it goes into the SQL text; a non-numeric
            ' code throws, and the catch block reports it.
            mSQL = "Select * From Callcenterinformation Where InfoID=" & CInt(SeekCode) & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' When no row matches, the form keeps its contents and its current mode.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtInfoID.Value = mySqldr.Item("InfoID")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtInfotopic.Text = mySqldr.Item("Infotopic")
                TxtInfodes.Text = mySqldr.Item("Infodes")
                TxtInfofilepath.Text = mySqldr.Item("Infofilepath")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Print"

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' "P" shows the report and needs print rights; any other value opens the designer and needs
    ''' design rights.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only a connection is created here, because the data is read through a data adapter that
        ' gets its own command below.
        Select Case myDatabasetype
            Case DATABASETYPE.OLEDB
                myConn = New OleDbConnection
            Case DATABASETYPE.SQL
                myConn = New SqlConnection
            Case DATABASETYPE.MYSQL
                myConn = New MySqlConnection
        End Select

        Dim MyStiReport As New StiReport
        Dim MyReportPathAndName As String = myReportPath & "\Rep_callcenterinformation.mrt"
        Dim mSQL As String = ""
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The report covers the whole table, ordered by InfoID, not just the record on screen.
            mSQL = "Select * From Callcenterinformation Order By InfoID"
            Select Case myDatabasetype
                Case DATABASETYPE.OLEDB
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                Case DATABASETYPE.SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                Case DATABASETYPE.MYSQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
            End Select
            Dim myDataset As New DataSet
            ' The table is named "Callcenterinformation" inside the DataSet; RegData registers it
            ' under that name for the report.
            myAdapter.Fill(myDataset, "Callcenterinformation")
            ' An empty table shows the not-found message and opens no report. The cursor is reset
            ' first so the message is not shown with a wait cursor.
            If myDataset.Tables("Callcenterinformation").Rows.Count = 0 Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            ' The template is loaded from the shared report folder and compiled before the company
            ' name and printing user are set on it.
            MyStiReport.ScriptLanguage = StiReportLanguageType.VB
            MyStiReport.Load(MyReportPathAndName)
            MyStiReport.Compile()
            MyStiReport("Companyname") = myCompanyName
            MyStiReport("Printname") = myUserName
            MyStiReport.RegData(myDataset)
            If mChkprintdata = "P" Then
                MyStiReport.Show()
            Else
                MyStiReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The Finally block restores the cursor and closes the connection on every path,
            ' including after an error.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
#End Region


    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
