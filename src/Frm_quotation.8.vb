' Prints or opens the designer for a quotation report, and handles the editing buttons of the
' quotation's detail, person and attached-file grids. PrintData opens a connection of the
' configured database type and reads the head and detail rows for TxtDocno. It loads them into a
' Stimulsoft template chosen by the tax type, then writes a log row in a transaction before
' showing the report or opening the designer. Connection, command, adapter, transaction and reader
' objects are form-level fields that each method replaces before use. The person lookup reads its
' result from myFormParameterStrA after the seek form closes.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' mChkprintdata "P" takes the print path and needs mCanprint plus a passing policy check. Any
    ''' other value, such as the "D" sent by the design button, takes the design path and needs only
    ''' mCandesign. An "N" permission exits without a message.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
            ChkPolicy()
            ' mChkPolicy is read right after ChkPolicy is called, and a False value stops printing
            ' with a warning.
            If mChkPolicy = False Then
                MessageBox.Show(mNotPolicyprintMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        Select Case myDatabasetype
            Case DbType.Access
                myConn = New OleDbConnection
            Case DbType.SqlServer
                myConn = New SqlConnection
            Case DbType.MySQL
                myConn = New MySqlConnection
        End Select

        Dim myReport As New Stimulsoft.Report.StiReport()

        Dim myrep As String = ""
        Dim mySQL As String = ""

        ' Only the first character of the tax type text decides the template. For example, "1..."
        ' uses Rep_quotationtax.mrt and "3..." uses Rep_quotationtemp.mrt. The same test later
        ' decides whether the company registration and tax values are passed.
        If Mid(ComboTaxtype.Text, 1, 1) <> "3" Then
            myrep = myReportPath & "\Rep_quotationtax.mrt"
        Else
            myrep = myReportPath & "\Rep_quotationtemp.mrt"
        End If


        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection is closed first because a provider connection does not accept
                ' a new ConnectionString while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Quotationhead where Docno=@Docno Order By Docno"
            Select Case myDatabasetype
                Case DbType.Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case DbType.SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case DbType.MySQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select
            ' OleDb binds parameters by position rather than by name, so the single @Docno
            ' placeholder still works for Access.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            ' Head and detail go into two separate data sets, each holding one table. The table
            ' names Quotationhead and Quotationdetail are what the template sees once both are
            ' registered.
            Dim Ds As New DataSet
            myAdapter.Fill(Ds, "Quotationhead")

            mySQL = "Select * From Quotationdetail where Docno=@Docno Order By Docno"
            Select Case myDatabasetype
                Case DbType.Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case DbType.SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case DbType.MySQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            Dim Ds1 As New DataSet
            myAdapter.Fill(Ds1, "Quotationdetail")

            ' The empty check happens only after both queries have run, so a missing head row
            ' means the detail query was wasted. Exit Sub inside Try still runs the Finally block,
            ' which resets the cursor and closes the connection again.
            If Ds.Tables("Quotationhead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            'load report 
            myReport.Load(myrep)
            ' Report values are assigned only after Compile, and the data sets are registered
            ' after that.
            myReport.Compile()

            myReport("Companyname") = myCompanyName
            myReport("Companyaddr1") = myCompanyAddr1
            myReport("Companyaddr2") = myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Companyfax") = myCompanyFax
            myReport("Companymail") = myCompanyMail
            myReport("Companyweb") = myCompanyWeb
            ' Only one amount-in-words variable is set. Non-Thai languages get Engbaht, built with
            ' the main and sub currency names, and Thai gets Thaibaht, both from TxtTotalall.
            If myLanguage <> "TH" Then
                myReport("Engbaht") = EngBaht(TxtTotalall.Value, myMaincurrency, mySubcurrency)
            Else
                myReport("Thaibaht") = ThaiBaht(TxtTotalall.Value)
            End If
            If Mid(ComboTaxtype.Text, 1, 1) <> "3" Then
                myReport("CompanyReg") = myCompanyReg
                myReport("CompanyTax") = myCompanyTax
            End If

            myReport.RegData(Ds)
            myReport.RegData(Ds1)

            ' The log row is written in a transaction that is committed before the report is shown
            ' or designed.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The log action code is "P" on the print path and "S" on the design path. Either way
            ' the commit happens before Show or Design is called.
            If mChkprintdata = "P" Then
                Select Case myDatabasetype
                    Case DbType.Access
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case DbType.SqlServer
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case DbType.MySQL
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                myReport.Show()
            Else
                Select Case myDatabasetype
                    Case DbType.Access
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case DbType.SqlServer
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case DbType.MySQL
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                myReport.Design()
            End If
            myConn.Close()

        Catch ex As Exception
            ' Exit Sub here still runs Finally, so the cursor and connection are reset after any
            ' failure while loading, compiling or logging.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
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
        ' mChkLoop stays False while the new row's cells are filled. It is set back to True only
        ' afterwards, just before totals and tax are recalculated.
        mChkLoop = False
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            ' Val turns an empty or non-numeric Item cell into 0. For example, items 1, 2 and 5
            ' give mMaxItem 5, and the new line gets 6.
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "Item")))))
        Next
        GridViewDetail.AddNewRow()
        ' The new line is numbered one above the highest existing one, so after deletions numbers
        ' can skip until they are renumbered.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mMaxItem + 1)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Stcode"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Stdes"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Commission"), "1")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Stcount"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("SN"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Quan"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Price"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Sumprice"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Reduceitempercent"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("ReduceItem"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Amount"), 0.0)
        ' The second AddNewRow moves off the filled row, and the blank row it focuses is deleted
        ' at once. Only the filled line remains.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        mChkLoop = True
        CalAmount()
        CalTax()

    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        ' The grid's footer totals are refreshed before the amount and tax recalculation, so the
        ' deleted line no longer counts.
        GridViewDetail.UpdateTotalSummary()
        CalAmount()
        CalTax()
    End Sub

    Private Sub BtmAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmAdj.Click
        GridViewDetail.MoveFirst()
        ' Items are renumbered in the grid's current row order starting at 1. For example, items
        ' 1, 2, 5, 6 become 1, 2, 3, 4. Focus moves through every row and is left on the first.
        For n = 1 To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), n)
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
    End Sub

    Private Sub BtnAdditemperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemperson.Click
        ' Person rows get empty code and name and no sequence number, unlike the detail and file
        ' grids.
        GridViewPolicy.AddNewRow()
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
    End Sub

    Private Sub BtnDeleteitemperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemperson.Click
        GridViewPolicy.DeleteRow(GridViewPolicy.FocusedRowHandle)
    End Sub

    Private Sub BtnAdditemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemfile.Click
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewFile.RowCount - 1
            ' The file item number uses the same highest-plus-one rule as the detail grid. No
            ' totals are recalculated because files carry no amounts.
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewFile.GetRowCellValue(i, "Qfileitem")))))
        Next
        GridViewFile.AddNewRow()
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Qfileitem"), mMaxItem + 1)
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Qfiledes"), "")
        GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Qfilepath"), "")
    End Sub

    Private Sub BtnDeleteitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemfile.Click
        GridViewFile.DeleteRow(GridViewFile.FocusedRowHandle)
    End Sub

    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemfile.Click
        GridViewFile.MoveFirst()
        For n = 1 To GridViewFile.RowCount
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Qfileitem"), n)
            GridViewFile.MoveNext()
        Next
        GridViewFile.MoveFirst()
    End Sub

    Private Sub BtnQfiledes_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnQfiledes.ButtonClick
        Try
            ' Len returns 0 for a null cell as well as an empty one, so a row without a path does
            ' nothing. Otherwise the shell opens the stored path, and a missing file or unknown
            ' program ends in the warning below.
            If Len(GridViewFile.GetFocusedRowCellValue("Qfilepath")) > 0 Then
                Process.Start(GridViewFile.GetFocusedRowCellValue("Qfilepath"))
            End If
        Catch ex As Exception
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub BtnQfilepath_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnQfilepath.ButtonClick
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso OpenFileDialog.FileName.Length > 0 Then
            ' The description is filled with the full file name only when it is still empty. The
            ' path itself is overwritten on every confirmed choice.
            If Len(GridViewFile.GetFocusedRowCellValue("Qfiledes")) = 0 Then
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Qfiledes"), OpenFileDialog.FileName)
            End If
            GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Qfilepath"), OpenFileDialog.FileName)
        End If
        ' KeyPreview is turned off whether the dialog was confirmed or cancelled.
        Me.KeyPreview = False
    End Sub

    Private Sub BtnPerson_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnPerson.ButtonClick
        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(129, 101)
        ' The seek form is modal, so myFormParameterStrA is read only after it has closed and been
        ' disposed.
        frm.ShowDialog(Me)
        frm.Dispose()
        ' A blank or whitespace-only result skips the lookup. ShowPerson receives the untrimmed
        ' value.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPerson(myFormParameterStrA)
        End If
    End Sub

    Private Sub ShowPerson(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        ' mChkLoop is cleared for the lookup. It returns to True only on the success path, after
        ' the reader and connection are closed.
        mChkLoop = False
        Select Case myDatabasetype
            Case DbType.Access
                myConn = New OleDbConnection
                ' A new command is built on each call, so the @Personcode parameter is never added
                ' twice to the same command.
                myCmd = New OleDbCommand
            Case DbType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DbType.MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Personcode Where Personcode=@Personcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When no person matches, HasRows is False and
            ' the focused policy row keeps its current values.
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
            Exit Sub
        End Try

    End Sub

End Class
