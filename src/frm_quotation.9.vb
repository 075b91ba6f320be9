' Prices quotation line items in a DevExpress detail grid and rolls them up into quotation totals
' with discount and tax. Stock and sector codes come either from a picker dialog, whose choice is
' read back from myFormParameterStrA, or from typed input. They are looked up through whichever
' ADO.NET provider myDatabasetype selects. Every row edit passes through
' GridViewDetail_CellValueChanged into CalAmount, which derives the focused row's Sumprice and
' Amount, and then into CalTax, which turns the Amount column summary into header totals. The
' shared flag mChkLoop is switched off around programmatic cell writes so those writes do not
' re-enter the change handler.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing.PaperKind
Imports System.Drawing.Printing.Duplex
Imports System.Drawing.Printing.PaperSource
Imports System.Drawing.Printing.PrinterResolutionKind
Imports System.Drawing.Printing.PrinterResolution
Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the stock-code picker modally, and myFormParameterStrA is read only after it closes,
    ''' so the lookup sees the dialog's choice.
    ''' </summary>
    Private Sub BtnStcode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnStcode.ButtonClick
        Dim f As New Frm_seekstcode
        f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        f.Dispose()
        ' ShowStcode skips only a zero-length code, while the block below also skips
        ' whitespace-only codes.
        Call ShowStcode(myFormParameterStrA)

        ' Writes the code again with the flag off so the change handler does not repeat the
        ' lookup, then refreshes the row and the totals.
        If Trim(myFormParameterStrA).Length > 0 Then
            mChkLoop = False
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Stcode"), myFormParameterStrA)
            Call CalAmount()
            Call CalTax()
            mChkLoop = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the focused row from the Stcode record matching SeekCode: code, description, Stcount,
    ''' Commission, a quantity of 1, and Price copied into both Price and Sumprice. An unknown code
    ''' leaves the row as it was but still triggers a recalculation.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String)
        Dim mySQL As String
        Dim myDr1 As OleDb.OleDbDataReader
        Dim myDr2 As SqlClient.SqlDataReader
        Dim myDr3 As MySqlDataReader
        Dim ex As Exception
        Dim i As Integer

        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        mChkLoop = False
        ' Provider choice: 0 is OleDb, 1 is SQL Server and 2 is MySQL. A fresh connection and
        ' command are made on each call, so parameters from earlier lookups do not carry over.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position to "?", so the name given to AddWithValue only
            ' matters for the SQL Server and MySQL providers.
            If myDatabasetype = 0 Then
                mySQL = "Select * From Stcode Where Stcode=?"
            Else
                mySQL = "Select * From Stcode Where Stcode=@Stcode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Stcode", SeekCode)

                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used, and HasRows is false when no Stcode matches.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Stcode"), mySqldr.Item("Stcode"))
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Stdes"), mySqldr.Item("Stdes"))
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Stcount"), mySqldr.Item("Stcount"))
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Commission"), mySqldr.Item("Commission"))
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Quan"), 1)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Price"), mySqldr.Item("Price"))
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Sumprice"), mySqldr.Item("Price"))

                myConn.Close()
            End If


            ' Recalculates even when nothing was found, so the totals reflect the row's current
            ' values.
            CalAmount()
            Call CalTax()
            mySqldr.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally restores mChkLoop even if the query throws, so later cell edits are handled
            ' again.
            myConn.Close()
            mChkLoop = True
        End Try

    End Sub

    ''' <summary>
    ''' Dispatches on the edited column, and every branch ends in CalAmount then CalTax, so row and
    ''' header totals follow any edit.
    ''' </summary>
    Private Sub GridViewDetail_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        Dim tmpStr, tmpCode, Fs As String
        Dim tmpQuan, tmpPrice, tmpSumPrice, tmpReduceItem, tmpReduceItemPercent, tmpAmount As Decimal
        ' The flag is cleared while code writes cells itself, which stops those writes from being
        ' treated as user edits.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Stcode" Then
            tmpStr = e.Value
            Call ShowStcode(tmpStr)

            Call CalAmount()
            Call CalTax()
        End If

        ' Writes the quantity back with the flag off, then sets Sumprice from the row's Price; for
        ' example, quantity 4 at price 25 gives 100.
        If e.Column.Name = "Quan" Then
            tmpQuan = e.Value
            mChkLoop = False
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Quan"), tmpQuan)
            mChkLoop = True
            tmpPrice = Me.GridViewDetail.GetFocusedRowCellValue("Price")
            tmpSumPrice = tmpQuan * tmpPrice
            mChkLoop = False
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Sumprice"), tmpSumPrice)
            mChkLoop = True

            Call CalAmount()
            Call CalTax()
        End If

        ' Price edits also refresh the line discount from its percentage. Quantity 3 at price 50
        ' gives Sumprice 150, 10 percent gives ReduceItem 15, and CalAmount then sets Amount to
        ' 135.
        If e.Column.Name = "Price" Then
            tmpSumPrice = 0 : tmpQuan = 0 : tmpPrice = 0
            tmpReduceItem = 0 : tmpReduceItemPercent = 0
            tmpQuan = Me.GridViewDetail.GetFocusedRowCellValue("Quan")
            tmpPrice = e.Value
            tmpSumPrice = tmpQuan * tmpPrice
            ' These writes run with the flag still on, so setting ReduceItem re-enters this
            ' handler, and its ReduceItem branch recalculates once more.
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Sumprice"), tmpSumPrice)
            tmpReduceItemPercent = Me.GridViewDetail.GetFocusedRowCellValue("Reduceitempercent")
            tmpReduceItem = (tmpSumPrice * tmpReduceItemPercent) / 100
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("ReduceItem"), tmpReduceItem)
            Call CalAmount()
            Call CalTax()
        End If

        ' ReduceItem becomes that percentage of Sumprice, so a manually typed ReduceItem stands
        ' only until the percentage or the price is edited again.
        If e.Column.Name = "Reduceitempercent" Then
            tmpReduceItemPercent = Me.GridViewDetail.GetFocusedRowCellValue("Reduceitempercent")
            tmpAmount = Me.GridViewDetail.GetFocusedRowCellValue("Sumprice")
            tmpReduceItem = (tmpAmount * tmpReduceItemPercent) / 100

            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("ReduceItem"), tmpReduceItem)
            Call CalAmount()
            Call CalTax()
        End If

        ' A directly typed ReduceItem is kept as entered, and only the totals are recomputed.
        If e.Column.Name = "ReduceItem" Then
            Call CalAmount()
            Call CalTax()
        End If


    End Sub

    ''' <summary>
    ''' Recomputes the focused row only: Sumprice is Quan times Price, and Amount is Sumprice minus
    ''' ReduceItem; for example, 2 times 30 less 5 gives 55.
    ''' </summary>
    Private Sub CalAmount()
        Try
            Dim tmpQuan, tmpPrice, tmpSumPrice As Decimal
            Dim tmpReduceItem, tmpAmount As Decimal

            tmpQuan = Me.GridViewDetail.GetFocusedRowCellValue("Quan")
            tmpPrice = Me.GridViewDetail.GetFocusedRowCellValue("Price")

            tmpSumPrice = tmpQuan * tmpPrice
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Sumprice"), tmpSumPrice)

            ' The flag is cleared only around the Amount write, so the Sumprice write above runs
            ' under whatever flag state the caller left.
            mChkLoop = False
            tmpReduceItem = Me.GridViewDetail.GetFocusedRowCellValue("ReduceItem")
            tmpAmount = tmpSumPrice - tmpReduceItem
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Amount"), tmpAmount)
            mChkLoop = True
            ' Refreshes the footer summaries so CalTax can read the new column total.
            GridViewDetail.UpdateTotalSummary()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Derives header totals from the Amount column summary, the header discount and the tax rate,
    ''' using the mode given by the first character of ComboTaxtype's text.
    ''' </summary>
    Private Sub CalTax()
        Dim tmpTaxstatus, Fs As String
        Dim tmpReduceItemTotal, tmpSumpriceTotal, tmpAmountTotal As Decimal

        Try

            ' The flag stays off for the whole calculation, and Finally turns it back on even
            ' after an error.
            mChkLoop = False
            GridViewDetail.UpdateTotalSummary()

            ' Amount is rewritten from the focused row's Sumprice and ReduceItem, and the summary
            ' is refreshed before and after so the total read below includes that write.
            tmpReduceItemTotal = Me.GridViewDetail.GetFocusedRowCellValue("ReduceItem")
            tmpSumpriceTotal = Me.GridViewDetail.GetFocusedRowCellValue("Sumprice")
            tmpAmountTotal = tmpSumpriceTotal - tmpReduceItemTotal

            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Amount"), tmpAmountTotal)

            GridViewDetail.UpdateTotalSummary()

            ' TxtTotalamount always mirrors the grid summary, so a value typed there is replaced
            ' on the next recalculation.
            TxtTotalamount.Value = Amount.SummaryItem.SummaryValue

            ' With a zero percentage, the header discount is left as typed in TxtTotalreduce; a
            ' positive percentage overrides it.
            If TxtReducepercent.Value > 0 Then
                TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
            End If

            tmpTaxstatus = Mid(ComboTaxtype.Text, 1, 1)

            ' Mode 1 treats the discounted total as tax-inclusive: 107 at 7 percent gives tax
            ' 107*7/107 = 7 and a pre-tax value of 100.
            If tmpTaxstatus = "1" Then
                TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
            End If
            ' Mode 2 adds tax on top: a discounted 100 at 7 percent gives tax 7 and a total of
            ' 107.
            If tmpTaxstatus = "2" Then
                TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
            End If

            ' Mode 3 carries no tax, and any other leading character leaves all three result
            ' fields unchanged.
            If tmpTaxstatus = "3" Then
                TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltax.Value = 0
                TxtTotaltrade.Value = TxtTotalall.Value
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try

    End Sub

    ''' <summary>
    ''' Tax-type changes made while the flag is off do not trigger a recalculation.
    ''' </summary>
    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        If mChkLoop = False Then Exit Sub
        Call CalAmount()
        Call CalTax()
    End Sub

    Private Sub TxtReducepercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        ' Unlike CalTax, this always recomputes the header discount, so leaving the percentage at
        ' 0 clears TxtTotalreduce.
        TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
        Call CalTax()
    End Sub

    Private Sub TxtTaxrate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        Call CalTax()
    End Sub

    ''' <summary>
    ''' Each total field recalculates when the user leaves it, so edits to computed fields such as
    ''' TxtTotaltax or TxtTotalall last only until CalTax runs again.
    ''' </summary>
    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        Call CalTax()
    End Sub

    Private Sub TxtTotalamount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalamount.Leave
        Call CalTax()
    End Sub

    Private Sub TxtTotaltax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaltax.Leave
        Call CalTax()
    End Sub

    Private Sub TxtTotaltrade_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaltrade.Leave
        Call CalTax()
    End Sub

    Private Sub TxtTotalall_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalall.Leave
        Call CalTax()
    End Sub

    ''' <summary>
    ''' KeyPreview is off while a grid has focus so the form's own key handling does not take
    ''' keystrokes meant for grid cells, and it is restored when focus leaves; the policy and file
    ''' grids follow the same pattern.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewPolicy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewPolicy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPolicy.LostFocus
        KeyPreview = True
    End Sub


    Private Sub GridViewFile_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewFile.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewFile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewFile.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Picks a sector code in a modal dialog and loads it, then returns focus to the code box,
    ''' whose Leave handler looks the code up again when the user moves on.
    ''' </summary>
    Private Sub BtnSeekArsector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekArsector.Click
        Dim f As New Frm_seekarsectorcode
        f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        f.Dispose()

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowArsector(myFormParameterStrA)
        End If
        Me.TxtArsectorcode.Focus()

    End Sub

    ''' <summary>
    ''' A typed sector code is looked up as soon as focus leaves the box, and an empty box is
    ''' skipped.
    ''' </summary>
    Private Sub TxtArsectorcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArsectorcode.Leave
        If Me.TxtArsectorcode.Text.Length > 0 Then Call ShowArsector(Me.TxtArsectorcode.Text)
    End Sub

    ''' <summary>
    ''' Copies the matching Arsectorcode record's code and description into the header text boxes,
    ''' and an unknown code leaves both as they were.
    ''' </summary>
    Private Sub ShowArsector(ByVal SeekCode As String)
        Dim mySQL As String
        Dim myDr1 As OleDb.OleDbDataReader
        Dim myDr2 As SqlClient.SqlDataReader
        Dim myDr3 As MySqlDataReader
        Dim ex As Exception
        Dim i As Integer

        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            If myDatabasetype = 0 Then
                mySQL = "Select * From Arsectorcode Where Arsectorcode=?"
            Else
                mySQL = "Select * From Arsectorcode Where Arsectorcode=@Arsectorcode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Arsectorcode", SeekCode)

                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Only the first returned row is read.
            If mySqldr.HasRows = True Then
                Me.TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                Me.TxtArsectordes.Text = mySqldr.Item("Arsectordes")
            End If
            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        ' The flag is restored after the Try rather than in a Finally; since the Catch does not
        ' rethrow, it is reset on both the success and error paths.
        mChkLoop = True

    End Sub

    ''' <summary>
    ''' Follows the same picker flow as the sector button, using Frm_seekarcode and ShowArcode, then
    ''' returns focus to TxtArcode.
    ''' </summary>
    Private Sub BtnSeekAr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekAr.Click
        Dim f As New Frm_seekarcode
        f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        f.Dispose()

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowArcode(myFormParameterStrA)
        End If
        Me.TxtArcode.Focus()

    End Sub

    ''' <summary>
    ''' Non-empty text in TxtArcode is passed to ShowArcode when the box loses focus.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        If Me.TxtArcode.Text.Length > 0 Then Call ShowArcode(Me.TxtArcode.Text)
    End Sub

End Class
