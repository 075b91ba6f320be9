' Drives a note-entry form. Keyboard shortcuts move focus and start save, delete, clear, print and
' close actions. SetLanguage reads a per-form text file that sets control captions and the message
' strings used in error dialogs. CleckPermission reads the user's Permission row for this form and
' disables toolbar buttons. ClearText puts the form back into Add mode and calls SetTemp, which
' binds the detail, policy and file grids to empty tables and pre-adds blank rows. These methods
' share the form-level myConn, myCmd, myAdapter and mySqldr objects and the mChkLoop flag.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form

    '=====================================================
    'Check Permission
    '=====================================================

    'Language

    Private Sub Frm_note_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down arrow both send Tab to move focus forward, and Up sends Shift+Tab (the
        ' "+" prefix) to move back, so the keyboard can walk the fields in tab order.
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
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            '--------------------------------------------
            If myVersion <> "SS" Then
                ' Comparison binds tighter than And in VB, so this branch fires only when Ctrl is
                ' held and the key is L; the dialog is skipped when myVersion is "SS".
                myFormParameterStrA = Me.Name
                Dim FM As New Frm_language
                FM.Location = New Point(129, 101)
                FM.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so marking the Enter character handled stops it
    ''' from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_note_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
        End If
    End Sub

    '=====================================================
    'Set Language
    '=====================================================
    Private Sub SetLanguage()
        ' The file is looked up beside the executable, e.g. StartupPath\Language\Frm_note.ns; if
        ' it is absent the method returns and captions and messages keep their current values.
        Dim mFileA As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(mFileA) = False Then
            Exit Sub
        End If
        Using sr As StreamReader = File.OpenText(mFileA)
            '--------------------------------------------
            ComboPolicylevel.Items.Clear()
            ' Both combos are emptied before any line is read, so their items come only from the
            ' language file's contents.
            ComboNoteactive.Items.Clear()
            '--------------------------------------------
            Dim mContent As String = sr.ReadLine()
            Dim mWork As String
            Dim mWork2() As String
            Do While Not mContent Is Nothing
                '--------------------------------------------
                mWork2 = Split(mContent, ",")
                mWork = Trim(mWork2(0))
                If mWork = "LAB" Or mWork = "BTN" Or mWork = "CKB" Or mWork = "TOT" Or mWork = "GRB" Or mWork = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mWork2)
                End If
                If mWork = "RBT" Then
                    ShowLangRadio(Me, TabControl, mWork2)
                End If
                If mWork = "CMB" Then
                    ShowLangCombo(Me, TabControl, mWork2)
                End If
                If mWork = "FRM" Then
                    ShowLangForm(Me, mWork2)
                End If
                If mWork = "GRD" Then
                    ShowLangGrid(Me, GridViewDetail, mWork2)
                End If
                If mWork = "GRD2" Then
                    ShowLangGrid(Me, GridViewFile, mWork2)
                End If
                If mWork = "GRD3" Then
                    ShowLangGrid(Me, GridViewPolicy, mWork2)
                End If
                If mWork = "TST" Or mWork = "TSP" Then
                    ShowLangToolStrip(Me, mWork2)
                End If
                If mWork = "MSG" Then
                    ' For MSG lines the second field names the message, untrimmed, so it must
                    ' match exactly; a later line with the same name overwrites the earlier value.
                    If mWork2(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "WAN4" Then
                        mWarningMsg4 = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mWork2(1), mWork2)
                    End If
                    If mWork2(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mWork2(1), mWork2)
                    End If
                End If
                '--------------------------------------------
                mContent = sr.ReadLine
                ' VB's Trim turns Nothing into a zero-length string, so end of file ends the loop
                ' here; a blank line ends it too, and any lines after it are never read.
                If Trim(mContent).Length = 0 Then Exit Do
            Loop
            '--------------------------------------------
            sr.Close()
        End Using
    End Sub

    '=====================================================
    Private Sub CleckPermission()
        '=====================================================
        Select Case myDatabasetype
            ' The connection and command classes follow myDatabasetype: 0 OleDb, 1 SQL Server, 2
            ' MySQL.
            Case 0 'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        '--------------------------------------------
        '-Initial=Edit / Add / Delete / Print / Design
        '--------------------------------------------
        Dim mSqlCommandA As String = ""
        Dim mFormnameA As String = Me.Name
        Dim mParamA As String = "@Personcode"
        Dim mParamB As String = "@Formname"
        ' OleDb binds "?" placeholders by position, not by name, so the two parameters below must
        ' be added in the same order as they appear in the SQL.
        If myDatabasetype = 0 Then
            mParamA = "?"
            mParamB = "?"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------
            mSqlCommandA = "Select *"
            mSqlCommandA = mSqlCommandA & " From Permission Where Personcode=" & mParamA & " "
            mSqlCommandA = mSqlCommandA & "And Formname=" & mParamB
            '--------------------------------------------
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlCommandA
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mParamA, myUserCode)
                .Parameters.AddWithValue(mParamB, mFormnameA)
                mySqldr = .ExecuteReader
            End With
            '--------------------------------------------
            mySqldr.Read()
            ' If no Permission row matches this user and form, no flag is read and every toolbar
            ' button stays enabled.
            If mySqldr.HasRows = True Then
                '---------------------------------------
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                '---------------------------------------
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg comes from the language file's MSG ERR line and is prefixed to the
            ' exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' mChkLoop is held False while fields are reset and set back True at the end.
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        mChkrundoc = "N"
        TxtDays.DateTime = System.DateTime.Now
        ComboNoteactive.SelectedIndex = 0
        ComboPolicylevel.SelectedIndex = 0
        TxtNotesubject.Text = ""
        ' SetTemp itself sets mChkLoop True in its Finally, so the assignment at the end of this
        ' method re-asserts the flag after the remaining steps.
        SetTemp()
        TxtDocno.Focus()
        TabControl.SelectedTab = TabPage1
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Opens a fresh connection, loads each child table filtered on the literal Docno 'Blank' to
    ''' get its columns, binds each to its grid and pre-adds fixed blank rows. Each step reuses
    ''' myAdapter, so the three blocks must run one after another.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Dim mSqlCommandA As String = ""
        '--------------------------------------------
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDbConnection
            Case 1 'SqlServer
                myConn = New SqlConnection
            Case 2 'MySql
                myConn = New MySqlConnection
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------
            mSqlCommandA = "Select * From Notedetail Where Docno='Blank'"
            ' The adapter and command classes must match the connection type created above, or
            ' Fill fails.
            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSqlCommandA, myConn)
                Case 1 'SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSqlCommandA, myConn)
                Case 2 'MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqlCommandA, myConn)
            End Select
            '--------------------------------------------
            Dim myDataSet As New DataSet
            Dim r As Integer
            ' Fill names the table "Notedetail", which is the name used to pick it out of the
            ' DataSet for binding.
            myAdapter.Fill(myDataSet, "Notedetail")
            Me.GridControlDetail.DataSource = myDataSet.Tables("Notedetail")
            '--------------------------------------------
            'Start Detail
            '--------------------------------------------
            For r = 0 To 18
                ' Loop bounds 0 to 18 add 19 rows. Noteitem takes the grid's RowCount at that
                ' moment, so item numbers follow the count of rows present after each add.
                GridViewDetail.AddNewRow()
                '--------------------------------------------
                'Clear value at focus row
                '--------------------------------------------
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Noteitem"), GridViewDetail.RowCount)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Notedes"), "")
            Next
            GridViewDetail.MoveFirst()
            '--------------------------------------------


            '--------------------------------------------
            'Start Policy
            '--------------------------------------------
            mSqlCommandA = "Select * From Notepolicy Where Docno='Blank'"
            ' The policy grid follows the same pattern with 24 rows (0 to 23), each with blank
            ' Personcode and Personname.
            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSqlCommandA, myConn)
                Case 1 'SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSqlCommandA, myConn)
                Case 2 'MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqlCommandA, myConn)
            End Select
            '--------------------------------------------
            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "Notepolicy")
            Me.GridControlPolicy.DataSource = myDataSet.Tables("Notepolicy")
            '--------------------------------------------
            For r = 0 To 23
                GridViewPolicy.AddNewRow()
                '--------------------------------------------
                'Clear value at focus row
                '--------------------------------------------
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
            Next
            GridViewPolicy.MoveFirst()


            '--------------------------------------------
            'Start File
            '--------------------------------------------
            mSqlCommandA = "Select * From Notefile Where Docno='Blank'"
            ' The file grid gets 24 blank rows (0 to 23) with an item number, an empty description
            ' and an empty path.
            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSqlCommandA, myConn)
                Case 1 'SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSqlCommandA, myConn)
                Case 2 'MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqlCommandA, myConn)
            End Select
            '--------------------------------------------
            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "Notefile")
            Me.GridControlFile.DataSource = myDataSet.Tables("Notefile")
            '--------------------------------------------
            For r = 0 To 23
                GridViewFile.AddNewRow()
                '--------------------------------------------
                'Clear value at focus row
                '--------------------------------------------
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefileitem"), GridViewFile.RowCount)
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefiledes"), "")
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Notefilepath"), "")
            Next
            GridViewFile.MoveFirst()
            '--------------------------------------------
            'Close Connection
            '--------------------------------------------
            myConn.Close()
            '------------------------------------------------------------------
        Catch ex As Exception
            ' An error here can leave earlier grids bound and filled while later ones keep their
            ' old data source.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            ' Runs on success and failure alike, so the connection is closed and mChkLoop restored
            ' even if a Fill throws.
            myConn.Close()
        End Try
    End Sub '(SetTemp)

End Class
