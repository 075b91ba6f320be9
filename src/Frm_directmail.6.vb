' Loads a direct-mail header and its detail lines by code into the form, and prints or designs a
' report for the current code while logging each print or design. ShowDirectmail and PrintData
' both choose Access, SQL Server or MySQL classes from myDatabasetype (0, 1, 2) and share the
' form-level myConn, myAdapter and mySqldr, reopening myConn with myStrConn and closing it before
' returning. PrintData reads TxtDirectmailcode, not a parameter, so it reports the code currently
' shown. While the grid has focus, the form's KeyPreview is off and the grid's own KeyDown handler
' maps function keys to the form's actions.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports MySql.Data

Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

#Region "Deleclare Variable"
#End Region

    Private Sub ShowDirectmail(ByVal SeekCode As String)
        ' An empty code returns at once, leaving the title, text boxes and grid as they were.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        ' The command is recreated on each call, so its Parameters collection starts empty and the
        ' AddWithValue below does not pile up across calls.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySQL
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""
        Try
            With myConn
                ' ADO.NET rejects a ConnectionString change on an open connection, so any open
                ' state is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Directmailhead Where Directmailcode=@Directmailcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' OleDb binds parameters by position rather than name, so with Access only the
                ' order of added parameters matters.
                .Parameters.AddWithValue("@Directmailcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' If no header matches, HasRows is False and the form is left unchanged apart from
            ' closing the reader.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The title switches to Edit mode only when a header row was found.
                Me.Text = SetMode(mFormtext, "Edit")
                Me.TxtDirectmailcode.Text = mySqldr.Item("Directmailcode")
                Me.TxtDirectmaildes.Text = mySqldr.Item("Directmaildes")
                ' The reader is closed before the adapter runs its query on the same connection,
                ' since an open reader blocks further commands there.
                mySqldr.Close()

                ' Detail lines come sorted by Arcode and are bound through a new DataSet, so each
                ' load replaces the grid's previous rows.
                mySQL = "Select * From Directmaildetail Where Directmailcode=@Directmailcode Order by Arcode "
                Select Case myDatabasetype
                    Case 0 'Access
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                    Case 1 'SQL Server
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2 'MySQL
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Directmailcode", SeekCode)

                Dim ds As New DataSet
                myAdapter.Fill(ds, "Directmaildetail")
                GridControlDetail.DataSource = ds.Tables("Directmaildetail")

                mySqldr.Close()
            End If

            ' Closing a reader that is already closed has no effect, so this also covers the
            ' no-header path.
            mySqldr.Close()
            myConn.Close()
        Catch ex As System.Exception
            ' On any error the message is prefixed with mErrorMsg; fields filled before the error
            ' stay on the form.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
    ''' "P" previews the report and any other value opens the designer; a matching mCanprint or
    ''' mCandesign of "N" returns silently with no message.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection
            Case 2 'MySQL
                myConn = New MySqlClient.MySqlConnection
        End Select

        Dim mReport As New StiReport
        Dim shwR As String = myReportPath & "\Rep_directmail.mrt"

        Dim ds As DataSet
        Dim mySQL As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From View_directmail Where Directmailcode=@Directmailcode Order By Arcode "

            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1 'SQL Server
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case 2 'MySQL
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            ' For example, with "DM01" in TxtDirectmailcode the view rows for DM01 are fetched,
            ' even if the header was never loaded.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Directmailcode", Me.TxtDirectmailcode.Text)

            ds = New DataSet
            myAdapter.Fill(ds, "View_directmail")
            ' With no rows the user is warned and the method exits; Finally still resets the
            ' cursor and closes the connection.
            If ds.Tables("View_directmail").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(shwR)
            ' The report is compiled before the Companyname and Printname variables are set, so
            ' the values go into the compiled report.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName

            mReport.RegData(ds)

            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If

            ' The log is written only after Show or Design returns without an exception, inside a
            ' ReadCommitted transaction on the same open connection.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Select Case myDatabasetype
                Case 0 'Access
                    If mChkprintdata = "P" Then
                        ' The action code passed to the log is "P" for print and "S" for design.
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1 'SQL Server
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2 'MySQL
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtDirectmailcode.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select

            ' If a SaveLog call throws, Commit is skipped and control goes to the Catch, which
            ' shows the error.
            myTr.Commit()

            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turning KeyPreview off stops the form from seeing keys first while the grid has focus;
    ''' leaving the grid turns it back on.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewDetail_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub


    ''' <summary>
    ''' Each key is tested separately, so exactly one action runs per press; for example F5 previews
    ''' and F6 designs through PrintData.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If

        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If

        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            ' F12 flips the title's mode through SwitchMode without reloading data.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub BtnSeekArcode_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcode.Click
        ShowArcode()
    End Sub

End Class
