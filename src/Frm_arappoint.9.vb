' Prints and designs the appointment report, and handles the buttons that edit the three detail
' grids for items, persons and attached files. PrintData opens a connection of the provider chosen
' by myDatabasetype and loads the View_arappoint rows for the current TxtDocno. It binds them to a
' Stimulsoft report and writes a log row in a transaction before opening the viewer or designer.
' Person and sector codes are chosen in modal seek forms, and the choice is read back from the
' shared myFormParameterStrA before the lookup runs. The connection, command, adapter, reader and
' transaction are form-wide fields that each method replaces or reconnects with myStrConn before
' use.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports MySql.Data.MySqlClient

Imports Stimulsoft.Report
Imports Stimulsoft.Base
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Components

Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form


#Region ""
    ''' <summary>
    ''' Passing "P" makes PrintData check print rights and the policy, and log the action as "P".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    ''' <summary>
    ''' Any value other than "P" is treated as design: it is gated by mCandesign and logged as "S".
    ''' In either mode the method returns silently when the matching right is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim DaReport As DataSet
        Dim Report As StiReport
        Dim ReportFile As String
        Dim mSql As String
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
            ' ChkPolicy runs just before mChkPolicy is tested, so the test sees the value it
            ' leaves. When that value is False, a warning is shown and nothing is queried.
            ChkPolicy()
            If mChkPolicy = False Then
                MessageBox.Show(mNotPolicyprintMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' The provider follows myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any
        ' other value leaves myConn as it already was.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Report = New StiReport
        ReportFile = myReportPath & "\Rep_arappoint.mrt"
        mSql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position rather than by name, so @Docno still binds
            ' correctly because it is the only parameter.
            mSql = "Select * From View_arappoint where Docno=@Docno Order By Docno"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            DaReport = New DataSet
            ' The rows are filled into a table named View_arappoint, and the empty check on the
            ' next line reads that same table by name.
            myAdapter.Fill(DaReport, "View_arappoint")
            ' When no row matches the document number, a warning is shown and the method returns.
            ' The Finally block still resets the cursor and closes the connection.
            If DaReport.Tables("View_arappoint").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            Report.ScriptLanguage = StiReportLanguageType.VB
            Report.Load(ReportFile)

            ' The Companyname and Printname variables are assigned after Compile, on the compiled
            ' report, and the data set is registered last.
            Report.Compile()
            Report("Companyname") = myCompanyName
            Report("Printname") = myUserName
            Report.RegData(DaReport)

            ' The log is written inside this transaction on the same connection as the report
            ' query. Each branch commits before opening the viewer or designer.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Both log branches record the form's caption, the form's name and the document
            ' number, using the action code "P" for print and "S" for design.
            If mChkprintdata = "P" Then
                '//-------------- save log print
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                Report.Show()
            Else
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                Report.Design()
            End If

            ' Commit comes before Show or Design, so the log row is kept even if opening the
            ' viewer or designer throws.
            myConn.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure in opening, querying, loading, compiling or logging ends up here as a
            ' warning, and the viewer and designer are not opened.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Passing "D" sends PrintData down the design path, which needs mCandesign and skips the
    ''' policy check.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

