' Loads a tracking record by reference document into the form and prints or designs its report,
' with grid buttons for editing the detail lines. ShowTrack reads the Trackhead row into the
' fields and binds the Trackdetail rows to the grid. PrintData reads View_track for the reference
' shown in TxtRefdoc and writes a log entry before opening the report. Both methods share the
' form-level connection, command, adapter and reader. They rebuild these for the provider chosen
' by myDatabasetype, so a connection must be opened before any command runs on it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form
#Region "Custom Function"
    Private Sub ShowTrack(ByVal SeekCode As String)
        ' An empty code returns at once, so no provider objects are created and the form is left
        ' as it was.
        If SeekCode.Length = 0 Then Exit Sub
        ' Values 0, 1 and 2 choose OleDb, SQL Server or MySQL objects. Any other value creates
        ' nothing and reuses whatever objects the shared fields already hold.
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

        Dim sqlstr As String = ""
        ' OleDb takes positional "?" placeholders and ignores parameter names, so the same
        ' "@Refdoc" name added later works for all three providers.
        Dim mParam As String = If(myDatabasetype = 0, "?", "@Refdoc")
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlstr = "Select * From Trackhead Where Refdoc=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Parameters.AddWithValue("@Refdoc", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' When no header row matches, the fields and the grid keep their previous contents and
            ' the form title is not changed.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' SetMode builds the title from the stored form text, so a found record puts the
                ' form into edit mode.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtRefdoc.Text = mySqldr.Item("Refdoc")
                TxtRefday.DateTime = mySqldr.Item("Refday")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                ComboArprovince.Text = mySqldr.Item("Arprovince")
                TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtArmobile.Text = mySqldr.Item("Armobile")
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtArmail.Text = mySqldr.Item("Armail")
                TxtArweb.Text = mySqldr.Item("Arweb")
                TxtContactcode.Text = mySqldr.Item("Contactcode")
                TxtContactdes.Text = mySqldr.Item("Contactdes")
                TxtUsercode.Text = mySqldr.Item("Usercode")
                TxtUsername.Text = mySqldr.Item("Username")
                ComboTrackstatus.Text = mySqldr.Item("Trackstatus")
                TxtTrackcode.Text = mySqldr.Item("Trackcode")
                TxtTrackdes.Text = mySqldr.Item("Trackdes")
                TxtOpportunities.Value = mySqldr.Item("Opportunities")
                TxtOppvalue.Value = mySqldr.Item("Oppvalue")
                TxtQuotationdoc.Text = mySqldr.Item("Quotationdoc")
                TxtComments1.Text = mySqldr.Item("Comments1")
                TxtComments2.Text = mySqldr.Item("Comments2")
                ' The reader is closed before the adapter runs, because the connection must be
                ' free of an open reader before it can serve the detail query.
                mySqldr.Close()

                sqlstr = "Select * From Trackdetail Where Refdoc=" & mParam & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(sqlstr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(sqlstr, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(sqlstr, myConn)
                End Select
                ' The detail query uses the same reference code and placeholder style as the
                ' header query.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Refdoc", SeekCode)
                Dim mydataset As New DataSet
                myAdapter.Fill(mydataset, "Trackdetail")
                ' The grid is bound to this new table, so rows added or removed by the buttons
                ' below change only this in-memory copy.
                GridControlDetail.DataSource = mydataset.Tables("Trackdetail")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure in opening, querying or filling a field is reported with the mErrorMsg
            ' prefix, and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" prints and is gated by mCanprint, while any other value opens the designer and is
        ' gated by mCandesign. A flag of "N" ends the call silently.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim myRep As New Stimulsoft.Report.StiReport
        ' The report template is read from the Rep_track.mrt file in the configured report folder.
        Dim mReportfile As String = myReportPath & "\Rep_track.mrt"
        Dim mySql As String = ""
        Dim mParam As String = If(myDatabasetype = 0, "?", "@Refdoc")
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From View_track where Refdoc=" & mParam & " Order By Refdoc "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            ' The reference is taken from TxtRefdoc, so it is the record currently loaded by
            ' ShowTrack that gets printed.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
            Dim mydataset As New DataSet
            myAdapter.Fill(mydataset, "View_track")

            ' An empty result shows the not-found message and returns before any log entry is
            ' written. The Finally block still runs on this exit.
            If mydataset.Tables("View_track").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            myRep.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myRep.Load(mReportfile)
            ' The report is compiled before its Companyname and Printname variables are set, and
            ' then the dataset is registered as its data.
            myRep.Compile()
            myRep("Companyname") = myCompanyName
            myRep("Printname") = myUserName
            myRep.RegData(mydataset)

            ' The log entry is written inside this transaction and committed before Show or
            ' Design opens, so no lock is held while the window is open.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A print is logged with action code "P" and a design session with "S". The logging
            ' routine is chosen by provider type and joins the shared transaction.
            If mChkprintdata = "P" Then
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtRefdoc.Text, "P", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtRefdoc.Text, "P", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtRefdoc.Text, "P", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                myRep.Show()
            Else
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtRefdoc.Text, "S", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtRefdoc.Text, "S", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtRefdoc.Text, "S", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                myRep.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' This runs on success, on error and on the early exit, so the cursor is always
            ' restored and the connection closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' The highest Item value is found by scanning every grid row, and Val turns blank or
        ' non-numeric cells into 0. For example, items 1, 3 and 2 give a maximum of 3, so the new
        ' line gets 4.
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "Item")))))
        Next
        GridViewDetail.AddNewRow()
        ' The line number is one above the highest existing line number, so numbering follows
        ' the order of adding.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mMaxItem + 1)
        ' The new line is stamped with the current date and time, and Timenow supplies the time
        ' column.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Trackday"), Date.Now)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Tracktime"), Timenow())
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "")
        ' The next follow-up defaults to two days after the current date and time.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Nextday"), DateAdd(DateInterval.Day, 2, Date.Now))
        ' Starting a second new row ends editing of the first, so its values are kept. The blank
        ' row just started is then deleted.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Only the focused row is removed. The remaining Item numbers are not renumbered, so gaps
        ' can appear.
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub
#End Region
End Class
