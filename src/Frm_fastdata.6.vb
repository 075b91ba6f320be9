' Looks up and opens records for a form whose tabs each pair a master grid with a detail grid.
' Clicking a contact row reloads the Arcode grid for that row's Arcode, and the task search
' refills the Taskhead grid from a date range and a status. Every query builds its connection,
' command and adapter from the shared myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) and
' myStrConn, and reuses the shared myConn and myAdapter fields. Opening a record stores the key in
' myFormParameterStrA and the form name in myFormDataShow, then starts Frm_main.TimerShow.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports MySql.Data
Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads GridControlArcode with the Arcode rows that match the focused contact row, so the
    ''' upper grid follows the selection in the contact grid.
    ''' </summary>
    Private Sub GridViewContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewContact.Click
        ' With no rows there is no focused Arcode to look up, so no connection is opened.
        If GridViewContact.RowCount = 0 Then Exit Sub
        ' Any myDatabasetype other than 0, 1 or 2 leaves myConn as it was, and the With block
        ' below then works on whatever connection it last held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySelectQuery As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySelectQuery = "Select * From Arcode Where Arcode=@Arcode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' OleDb binds parameters by position through "?" markers, so the named marker
                    ' is swapped out here, while SqlClient and MySQL keep "@Arcode".
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Replace(mySelectQuery, "@Arcode", "?"), myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySelectQuery, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySelectQuery, myConn)
            End Select
            ' Convert.ToString turns a missing or DBNull cell into an empty string, so the query
            ' still runs and fills an empty table rather than failing on the parameter.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", Convert.ToString(GridViewContact.GetFocusedRowCellValue("Arcode")))
            Dim mDataSet As New DataSet
            ' Fill opens nothing new because myConn is already open, and the table name "Arcode"
            ' is the key used on the next line to bind the grid.
            myAdapter.Fill(mDataSet, "Arcode")
            GridControlArcode.DataSource = mDataSet.Tables("Arcode")
            myConn.Close()
        Catch ex As Exception
            ' Any failure in opening, querying or binding ends up here, and the connection is
            ' closed so the next handler can reuse the shared myConn.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking an Arcode row asks for that code's record to be opened; both shared fields
    ''' are set before the timer starts, and any error is swallowed with no message.
    ''' </summary>
    Private Sub GridViewArcode_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewArcode.DoubleClick
        Try
            myFormParameterStrA = GridViewArcode.GetFocusedRowCellValue("Arcode")
            myFormDataShow = "Frm_arcode"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Works like the Arcode double-click but takes the key from the contact grid, so both grids
    ''' open the same Frm_arcode target.
    ''' </summary>
    Private Sub GridViewContact_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewContact.DoubleClick
        Try
            myFormParameterStrA = GridViewContact.GetFocusedRowCellValue("Arcode")
            myFormDataShow = "Frm_arcode"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar Go button does the same job as a double-click, but picks the grid from the
    ''' active tab.
    ''' </summary>
    Private Sub ToolStripGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripGo.Click
        GoOpen()
    End Sub
    ''' <summary>
    ''' For the selected tab, checks the master grid first and then its detail grid, and opens the
    ''' first one whose focused key is not blank. Tab 0 uses Arcode and tabs 1 to 5 use Docno. Exit
    ''' Sub stops after the first match. If neither grid has a key, or a cell value cannot be
    ''' trimmed, nothing happens and the empty Catch hides the error.
    ''' </summary>
    Private Sub GoOpen()
        Try
            If TabControl.SelectedIndex = 0 Then
                ' Trim of a missing cell value gives an empty string, so a grid with no focused
                ' row falls through to the detail grid.
                If Trim(GridViewArcode.GetFocusedRowCellValue("Arcode")).Length > 0 Then
                    myFormParameterStrA = GridViewArcode.GetFocusedRowCellValue("Arcode")
                    myFormDataShow = "Frm_arcode"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
                If Trim(GridViewContact.GetFocusedRowCellValue("Arcode")).Length > 0 Then
                    myFormParameterStrA = GridViewContact.GetFocusedRowCellValue("Arcode")
                    myFormDataShow = "Frm_arcode"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If

            End If
            ' Tabs 1 to 5 repeat the tab 0 pattern with Docno keys, and each tab maps to its own
            ' target form name: Frm_task, Frm_note, Frm_callcenter, Frm_arappoint and Frm_message.
            If TabControl.SelectedIndex = 1 Then
                If Trim(GridViewTask.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewTask.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_task"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
                If Trim(GridViewTaskdetail.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewTaskdetail.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_task"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
            End If
            If TabControl.SelectedIndex = 2 Then
                If Trim(GridViewNote.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewNote.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_note"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
                If Trim(GridViewNoteDetail.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewNoteDetail.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_note"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
            End If
            If TabControl.SelectedIndex = 3 Then
                If Trim(GridViewCallcenter.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewCallcenter.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_callcenter"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
                If Trim(GridViewCallcenterdetail.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewCallcenterdetail.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_callcenter"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
            End If
            If TabControl.SelectedIndex = 4 Then
                If Trim(GridViewAppoint.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewAppoint.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_arappoint"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
                If Trim(GridViewAppointdetail.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewAppointdetail.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_arappoint"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
            End If
            If TabControl.SelectedIndex = 5 Then
                If Trim(GridViewMessage.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewMessage.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_message"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
                If Trim(GridViewMessagedetail.GetFocusedRowCellValue("Docno")).Length > 0 Then
                    myFormParameterStrA = GridViewMessagedetail.GetFocusedRowCellValue("Docno")
                    myFormDataShow = "Frm_message"
                    Frm_main.TimerShow.Interval = 100
                    Frm_main.TimerShow.Enabled = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub BtnSeekTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekTask.Click
        ' The task head grid is searched first, then SetTempTaskdetail runs once SeekTask has
        ' rebound the grids.
        SeekTask(TxtTaskbeginday.DateTime, TxtTaskendday.DateTime, ComboTaskstatus.Text)
        SetTempTaskdetail()
    End Sub
    ''' <summary>
    ''' Clears the task detail grid and then fills the task head grid from the given dates and
    ''' status. Administrators (myUserLevel "A") read Taskhead directly. Other users read
    ''' View_taskpolicy, limited to rows for their own person code or with Policylevel '1'. Dates
    ''' are spliced into the SQL through SeekDate, while the user code and the status travel as
    ''' parameters.
    ''' </summary>
    Private Sub SeekTask(ByVal mBeginday As Date, ByVal mEndday As Date, ByVal mTaskstatus As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySelectQuery As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim ds As DataSet
            ' Matching on a fixed literal Docno rebinds the detail grid to the Taskdetail columns,
            ' so lines from a previously selected task no longer show unless some row carries that
            ' value.
            mySelectQuery = "Select * From Taskdetail Where Docno='XXBLANKXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySelectQuery, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySelectQuery, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySelectQuery, myConn)
            End Select
            ds = New DataSet
            myAdapter.Fill(ds, "Taskdetail")
            GridControlTaskdetail.DataSource = ds.Tables("Taskdetail")

            ' "ALL" returns every status except '5'. A single status filters on exactly that
            ' status, so '5' is shown only when it is chosen explicitly.
            If mTaskstatus = "ALL" Then
                If myUserLevel = "A" Then
                    mySelectQuery = "Select * From Taskhead Where Dateupdate Between " & SeekDate(mBeginday) & " "
                    mySelectQuery &= " And " & SeekDate(mEndday) & " And Taskstatus<>'5'"
                    mySelectQuery &= " Order By Docno,Dateupdate"
                Else
                    ' Group By on every selected column collapses duplicate rows that the view can
                    ' return when one task matches several policy rows.
                    mySelectQuery = "Select Docno,Dateupdate,Arcode,Arname,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy Where (Personcode=@Usercode Or  Policylevel='1' )"
                    mySelectQuery &= " And Dateupdate Between " & SeekDate(mBeginday) & " "
                    mySelectQuery &= " And " & SeekDate(mEndday) & " And Taskstatus<>'5' "
                    mySelectQuery &= " Group By Docno,Dateupdate,Arcode,Arname,Tasksubject,Taskstatus,Percentcomplete Order By Docno,Dateupdate"
                End If
            Else
                If myUserLevel = "A" Then
                    mySelectQuery = "Select * From Taskhead Where Dateupdate Between " & SeekDate(mBeginday) & " "
                    mySelectQuery &= " And " & SeekDate(mEndday) & " "
                    mySelectQuery &= " And Taskstatus=@Taskstatus "
                    mySelectQuery &= " Order By Docno,Dateupdate"
                Else
                    mySelectQuery = "Select  Docno,Dateupdate,Arcode,Arname,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy Where (Personcode=@Usercode Or  Policylevel='1' )"
                    mySelectQuery &= " And Dateupdate Between " & SeekDate(mBeginday) & " "
                    mySelectQuery &= " And " & SeekDate(mEndday) & " "
                    mySelectQuery &= " And Taskstatus=@Taskstatus "
                    mySelectQuery &= " Group By Docno,Dateupdate,Arcode,Arname,Tasksubject,Taskstatus,Percentcomplete Order By Docno,Dateupdate"
                End If
            End If
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' Both named markers become "?", and OleDb binds by position. In every query
                    ' text @Usercode comes before @Taskstatus, which matches the order in which
                    ' the parameters are added below.
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Replace(Replace(mySelectQuery, "@Usercode", "?"), "@Taskstatus", "?"), myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySelectQuery, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySelectQuery, myConn)
            End Select
            ' InStr checks the text that still holds the named markers, even on the OleDb path, so
            ' each parameter is added only when its query uses it. For example, an administrator
            ' with "ALL" gets no parameters at all.
            If InStr(mySelectQuery, "@Usercode") > 0 Then myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", "" & myUserCode)
            ' Only the first character of the combo text is sent. For example, a status text of "3
            ' Done" would bind "3".
            If InStr(mySelectQuery, "@Taskstatus") > 0 Then myAdapter.SelectCommand.Parameters.AddWithValue("@Taskstatus", Mid(mTaskstatus, 1, 1))
            ds = New DataSet
            ' The table name "Taskhead" is used for both the administrator and view queries, so
            ' the grid binding on the next line works for either.
            myAdapter.Fill(ds, "Taskhead")
            GridControlTask.DataSource = ds.Tables("Taskhead")
            myConn.Close()

        Catch ex As Exception
            ' A failure in either query leaves whatever the grids already showed, except the
            ' detail grid if it was already rebound, and closes the shared connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
