' Prints, designs and edits an Arcode record and the rows in its grids. Print and Design both call
' PrintData. PrintData checks the form's permission flags and opens the shared connection for the
' configured database type. It then fills one DataSet with the Arcode row and its four child
' tables, keyed by TxtArcode, loads the Stimulsoft layout, writes a log row inside a transaction,
' and shows either the preview or the designer. The grid handlers add and delete rows, renumber
' contact items and fill file-path cells. They also switch the form's KeyPreview off while any
' grid has focus.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Stimulsoft.Report

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The print button passes "P", so PrintData applies both the print permission and the policy
    ''' check.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    ''' <summary>
    ''' Mode "P" previews the report and logs "P". Any other value opens the designer and logs "S".
    ''' For example, the Design button passes "D", which needs mCandesign not to be "N" and skips
    ''' ChkPolicy.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        '1. Check mCanprint or mCandesign = "N"
        If mChkprintdata = "P" Then
            ' Both permission exits are silent and happen before any connection is created.
            If mCanprint = "N" Then
                Exit Sub
            End If

            '2. Chk Policy Print
            If Not ChkPolicy() Then
                MessageBox.Show(mNotPolicyprintMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
            '2. Connect 
            Select Case myDatabasetype
                ' 0 selects OLE DB, 1 SQL Server and 2 MySQL. Any other value leaves myConn as it
                ' was, and the later provider switches then create no adapter.
                Case 0
                    myConn = New OleDbConnection
                Case 1
                    myConn = New SqlConnection
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
            End Select

        Dim myReport As New StiReport
        ' The layout is read from myReportPath when the report is built. A missing or unreadable
        ' file raises an exception that the Catch below reports.
        Dim mReportlayout As String = myReportPath & "\Rep_arcode.mrt"
        Dim mCmd As String = ""

        Try
            '4. Massage
            Cursor.Current = Cursors.WaitCursor

            '5. Open Connect
            With myConn
                ' ADO.NET does not allow ConnectionString to change while the connection is open,
                ' so an open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '6.DataAdapter
            mCmd = "Select * From Arcode  Where Arcode=@Arcode "
            ' Each query gets a new adapter and command of the same provider as myConn. OLE DB
            ' binds parameters by position, which works here because every query has exactly one.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mCmd, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mCmd, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCmd, myConn)
            End Select
            ' The code is bound as a parameter value, not joined into the SQL text.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)


            Dim myDataset As New DataSet
            ' The table names given to Fill become the DataSet table names that RegData hands to
            ' the report.
            myAdapter.Fill(myDataset, "Arcode")
            '--------------------------------------------------------
            mCmd = "Select * From Arcontact Where Arcode=@Arcode Order by Arcontactitem "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mCmd, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mCmd, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCmd, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myAdapter.Fill(myDataset, "Arcontact")
            '-------------------------------------------------------- 
            mCmd = "Select * From Arlike Where Arcode=@Arcode Order by Likecode "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mCmd, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mCmd, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCmd, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myAdapter.Fill(myDataset, "Arlike")
            '--------------------------------------------------------
            mCmd = "Select * From Arunlike Where Arcode=@Arcode Order by Unlikecode "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mCmd, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mCmd, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCmd, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myAdapter.Fill(myDataset, "Arunlike")

            '--------------------------------------------------------
            mCmd = "Select * From Arcomments Where Arcode=@Arcode Order by Arcommentsitem"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mCmd, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mCmd, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCmd, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myAdapter.Fill(myDataset, "Arcomments")

            '9. Check Reflash Data
            If myDataset.Tables("Arcode").Rows.Count = 0 Then
                ' When no header row matches the code, nothing is rendered and no log row is
                ' written. The connection closes here and again in Finally.
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            '10. Design Report
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.Vb
            ' Compile runs after Load and before the two values are set, so the values land on the
            ' compiled report that Show or Design uses.
            myReport.Load(mReportlayout)
            myReport.Compile()

            '11.Add Field
            myReport("Companyname") = myCompanyName
            ' Companyname and Printname are report variables taken from the session's company and
            ' user.
            myReport("Printname") = myUserName
            ' All five filled tables are registered together, including child tables that may be
            ' empty.
            myReport.RegData(myDataset)

            '###########################################
            '11. Begin Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '12. Print Document>Save SaveLogfile
            '13. Design Document>Save SaveLogfile
            If mChkprintdata = "P" Then
                ' The log row is written on the same connection inside myTr, with the form title,
                ' form name and record code. The commit comes before the preview opens.
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "P", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "P", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "P", "", myConn, myCmd, myTr)
                End Select

                '-----------------------------
                '14. Print Document
                myTr.Commit()
                myReport.Show()
            Else
                ' Design mode records the action as "S" rather than "P".
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "S", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "S", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "S", "", myConn, myCmd, myTr)
                End Select

                '-----------------------------
                '14. Design Document
                myTr.Commit()
                myReport.Design()
            End If

            '15. Close Connect
            myConn.Close()
            ' Close has no effect on a connection that is already closed, so the repeated closes
            ' here and in Finally are harmless.
            myConn.Close()

            '###########################################
        Catch ex As Exception
            ' Any failure in the layout, the queries or the logging ends up here, and its message
            ' is added to mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Finally restores the cursor and closes the connection on every path, including the
            ' not-found exit.
            myConn.Close()

        End Try

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' The design button passes "D", so it needs only the design permission.
        PrintData("D")
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        '1. Clos Form
        Me.Close()
    End Sub
 
    Private Sub BtnAdditemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemlike.Click
        ' The new like row's three text cells start as empty strings instead of being left unset.
        GridViewLike.AddNewRow()
        GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likecode"), "")
        GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likedes"), "")
        GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likecomments"), "")
    End Sub

    Private Sub BtnDeleteitemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemlike.Click
        ' Only the focused row is removed from the grid; the database is not touched here.
        GridViewLike.DeleteRow(GridViewLike.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Before a contact row is removed, the first history row with the same HistorylinkID is set to
    ''' -99999, which detaches it from the deleted contact. Only that one history row changes.
    ''' </summary>
    Private Sub BtnDeleteitemfile_Click(sender As System.Object, e As System.EventArgs) Handles BtnDeleteitemcontact.Click 
        If dsHistory.Tables("Arhistory").Rows.Count > 0 Then
            For myloop As Integer = 0 To dsHistory.Tables("Arhistory").Rows.Count - 1
                If dsHistory.Tables("Arhistory").Rows(myloop)("HistorylinkID") = GridViewContact.GetFocusedRowCellValue("HistorylinkID") Then
                    dsHistory.Tables("Arhistory").Rows(myloop)("HistorylinkID") = -99999
                    Exit For
                End If
            Next
        End If
        GridViewContact.DeleteRow(GridViewContact.FocusedRowHandle)
    End Sub

    Private Sub BtnAdjitemfile_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdjitemcontact.Click
        ' Walks the focused row from top to bottom and writes 1 to RowCount into Arcontactitem in
        ' display order. For example, three rows numbered 2, 5 and 9 become 1, 2 and 3. Focus then
        ' returns to the first row.
        GridViewContact.MoveFirst()
        For myloop As Integer = 1 To GridViewContact.RowCount
            GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactitem"), myloop)
            GridViewContact.MoveNext()
        Next
        GridViewContact.MoveFirst()
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        ' Cancelling the dialog leaves the Makplanfilepath cell of the focused contact row
        ' unchanged.
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Makplanfilepath"), OpenFileDialog.FileName)

    End Sub

    Private Sub GridViewContact_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewContact.GotFocus
        ' With KeyPreview off, the form no longer receives key events before the grid's editors.
        ' Each grid's LostFocus turns it back on.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewContact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewContact.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewLike_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewLike.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewLike_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewLike.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewUnlike_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewUnlike.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewUnlike_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewUnlike.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewDoclink_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDoclink.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDoclink_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDoclink.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewPolicy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewPolicy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' The button on the Doclinkdes column opens the linked file.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit4.ButtonClick
        Try
            ' Len of a null cell is 0, so an empty path is skipped. Process.Start(String) opens
            ' the file with its associated program.
            If Len(GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath")) > 0 Then
                Process.Start(GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath"))
            End If
        Catch ex As Exception
            ' Files that cannot be opened, or programs that fail to start, produce a warning
            ' instead of an unhandled exception.
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The button on the Doclinkfilepath column picks the file; an empty description takes the
    ''' file name.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit5.ButtonClick
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        ' The description is checked before the path is written, so only an empty description
        ' takes the file name and an existing one is kept.
        If OpenFileDialog.ShowDialog() = DialogResult.OK AndAlso OpenFileDialog.FileName.Length > 0 Then
            If Len(GridViewDoclink.GetFocusedRowCellValue("Doclinkdes")) = 0 Then
                GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Doclinkdes"), OpenFileDialog.FileName)
            End If
            GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Doclinkfilepath"), OpenFileDialog.FileName)
        End If
        ' KeyPreview stays off after the dialog closes, matching the state a focused grid sets.
        Me.KeyPreview = False
    End Sub

    Private Sub BtnAdditemunlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemunlike.Click
        ' The new unlike row starts with empty strings in its code, description and comment cells.
        GridViewUnlike.AddNewRow()
        GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikecode"), "")
        GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikedes"), "")
        GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikecomments"), "")
    End Sub

    Private Sub BtnDeleteitemunlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemunlike.Click
        GridViewUnlike.DeleteRow(GridViewUnlike.FocusedRowHandle)
    End Sub

    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        ' The lookup form is modal. After it closes, the chosen code is read from
        ' myFormParameterStrA and passed to ShowLikecode to fill the focused like row.
        Dim SearchForm As New Frm_seeklikecode
        SearchForm.Location = New Point(129, 101)
        SearchForm.ShowDialog(Me)
        SearchForm.Dispose()

        Me.KeyPreview = False
        ShowLikecode(myFormParameterStrA)
    End Sub

    Private Sub GridViewLike_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewLike.CellValueChanged
        Dim mItemcode As String

        ' While mChkLoop is False, cell changes in the like grid trigger no lookup.
        If Not mChkLoop Then
            Exit Sub
        End If

        If e.Column.Name = "Likecode" Then
            ' A null or DBNull value becomes an empty string, so ShowLikecode always receives a
            ' String.
            mItemcode = If(e.Value Is Nothing OrElse IsDBNull(e.Value), "", CStr(e.Value))
            ShowLikecode(mItemcode)
        End If
    End Sub
End Class
