' Event handlers for the call-center form: printing or designing the call report, editing the
' three detail grids (call items, persons and attached files), and looking up person and sector
' codes. PrintData reads the rows of View_callcenter for the document number in TxtDocno through
' OLE DB, SQL Server or MySQL, chosen by myDatabasetype. It passes them to a Stimulsoft report,
' then logs the action in a transaction before showing the viewer or designer. The connection,
' command, adapter, reader and transaction are shared fields that each database method recreates
' or reopens before use. The lookup handlers open a search dialog and afterwards read
' myFormParameterStrA.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    ''' <summary>
    ''' "P" takes the print path; any other value takes the design path, which logs "S" and opens
    ''' the designer. Only "P" requires the print right and a passing policy check; design requires
    ''' only that mCandesign is not "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim rptDs As DataSet
        Dim rptFile As String
        Dim rpt As StiReport
        Dim rptStr As String

        If mChkprintdata = "P" Then
            If (mCanprint = "N") Then Return
            ' mChkPolicy is read right after ChkPolicy runs, so the call must come before the
            ' test.
            Call ChkPolicy()
            If (mChkPolicy = False) Then
                MessageBox.Show(mNotPolicyprintMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        Else
            If (mCandesign = "N") Then Return
        End If

        ' 0 selects OLE DB, 1 SQL Server and 2 MySQL. The same codes pick the adapter, command
        ' type and log writer below.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        rpt = New StiReport
        rptFile = myReportPath & "\Rep_callcenter.mrt"
        rptStr = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OLE DB accepts only positional "?" placeholders, while the SQL Server and MySQL
            ' providers bind the named @Docno.
            rptStr = "Select * From View_callcenter " _
                         & "where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " " _
                         & "Order By Docno,Callitem"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(rptStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(rptStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(rptStr, myConn)
            End Select
            ' One parameter is added under the name "@Docno" for every provider. OLE DB binds it
            ' by position and ignores the name, so the single "?" still receives TxtDocno.Text.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            rptDs = New DataSet
            ' The table name given to Fill is the name under which RegData hands the rows to the
            ' report template.
            myAdapter.Fill(rptDs, "View_callcenter")

            ' When no row matches the document number, the report is never loaded and no log entry
            ' is written. Finally then resets the cursor and closes the already closed connection,
            ' which has no effect.
            If rptDs.Tables("View_callcenter").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Return
            End If

            ' The script language is set before Load and Compile. The variables Companyname and
            ' Printname are assigned only after compiling.
            rpt.ScriptLanguage = StiReportLanguageType.VB
            rpt.Load(rptFile)
            rpt.Compile()

            rpt("Companyname") = myCompanyName
            rpt("Printname") = myUserName
            rpt.RegData(rptDs)

            ' The log entry is written inside this transaction and committed before Show or
            ' Design opens.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            If mChkprintdata = "P" Then
                Select Case myDatabasetype
                    Case 0
                        ' The print action is logged as "P" through the shared myCmd, enlisted in
                        ' myTr, using the writer that matches the provider.
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 1
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 2
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                rpt.Show()
            Else
                Select Case myDatabasetype
                    Case 0
                        ' The design action is logged as "S" so it can be told apart from a print
                        ' in the log.
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 1
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 2
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                rpt.Design()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnAutorun_Click(sender As Object, e As EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Call Rundoc()
        Me.TxtDocno.Focus()
    End Sub

    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            ' Val turns an empty or non-numeric CallItem into 0. For example, items 1, 2 and 5
            ' give a maximum of 5, so the new row gets 6.
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "CallItem")))))
        Next
        GridViewDetail.AddNewRow()
        ' The new line's number is one above the highest existing one. After deletions the numbers
        ' can skip until BtmAdj renumbers them.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("CallItem"), mMaxItem + 1)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Calldes"), "")
    End Sub

    Private Sub BtnRemoveItem_Click(sender As Object, e As EventArgs) Handles BtnRemoveItem.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    Private Sub BtmAdj_Click(sender As Object, e As EventArgs) Handles BtmAdj.Click
        Dim i As Integer
        ' Walks the rows in the grid's current display order, moving focus row by row and writing
        ' 1, 2, 3, … into CallItem. For example, items 1, 3 and 6 become 1, 2 and 3.
        GridViewDetail.MoveFirst()
        For i = 1 To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("CallItem"), i)
            GridViewDetail.MoveNext()
        Next i
        GridViewDetail.MoveFirst()
    End Sub

    Private Sub BtnAdditemperson_Click(sender As Object, e As EventArgs) Handles BtnAdditemperson.Click
        ' mChkLoop is cleared while the blank cells are written to the new row and set back once
        ' they are filled.
        mChkLoop = False
        GridViewPolicy.AddNewRow()
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemperson_Click(sender As Object, e As EventArgs) Handles BtnDeleteitemperson.Click
        GridViewPolicy.DeleteRow(GridViewPolicy.FocusedRowHandle)
    End Sub

    Private Sub BtnAdditemfile_Click(sender As Object, e As EventArgs) Handles BtnAdditemfile.Click
        Dim mMaxItem As Integer = 0
        ' Same numbering as for call items: the highest existing Attnfileitem plus one, with
        ' blanks counted as 0.
        For i As Integer = 0 To GridViewFile.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewFile.GetRowCellValue(i, "Attnfileitem")))))
        Next
        GridViewFile.AddNewRow()
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfileitem"), mMaxItem + 1)
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfiledes"), "")
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfilepath"), "")
    End Sub

    Private Sub BtnDeleteitemfile_Click(sender As Object, e As EventArgs) Handles BtnDeleteitemfile.Click
        GridViewFile.DeleteRow(GridViewFile.FocusedRowHandle)
    End Sub

    Private Sub BtnAdjitemfile_Click(sender As Object, e As EventArgs) Handles BtnAdjitemfile.Click
        Dim i As Integer
        GridViewFile.MoveFirst()
        ' Renumbers the attachment rows 1..RowCount in display order, like BtmAdj does for call
        ' items.
        For i = 1 To GridViewFile.RowCount
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfileitem"), i)
            GridViewFile.MoveNext()
        Next i
        GridViewFile.MoveFirst()
    End Sub

    Private Sub RepositoryItemButtonEdit3_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        ' The blank check trims the value, but ShowPerson receives it untrimmed.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowPerson(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Fills the focused row of the person grid with the code and name found for SeekCode. When
    ''' nothing matches, the row keeps what it had.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        If (SeekCode.Length = 0) Then Return
        Dim rpt As String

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

        rpt = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            rpt = "Select * From Personcode " _
                & "Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = rpt
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is tested. On a hit, the reader is already positioned
            ' on the first record when Item is read.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                Call GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), mySqldr.Item("Personcode"))
                Call GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), mySqldr.Item("Personname"))
            End If

            mySqldr.Close()
            myConn.Close()

            ' mChkLoop is also restored after the Try block, so it is set back to True even when
            ' the query fails.
            mChkLoop = True

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
        End Try

        mChkLoop = True
    End Sub

    ''' <summary>
    ''' While any of the three grids has focus, KeyPreview is turned off so the form does not see
    ''' keystrokes meant for the grid editor. It is turned back on when the grid loses focus.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(sender As Object, e As EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(sender As Object, e As EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewPolicy_GotFocus(sender As Object, e As EventArgs) Handles GridViewPolicy.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewPolicy_LostFocus(sender As Object, e As EventArgs) Handles GridViewPolicy.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewFile_GotFocus(sender As Object, e As EventArgs) Handles GridViewFile.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewFile_LostFocus(sender As Object, e As EventArgs) Handles GridViewFile.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = DialogResult.OK AndAlso OpenFileDialog.FileName.Length > 0 Then
            ' A description the user has already typed is kept; only an empty one is filled with
            ' the chosen file's full path. Attnfilepath is always overwritten.
            If Len(GridViewFile.GetFocusedRowCellValue("Attnfiledes")) = 0 Then
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfiledes"), OpenFileDialog.FileName)
            End If
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfilepath"), OpenFileDialog.FileName)
        End If
        ' KeyPreview stays off because focus returns to the file grid after the dialog closes.
        Me.KeyPreview = False
    End Sub

    Private Sub RepositoryItemButtonEdit4_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit4.ButtonClick
        Try
            If Len(GridViewFile.GetFocusedRowCellValue("Attnfilepath")) > 0 Then
                ' The stored path is opened through the shell, so the program associated with the
                ' file's type handles it. Any failure, such as a missing file, is reported with
                ' mNotOpenMsg.
                Process.Start(GridViewFile.GetFocusedRowCellValue("Attnfilepath"))
            End If
        Catch ex As Exception
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BtnSeekArsector_Click(sender As Object, e As EventArgs) Handles BtnSeekArsector.Click
        Dim frm As New Frm_seekarsectorcode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        ' ShowArsectorcode runs only when the dialog left a non-blank value.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowArsectorcode(myFormParameterStrA)
        End If
        ' Moving focus back to the text box means the Leave handler runs again when the user moves
        ' on.
        TxtArsectorcode.Focus()
    End Sub

    Private Sub TxtArsectorcode_Leave(sender As Object, e As EventArgs) Handles TxtArsectorcode.Leave
        ' Runs on every exit from the box with whatever text it holds, including empty text.
        Call ShowArsectorcode(TxtArsectorcode.Text)
    End Sub
End Class
