' Maintains the Nationality table as a one-column editable grid list. On load, the form applies
' its language file, reads the current user's Permission row for this form, and fills the grid
' from the table. Saving in add mode replaces the whole table with the grid's non-blank rows
' inside one transaction, deleting empties the table, and print or design passes the table to a
' report. Each database method builds fresh provider objects chosen by myDatabasetype and works
' through the shared myConn, myCmd, mySqldr, myAdapter and myTr variables, so one operation must
' finish before the next starts. The permission flags read at load decide whether save, delete,
' print and design do anything.
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Imports Stimulsoft.Report

Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts

Public Class Frm_nationality
    '//----------------------------------------------------------------------------------------------------
    '// กำหนดค่าตัวแปรกลาง
    '//----------------------------------------------------------------------------------------------------
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    ''' <summary>
    ''' Holds the caption as it stands after SetLanguage has run; ClearText builds the mode caption
    ''' from this saved text instead of from the current Text, which may already carry a mode.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Prefix put in front of every exception message shown by the database methods; a MSG line
    ''' with code ERR in the language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' These confirmation and warning texts are defaults; SetLanguage replaces each one when the
    ''' language file has a MSG line with the matching code (ADD, EDT, DEL, WAN, DUP, NFD).
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "

    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"


    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. The function keys
    ''' run the same actions as the toolbar buttons, with F5 opening the print preview and F6 the
    ''' report designer. F12 swaps the mode in the caption through SwitchMode.
    ''' </summary>
    Private Sub Frm_nationality_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myForm As Frm_language = New Frm_language
                myForm.Location = New Point(129, 101)
                myForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled after KeyDown has already turned the key into a Tab, so
    ''' it is not processed a second time as a typed character.
    ''' </summary>
    Private Sub Frm_nationality_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Order matters here: the language text is applied before the caption is saved in mFormtext,
    ''' and permissions are read before ClearText loads the grid and CheckFocusGrid positions the
    ''' cursor.
    ''' </summary>
    Private Sub Frm_nationality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Text

        CleckPermission()
        ClearText()
        CheckFocusGrid()

    End Sub

    ''' <summary>
    ''' With existing rows, focus goes to the last row and its editor opens. With an empty grid, a
    ''' blank row is added, a second new row is added and at once deleted through the focused
    ''' handle, and then the editor is opened.
    ''' </summary>
    Private Sub CheckFocusGrid()

        GridView.MoveFirst()

        If GridView.RowCount > 0 Then
            GridView.MoveLast()
            GridView.ShowEditor()
        Else
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Nationality"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)

            GridView.ShowEditor()
        End If

    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable line by line. Each line is split
    ''' on commas, and its first field is a tag that decides which helper applies it. With no file,
    ''' every default text stays as it is.
    ''' </summary>
    Public Sub SetLanguage()

        Dim mFullname As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If Not File.Exists(mFullname) Then
            Exit Sub
        End If

        Dim objReader As IO.StreamReader = IO.File.OpenText(mFullname)
        Dim mL, mLn, mHead As String
        Dim mQ() As String
        Dim i As Integer

        Try
            mL = objReader.ReadLine
            Do Until mL Is Nothing

                mQ = Split(mL, ",")
                mHead = Trim(mQ(0))

                If mHead = "LAB" Or mHead = "BTN" Or mHead = "CKB" Or mHead = "TOT" _
                 Or mHead = "GRB" Or mHead = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mQ)
                End If

                If mHead = "RBT" Then
                    ShowLangRadio(Me, TabControl, mQ)
                End If

                If mHead = "CMB" Then
                    ShowLangCombo(Me, TabControl, mQ)
                End If

                If mHead = "FRM" Then
                    ShowLangForm(Me, mQ)
                End If

                If mHead = "TST" Or mHead = "TSP" Then
                    ShowLangToolStrip(Me, mQ)
                End If

                ' MSG lines must carry a second field, since mQ(1) is read to pick which message
                ' field to replace.
                If mHead = "MSG" Then
                    If mQ(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mQ(1), mQ)
                    End If

                    If mQ(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mQ(1), mQ)
                    End If

                    If mQ(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mQ(1), mQ)
                    End If

                    If mQ(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mQ(1), mQ)
                    End If

                    If mQ(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mQ(1), mQ)
                    End If

                    If mQ(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mQ(1), mQ)
                    End If

                    If mQ(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mQ(1), mQ)
                    End If

                End If

                If mHead = "GRD" Then
                    ShowLangGrid(Me, GridView, mQ)
                End If

                mL = objReader.ReadLine
                ' Trim returns an empty string for Nothing, so this stops both at end of file and
                ' at the first blank line, and any lines after a blank line are never read.
                If Trim(mL).Length = 0 Then Exit Do
            Loop

            objReader.Close()
        Finally
            ' The Finally block disposes the reader even when a helper throws; the exception still
            ' reaches Load, because there is no Catch.
            If Not objReader Is Nothing Then
                objReader.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the Permission row for the current user code and this form's Name and copies its
    ''' six flags, in upper case, into the fields above. Toolbar buttons are disabled for each flag
    ''' that is "N". Any error is shown and the defaults are kept.
    ''' </summary>
    Private Sub CleckPermission()

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb (type 0) uses positional ? markers, so the parameters below bind by the order
            ' they are added. The other providers match the @ names.
            If myDatabasetype = 0 Then
                mSql = "Select * From Permission Where Personcode=? "
                mSql = mSql & "And Formname=?"
            Else
                mSql = "Select * From Permission Where Personcode=@Personcode "
                mSql = mSql & "And Formname=@Formname"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' Concatenating with "" turns a Nothing user code into an empty string before it
                ' is sent.
                .Parameters.AddWithValue("@Personcode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used; HasRows is false when the user has no row, and
            ' the defaults then remain.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr("Canopen").ToString.ToUpper
                mCanadd = mySqldr("Canadd").ToString.ToUpper
                mCanedit = mySqldr("Canedit").ToString.ToUpper
                mCandelete = mySqldr("Candelete").ToString.ToUpper
                mCanprint = mySqldr("Canprint").ToString.ToUpper
                mCandesign = mySqldr("Candesign").ToString.ToUpper

                ' Save is disabled only when both add and edit are "N", matching the test at the
                ' top of SaveData.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()

            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads every Nationality row into a new DataSet and binds that table to the grid, so any
    ''' unsaved rows or edits in the grid are discarded.
    ''' </summary>
    Private Sub SetTemp()

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mDs As DataSet
        Dim mTr As OleDbTransaction
        Dim mTr1 As SqlTransaction
        Dim mTr2 As MySqlTransaction

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Nationality"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            mDs = New DataSet
            myAdapter.Fill(mDs, "Nationality")
            GridControl.DataSource = mDs.Tables("Nationality")
            GridView.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' New rows start with an empty Nationality; AddData skips blank values, so an unused row is
    ''' never written.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Nationality"), "")
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Only add mode, as read from the caption by ChkMode, leads to a write; in any other mode this
    ''' method returns without doing anything.
    ''' </summary>
    Private Sub SaveData()

        If mCanadd = "N" And mCanedit = "N" Then Exit Sub

        If ChkMode(Text) = "A" Then
            AddData()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Replaces the table's contents with the grid: counts the rows, deletes them all if there are
    ''' any, and inserts one row per non-blank grid value. All of this runs in one ReadCommitted
    ''' transaction, so a failure rolls back and leaves the old rows in place. Example: with grid
    ''' values "A", "" and "B", all old rows are removed and two rows are inserted.
    ''' </summary>
    Private Sub AddData()

        If mCanadd = "N" Then Exit Sub

        ' An empty grid stops the save before any delete, so the table is never emptied through
        ' this path.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mTr As OleDbTransaction
        Dim mTr1 As SqlTransaction
        Dim mTr2 As MySqlTransaction
        Dim mCnt As Integer

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select Count(*) As mCount From  Nationality"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            mCnt = 0
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then
                    mCnt = mySqldr.Item("mCount")
                Else
                    mCnt = 0
                End If

            Else
                mCnt = 0
            End If
            mySqldr.Close()

            If mCnt > 0 Then
                mSql = "Delete From Nationality"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If

            ' The loop reads the focused row rather than indexing by i, so it depends on MoveFirst
            ' here and MoveNext at the end of each pass keeping focus in step with the count.
            GridView.MoveFirst()

            For i = 0 To GridView.RowCount - 1
                ' Values that are empty or only spaces are skipped, but the value inserted below
                ' is the untrimmed cell value.
                If Trim(GridView.GetFocusedRowCellValue("Nationality")).Length > 0 Then
                    mSql = "Insert Into Nationality(Nationality)"
                    If myDatabasetype = 0 Then
                        mSql = mSql & " Values (?) "
                    Else
                        mSql = mSql & " Values (@Nationality) "
                    End If

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Nationality", "" & GridView.GetFocusedRowCellValue("Nationality"))
                        .ExecuteNonQuery()
                    End With
                End If

                GridView.MoveNext()
            Next

            ' After the commit the grid is not reloaded, so it keeps the rows as typed, including
            ' any blank ones.
            myTr.Commit()
            GridView.MoveFirst()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback has its own Try, so an error while rolling back is ignored and only the
            ' first error message is shown.
            Try
                myTr.Rollback()     '  Roleback Transection
            Catch
            End Try
        Finally
            ' Closes the connection on every path, whether the commit succeeded or not.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Removes every row of the Nationality table, not only the focused grid row. An empty table
    ''' shows the not-found message and changes nothing. A successful delete is committed and then
    ''' ClearText reloads the grid, which is then empty.
    ''' </summary>
    Private Sub DeleteData()

        If mCandelete = "N" Then Exit Sub

        If MessageBox.Show(mDeleteMsg, "Message", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mTr As OleDbTransaction
        Dim mTr1 As SqlTransaction
        Dim mTr2 As MySqlTransaction
        Dim mCnt As Integer

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select Count(*) As mCount From  Nationality"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            mCnt = 0
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then
                    mCnt = mySqldr.Item("mCount")
                Else
                    mCnt = 0
                End If

            Else
                mCnt = 0
            End If
            mySqldr.Close()

            If mCnt = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Leaves without committing; the Finally block still closes the connection.
                myConn.Close()
                Exit Sub
            End If

            mSql = "Delete From Nationality"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()     '  Roleback Transection
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the caption back into Add mode, built from the saved mFormtext, and reloads the grid
    ''' from the database through SetTemp.
    ''' </summary>
    Private Sub ClearText()

        '// Clear Text
        Text = SetMode(mFormtext, "Add")

        SetTemp()

    End Sub


    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' "P" needs print permission and opens a preview, and any other value needs design permission
    ''' and opens the designer. Both load Rep_nationality.mrt from myReportPath, fill it with the
    ''' whole Nationality table, and pass the company and user names as report variables. An empty
    ''' table shows the not-found message and no report.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only a connection is created here, because the adapter below builds its own select
        ' command.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mSql As String = ""
        Dim thisReport As StiReport = New StiReport
        Dim mRptName As String = myReportPath & "\Rep_nationality.mrt"
        Dim mDs As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Nationality"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            mDs = New DataSet

            myAdapter.Fill(mDs, "Nationality")

            If mDs.Tables("Nationality").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            '// Send Data To Report
            With thisReport
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(mRptName)
                ' The report is compiled before the Companyname and Printname variables are set,
                ' so the values go into the compiled report.
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                ' The DataSet is registered with its table named Nationality, the name given in
                ' the Fill call above.
                .RegData(mDs)
                If mChkprintdata = "P" Then
                    .Show()
                Else
                    .Design()
                End If
            End With

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Resets the wait cursor on every path, including errors raised while loading or
            ' compiling the report.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Same action as F6: opens the designer when the design permission is not "N".
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub



End Class
