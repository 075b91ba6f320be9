' This part of the program-log form fills the two filter combo boxes from the log table and routes
' keyboard shortcuts and toolbar clicks. It also deletes the log rows that match the date range
' and filters, inside a transaction, and loads a Stimulsoft report with the matching rows for
' preview or design. Each database method makes a new connection of the provider chosen by
' myDatabasetype (0 OLE DB, 1 SQL Server, 2 MySQL), opens it with myStrConn and closes it before
' returning. The fields myConn, myCmd, myTr, myAdapter and mySqldr are shared and reassigned on
' every call. Delete and print build the same filter, turning each combo into a prefix LIKE
' pattern.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient


Partial Public Class Frm_programlog
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reloads the filter choices; the event list comes from the database, while the event-data
    ''' codes are fixed.
    ''' </summary>
    Private Sub SetEvent()
        ''------------------------------------------------------------------------------
        ''   SetEvent
        ''------------------------------------------------------------------------------
        Dim mSQL As String = ""

        ' The provider number picks matching connection and command classes, so the command can be
        ' bound to the connection later.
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
        Try
            With myConn
                Dim mBusy As Boolean
                ' A connection string can only be set while the connection is closed, so an open
                ' connection is closed first.
                mBusy = myConn.State = ConnectionState.Open
                If mBusy = True Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With

            ' Grouping on Systemevent gives each distinct event name once, sorted, so the combo
            ' gets one entry per name.
            mSQL = "Select  Systemevent From Programlog " & _
                   " Group by Systemevent  Order By Systemevent "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            '--!
            ComboSystemevent.Items.Clear()
            ' The first entry is an "all" item in Thai or English; DeleteData and PrintData
            ' recognise either text and use an empty prefix, so the pattern becomes just "%".
            If myLanguage = "TH" Then
                ComboSystemevent.Items.Add("ทั้งหมด")
            Else
                ComboSystemevent.Items.Add("All")
            End If
            Do While mySqldr.Read
                ComboSystemevent.Items.Add((mySqldr.Item("Systemevent")))
            Loop
            mySqldr.Close()

            '--!
            ComboEventdata.Items.Clear()
            ' Each event-data entry starts with a one-letter code; DeleteData and PrintData keep
            ' only that first character, so "E = Edit" becomes the pattern "E%". Index 0 is the
            ' "all" entry in both languages.
            If myLanguage = "TH" Then
                ComboEventdata.Items.Add("ทั้งหมด")
                ComboEventdata.Items.Add("A = Add")
                ComboEventdata.Items.Add("E = Edit")
                ComboEventdata.Items.Add("D = Delete")
                ComboEventdata.Items.Add("P = Print")
                ComboEventdata.Items.Add("S = Design")
            Else
                ComboEventdata.Items.Add("All")
                ComboEventdata.Items.Add("A = Add")
                ComboEventdata.Items.Add("E = Edit")
                ComboEventdata.Items.Add("D = Delete")
                ComboEventdata.Items.Add("P = Print")
                ComboEventdata.Items.Add("S = Design")
            End If
            myConn.Close()

        Catch myException As System.Exception
            ' On any failure the message is shown and the connection closed, so the combos may be
            ' left partly filled.
            Windows.Forms.MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Runs while KeyPreview is on. Enter and Down send Tab to move focus forward, Up sends
    ''' Shift+Tab, and F3 to F9 start the same actions as the toolbar.
    ''' </summary>
    Private Sub Frm_programlog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F3 Then               '-- Delete
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then               '-- Clear
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then              '-- Print
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then               '-- Design 
            PrintData("D")
        ElseIf e.KeyCode = Keys.F7 Then               '-- Search
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then               '-- Exit
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then    '-- Set Language
            If myVersion = "SS" Then
            Else
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_programlog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '-- <Enter> 
        If e.KeyChar = Chr(13) Then
            ' Enter has already been turned into Tab in KeyDown, so the key press is marked
            ' handled and the focused control does not process it as well.
            e.Handled = True
        End If
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Preview is off while the grid has focus, so the form's KeyDown does not turn Enter and
        ' the arrow keys into Tab there; GridView_KeyDown handles the function keys instead.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub


    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        Else
            Return "@" & mName
        End If
    End Function

    Private Sub DeleteData()
        ''------------------------------------------------------------------------------
        ''  DeleteData
        ''------------------------------------------------------------------------------

        Dim mSQL, mEventdata As String
        ' A permission flag of "N" quietly stops the delete before the user is asked to confirm.
        If mCandelete = "N" Then
            Exit Sub
        End If

        If Windows.Forms.MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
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

        mSQL = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                Dim mBusy As Boolean
                mBusy = myConn.State = ConnectionState.Open
                If mBusy = True Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With
            ' The delete runs in a ReadCommitted transaction that is committed only after
            ' ExecuteNonQuery succeeds.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim mSyse As String = ""
            If ComboSystemevent.Text = "ทั้งหมด" Or ComboSystemevent.Text = "All" Then
                mSyse = ""
            Else
                mSyse = ComboSystemevent.Text
            End If
            ' The event-data filter is chosen by index rather than text, so the "all" entry is
            ' found in either language.
            If ComboEventdata.SelectedIndex = 0 Then
                mEventdata = ""
            Else
                mEventdata = Mid(ComboEventdata.Text, 1, 1)
            End If
            ' The date bounds go into the SQL text through SeekDate, while both filters are sent
            ' as parameters. For example, event "Login" with "D = Delete" gives "Login%" and "D%".
            ' With both set to all, the patterns are "%" and "%", so every row in the date range
            ' is deleted. A prefix also matches longer names, such as "Login2".
            mSQL = "Delete From Programlog " & _
                   "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " " & _
                   "And " & SeekDate(TxtEndday.DateTime) & _
                   " And Systemevent  Like " & ParamName("Syse") & " "
            mSQL = mSQL & "And Eventdata  Like " & ParamName("Eventdata") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                ' The parameters are added in the same order as the placeholders, which OLE DB
                ' needs.
                .Parameters.AddWithValue(ParamName("Syse"), mSyse & "%")
                .Parameters.AddWithValue(ParamName("Eventdata"), mEventdata & "%")
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            ClearText()
        Catch myException As System.Exception
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback errors are ignored so that the first error message is the one the user has
            ' already seen.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The cursor is reset and the connection closed on every path, including an early
            ' failure.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report after checking mCanprint; any other value opens the designer after
    ''' checking mCandesign.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ''-------------------------------------------------------------------------------
        ''   PrintData
        ''-------------------------------------------------------------------------------
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' Only the connection is created here; the select command is created with the adapter
        ' further down.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim reportx As New Stimulsoft.Report.StiReport
        Dim mRepfile, mSQL As String
        ' The report layout is read from Rep_programlog.mrt under myReportPath.
        mRepfile = myReportPath & "\" & "Rep_programlog.mrt"
        mSQL = ""

        Dim mSyse As String = ""
        Dim mEventdata As String = ""
        If ComboSystemevent.Text = "ทั้งหมด" Or ComboSystemevent.Text = "All" Then
            mSyse = ""
        Else
            mSyse = ComboSystemevent.Text
        End If
        If ComboEventdata.SelectedIndex = 0 Then
            mEventdata = ""
        Else
            mEventdata = Mid(ComboEventdata.Text, 1, 1)
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                Dim mBusy As Boolean
                mBusy = myConn.State = ConnectionState.Open
                If mBusy = True Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With

            ' Uses the same filter as DeleteData, ordered by date, time, event and event data for
            ' the report.
            mSQL = "Select * From Programlog " & _
                  "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " " & _
                  "And " & SeekDate(TxtEndday.DateTime) & " And Systemevent  Like " & ParamName("Syse") & " And Eventdata  Like " & ParamName("Eventdata") & " " & _
                  " Order by Days,Times,Systemevent,Eventdata"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
            End Select
            ' Added in placeholder order, which matters for OLE DB.
            myAdapter.SelectCommand.Parameters.AddWithValue(ParamName("Syse"), mSyse & "%")
            myAdapter.SelectCommand.Parameters.AddWithValue(ParamName("Eventdata"), mEventdata & "%")
            Dim mDataset As New DataSet
            ' Fill loads the rows into a table named "Programlog", the name the report data is
            ' registered under.
            myAdapter.Fill(mDataset, "Programlog")

            ' An empty result stops only the preview; the designer still opens with no rows so the
            ' layout can be edited.
            If mChkprintdata = "P" Then
                If mDataset.Tables("Programlog").Rows.Count() = 0 Then
                    Cursor.Current = Cursors.Default
                    Windows.Forms.MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The layout must be loaded and compiled before the variables are set. The names
            ' Showcondition, Showcondition2, Companyname and Printname must match variables in the
            ' .mrt file.
            With reportx
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(mRepfile)
                .Compile()

                If myLanguage = "TH" Then
                    .Item("Showcondition") = "ตั้งแต่วันที่ : " & TxtBeginday.DateTime.Date & "     ถึงวันที่ : " & TxtEndday.DateTime.Date & " "
                Else
                    .Item("Showcondition") = "Begin Date : " & TxtBeginday.DateTime.Date & "     To Date : " & TxtEndday.DateTime.Date & " "
                End If
                ' The second condition line shows the combo texts as displayed, with English
                ' labels in both languages.
                .Item("Showcondition2") = "System Event : " & ComboSystemevent.Text & "     Event Data : " & ComboEventdata.Text & " "
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName

                .RegData(mDataset)
                If mChkprintdata = "P" Then
                    ' Show opens the preview window and Design opens the report designer on the
                    ' same data.
                    .Show()
                Else
                    .Design()
                End If
                myConn.Close()
            End With
        Catch myException As System.Exception
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the form's function keys while KeyPreview is off. Enter and the arrow keys are not
    ''' handled, so the grid keeps its own navigation.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        '------------------------------------------------------------------------------
        '  KeyDown
        '------------------------------------------------------------------------------
        If e.KeyCode = Keys.F3 Then               ' Delete
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then               ' Clear
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then              '-- Print
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then               '-- Design 
            PrintData("D")
        ElseIf e.KeyCode = Keys.F7 Then               ' Search
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then               ' Exit
            Me.Close()
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    ''' <summary>
    ''' Changing either filter runs the search again at once.
    ''' </summary>
    Private Sub ComboSystemevent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSystemevent.SelectedIndexChanged
        SeekData()
    End Sub

    Private Sub ComboEventdata_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboEventdata.SelectedIndexChanged
        SeekData()
    End Sub
End Class
