' Partial form code that localizes the screen from a per-form language file, loads the current
' user's permission flags for this form, and routes keyboard shortcuts and searches. SetLanguage
' reads the language file, chooses a handler from each record's first field, and stores the
' localized message strings in form fields. CleckPermission opens a connection for the configured
' database type and copies the Permission row for this user and form into the mCan* fields.
' Function keys and the toolbar call ClearText and SeekData, which act on the search inputs and
' grids of whichever tab is selected.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    Public Sub SetLanguage()
        ' The file is named after the form, for example
        ' Application.StartupPath\Language\Frm_fastdata.ns; if it is absent the controls keep
        ' their designer text and the message fields are left unchanged.
        Dim strFilePathLang As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(strFilePathLang) Then
            Exit Sub
        End If
        Using sReader As StreamReader = File.OpenText(strFilePathLang)
            Dim strString As String
            Dim strTab As String
            Dim strRecord() As String
            'Clear
            ComboTaskstatus.Items.Clear()
            '
            strString = sReader.ReadLine()
            While Not strString Is Nothing
                ' Each line is comma separated, and its trimmed first field is the tag that picks
                ' the handler; lines whose tag matches none of the cases are skipped.
                strRecord = Split(strString, ",")
                strTab = Trim(strRecord(0))

                ' These six tags share one handler, which also receives the tooltip component.
                If strTab = "LAB" Or strTab = "BTN" Or strTab = "CKB" Or strTab = "TOT" Or strTab = "GRB" _
                    Or strTab = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strRecord)
                End If

                If strTab = "RBT" Then
                    ShowLangRadio(Me, TabControl, strRecord)
                End If

                If strTab = "CMB" Then
                    ShowLangCombo(Me, TabControl, strRecord)
                End If

                If strTab = "FRM" Then
                    ShowLangForm(Me, strRecord)
                End If

                If strTab = "TST" Or strTab = "TSP" Then
                    ShowLangToolStrip(Me, strRecord)
                End If

                ' MSG records need at least two fields, because the second field is read without
                ' checking the record length; it names which message field receives the text, and
                ' any unlisted code is ignored.
                If strTab = "MSG" Then
                    If strRecord(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "NOS" Then
                        mNostart = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "DOI" Then
                        mDoing = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "WAI" Then
                        mWait = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "SUC" Then
                        mSuccess = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "CAN" Then
                        mCancel = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "IMP" Then
                        mImportant = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "MED" Then
                        mMedium = ShowLangMSG(strRecord(1), strRecord)
                    End If
                    If strRecord(1) = "UNI" Then
                        mUnimportant = ShowLangMSG(strRecord(1), strRecord)
                    End If
                End If

                ' GRDA through GRDL each map to one fixed grid view, so adding a grid means adding
                ' both a tag here and the matching record in the file.
                If strTab = "GRDA" Then
                    ShowLangGrid(Me, GridViewArcode, strRecord)
                End If

                If strTab = "GRDB" Then
                    ShowLangGrid(Me, GridViewContact, strRecord)
                End If

                If strTab = "GRDC" Then
                    ShowLangGrid(Me, GridViewTask, strRecord)
                End If

                If strTab = "GRDD" Then
                    ShowLangGrid(Me, GridViewTaskdetail, strRecord)
                End If

                If strTab = "GRDE" Then
                    ShowLangGrid(Me, GridViewNote, strRecord)
                End If

                If strTab = "GRDF" Then
                    ShowLangGrid(Me, GridViewCallcenter, strRecord)
                End If

                If strTab = "GRDG" Then
                    ShowLangGrid(Me, GridViewCallcenterdetail, strRecord)
                End If

                If strTab = "GRDH" Then
                    ShowLangGrid(Me, GridViewAppoint, strRecord)
                End If

                If strTab = "GRDI" Then
                    ShowLangGrid(Me, GridViewAppointdetail, strRecord)
                End If

                If strTab = "GRDJ" Then
                    ShowLangGrid(Me, GridViewMessage, strRecord)
                End If

                If strTab = "GRDK" Then
                    ShowLangGrid(Me, GridViewMessagedetail, strRecord)
                End If
                If strTab = "GRDL" Then
                    ShowLangGrid(Me, GridViewNoteDetail, strRecord)
                End If
                strString = sReader.ReadLine()
                ' Reading stops at the first blank or whitespace-only line after the first line.
                ' At end of file ReadLine returns Nothing and Trim turns that into an empty
                ' string, which ends the loop the same way. A blank first line does not stop
                ' reading: it splits into one empty field, matches no tag, and the loop continues.
                If Trim(strString).Length = 0 Then
                    Exit While
                End If
            End While
            sReader.Close()
        End Using
    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL; any other value reuses
        ' whatever myConn and myCmd already hold.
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
        Dim mSQL As String = ""
        Dim mFunction As String
        mFunction = Me.Name
        Try

            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to be changed while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn

                .Open()
            End With
            Dim mMarkUser As String = "@Personcode"
            Dim mMarkForm As String = "@Formname"
            ' OleDb binds positional "?" markers by order, not by name, so the user parameter must
            ' stay ahead of the form parameter to match the order of the markers in the SQL.
            If myDatabasetype = 0 Then
                mMarkUser = "?"
                mMarkForm = "?"
            End If
            mSQL = "Select * From Permission Where Personcode=" & mMarkUser & " "
            mSQL = mSQL & "And Formname=" & mMarkForm

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' The parameters are created through the command and late bound as Object, so the
                ' same code works for all three providers.
                Dim mParamUser As Object = .CreateParameter()
                mParamUser.ParameterName = "@Personcode"
                mParamUser.Value = myUserCode & ""
                .Parameters.Add(mParamUser)
                Dim mParamForm As Object = .CreateParameter()
                mParamForm.ParameterName = "@Formname"
                mParamForm.Value = mFunction
                .Parameters.Add(mParamForm)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' Only the first matching row is used. When no row exists, every mCan* field keeps its
            ' earlier value. The stored flags are upper-cased, so a stored "n" still compares
            ' equal to "N".
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If

            myConn.Close()
        Catch ex As Exception
            ' The error text is prefixed with mErrorMsg, which SetLanguage fills from the MSG,ERR
            ' record; it must run first for the prefix to be localized.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub

        End Try
    End Sub

    Private Sub Frm_fastdata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward, and Up sends Shift+Tab to move it back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' F2 opens, F4 clears, F7 searches the current tab, and F9 closes the form.
        If e.KeyCode = Keys.F2 Then
            GoOpen()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Ctrl+L opens the language dialog for this form unless myVersion is "SS"; the form name
        ' is handed over through the shared myFormParameterStrA.
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New System.Drawing.Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_fastdata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter already moves focus in KeyDown; marking the key press handled here keeps the
        ' Return character out of the focused control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Stops the character from being entered into the control.
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' All filter checkboxes go back to checked, and every date range collapses to today, for
        ' example TxtTaskbeginday and TxtTaskendday both become today's date at midnight.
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
        TxtSeekArcode.Text = ""
        TxtSeekCallcenter.Text = ""
        TxtSeekAppoint.Text = ""
        TxtSeekMessage.Text = ""
        TxtTaskbeginday.DateTime = Now.Date
        TxtTaskendday.DateTime = Now.Date
        TxtNotebeginday.DateTime = Now.Date
        TxtNoteendday.DateTime = Now.Date
        TxtCallbeginday.DateTime = Now.Date
        TxtCallendday.DateTime = Now.Date
        TxtAppointbeginday.DateTime = Now.Date
        TxtAppointendday.DateTime = Now.Date
        TxtSeekmessageday.DateTime = Now.Date
        ' SelectedIndex 0 requires each combo to hold at least one item at this point, otherwise
        ' setting it raises an exception.
        ComboTaskstatus.SelectedIndex = 0
        ComboNoteactive.SelectedIndex = 0
        ' The detail grids are reset so they don't keep showing rows that belong to a master
        ' record from the previous search.
        SetTempTaskdetail()
        SetTempNotedetail()
        SetTempCalldetail()
        SetTempAppointdetail()
        ' Clearing always returns to the first tab, so F7 right after F4 runs the Arcode search.
        TabControl.SelectedTab = TabPage1
    End Sub
    Private Sub SeekData()
        ' Tab order decides the search: 0 Arcode, 1 task, 2 note, 3 call center, 4 appointment, 5
        ' message; any other index does nothing.
        If TabControl.SelectedIndex = 0 Then
            SeekArcode()
        End If
        If TabControl.SelectedIndex = 1 Then
            ' Each master search takes its own tab's date range and filter text, then resets that
            ' tab's detail grid; the Arcode tab has no detail grid to reset.
            SeekTask(TxtTaskbeginday.DateTime, TxtTaskendday.DateTime, ComboTaskstatus.Text)
            SetTempTaskdetail()
        End If
        If TabControl.SelectedIndex = 2 Then
            SeekNote(TxtNotebeginday.DateTime, TxtNoteendday.DateTime, ComboNoteactive.Text)
            SetTempNotedetail()
        End If
        If TabControl.SelectedIndex = 3 Then
            SeekCallcenter(TxtCallbeginday.DateTime, TxtCallendday.DateTime, TxtSeekCallcenter.Text)
            SetTempCalldetail()
        End If
        If TabControl.SelectedIndex = 4 Then
            SeekAppoint(TxtAppointbeginday.DateTime, TxtAppointendday.DateTime, TxtSeekAppoint.Text)
            SetTempAppointdetail()
        End If
        If TabControl.SelectedIndex = 5 Then
            SeekMessage(TxtSeekmessageday.DateTime, TxtSeekMessage.Text)
            SetTempMesssagedetail()
        End If
    End Sub

    Private Sub BtnSeekArcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekArcode.Click
        ' The button runs the same Arcode search that F7 runs on the first tab.
        SeekArcode()
    End Sub

End Class