#Region "Sub Controls Event"
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
        TxtDocno.Focus()
    End Sub

    ''' <summary>
    ''' The new row's number is the highest existing AppointItem plus one, and blank or non-numeric
    ''' cells count as 0 through Val. For example, items 1, 2 and 5 give the new row the number 6.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "AppointItem")))))
        Next
        GridViewDetail.AddNewRow()
        ' The item number is one above the highest existing one. After deletes it can leave gaps,
        ' so use the adjust button to renumber.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("AppointItem"), mMaxItem + 1)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Appointdetail"), "")
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Only the focused row is removed. Because new numbers come from the current maximum,
        ' deleting the last row lets its number be reused. For example, deleting item 3 from 1, 2,
        ' 3 means the next added row gets 3 again.
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    Private Sub BtmAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmAdj.Click
        Dim i As Integer
        Dim j As Integer
        GridViewDetail.MoveFirst()
        j = 1
        ' Starting from the first row, each pass writes i into the focused row and then moves
        ' down, so rows run 1 to RowCount in display order. For example, rows numbered 1, 4 and 7
        ' become 1, 2 and 3.
        For i = j To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("AppointItem"), i)
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
    End Sub

    Private Sub BtnAdditemperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemperson.Click
        ' mChkLoop stays False while the blank Personcode and Personname cells are written, and is
        ' set back to True afterwards.
        mChkLoop = False
        GridViewPolicy.AddNewRow()
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemperson.Click
        GridViewPolicy.DeleteRow(GridViewPolicy.FocusedRowHandle)
    End Sub

    Private Sub BtnAdditemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemfile.Click
        ' This follows the same numbering rule as the item grid, applied to Attnfileitem. For
        ' example, files 2 and 3 give the new row the number 4.
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewFile.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewFile.GetRowCellValue(i, "Attnfileitem")))))
        Next
        GridViewFile.AddNewRow()
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfileitem"), mMaxItem + 1)
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfiledes"), "")
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfilepath"), "")
    End Sub

    Private Sub BtnDeleteitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemfile.Click
        GridViewFile.DeleteRow(GridViewFile.FocusedRowHandle)
    End Sub

    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemfile.Click
        Dim i As Integer
        Dim j As Integer
        GridViewFile.MoveFirst()
        j = 1
        ' The file grid is renumbered from 1 in display order, the same way as the item grid.
        For i = j To GridViewFile.RowCount
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfileitem"), i)
            GridViewFile.MoveNext()
        Next
        GridViewFile.MoveFirst()
    End Sub

    ''' <summary>
    ''' The seek form is shown modally at a fixed position. After it closes, its result is read from
    ''' myFormParameterStrA, and a blank value skips the lookup.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        Dim myFrm As New Frm_seekpersoncode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPerson(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Fills the focused person row's code and name from the Personcode table, using the given
    ''' code.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim mSql As String
        ' An empty code returns before mChkLoop or the connection is touched.
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False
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
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=@Personcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When nothing matches, the focused row's cells
            ' are left unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), mySqldr.Item("Personcode"))
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), mySqldr.Item("Personname"))
            End If
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

        ' This resets mChkLoop to True after the Catch too, so a failed lookup does not leave the
        ' flag False.
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' While a grid has focus, KeyPreview is off so that form-level key handling does not receive
    ''' keystrokes before the grid editor does. Each grid's LostFocus handler turns it back on.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewPolicy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewPolicy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewFile_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewFile.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewFile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewFile.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' After a file is picked, its full path goes to Attnfilepath. Attnfiledes gets the bare file
    ''' name only when the description is still empty, so a typed description is kept.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = DialogResult.OK AndAlso OpenFileDialog.FileName.Length > 0 Then
            If Len(GridViewFile.GetFocusedRowCellValue("Attnfiledes")) = 0 Then
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfiledes"), OpenFileDialog.SafeFileName)
            End If
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfilepath"), OpenFileDialog.FileName)
        End If
        ' KeyPreview is switched off again after the dialog, matching the state kept while a grid
        ' holds focus.
        Me.KeyPreview = False
    End Sub

    Private Sub RepositoryItemButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit4.ButtonClick
        Try
            ' When the focused row has a path, Process.Start opens it with the program the shell
            ' associates with it. A missing or unopenable file is reported through the Catch.
            If Len(GridViewFile.GetFocusedRowCellValue("Attnfilepath")) > 0 Then
                System.Diagnostics.Process.Start(GridViewFile.GetFocusedRowCellValue("Attnfilepath"))
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen sector code is passed to ShowArsectorcode, and focus then returns to
    ''' TxtArsectorcode.
    ''' </summary>
    Private Sub BtnSeekArsector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArsector.Click
        Dim myFrm As New Frm_seekarsectorcode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArsectorcode(myFormParameterStrA)
        End If
        TxtArsectorcode.Focus()
    End Sub

    ''' <summary>
    ''' The lookup runs with whatever text is in the box each time focus leaves it, including after
    ''' a code was picked through the seek button.
    ''' </summary>
    Private Sub TxtArsectorcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtArsectorcode.Leave
        ShowArsectorcode(TxtArsectorcode.Text)
    End Sub
#End Region

End Class
