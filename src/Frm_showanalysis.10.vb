' Builds a yearly lead analysis on this form and handles its keyboard shortcuts and printing.
' GenLead picks the provider objects from myDatabasetype and binds the grid to a table whose
' columns come from a Trackhead query. It then runs two count queries for each month of the
' current year, adds one grid row and one point on each chart per month, and writes the year
' totals and close rate to labels. The shared members myConn, myCmd, myAdapter and mySqldr are
' reused by every query in order, so each reader must be closed before the next one runs.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab, so the keyboard moves focus between
    ''' controls. F5 prints, F9 closes the form, F12 sets the caption to what SwitchMode returns,
    ''' and Ctrl+L opens the language dialog unless myVersion is "SS".
    ''' </summary>
    Private Sub Frm_showanalysis_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F5 Then PrintData()
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            ' The comparison is evaluated before And, so this is true only when Control is held
            ' and the key is L.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    ' The form name is handed to the language dialog through this shared variable,
                    ' so it must be set before ShowDialog.
                    myFormParameterStrA = Me.Name
                    Dim myForm As New Frm_language
                    myForm.Location = New Point(129, 101)
                    myForm.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_showanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Stops the Enter character from reaching the focused control, since KeyDown has already
        ' turned the key into a Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    Private Sub PrintData()
        ' A value of "N" turns off printing from both the toolbar and F5.
        If mCanprint = "N" Then
            ' Nothing
        Else
            ' Margins are in hundredths of an inch, so the page prints in landscape with half an
            ' inch at the top and an inch and a half on the left.
            PrintForm.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm.PrinterSettings.DefaultPageSettings.Margins.Top = 50
            PrintForm.PrinterSettings.DefaultPageSettings.Margins.Left = 150
            PrintForm.Print()
        End If
    End Sub

    Private Sub GenLead()

        Dim myDataset As DataSet
        Dim mm As Integer
        Dim mMonth As String
        Dim mQuan As Decimal
        Dim mQuantity As Decimal
        Dim mSale As Decimal
        Dim mTotsale As Decimal
        Dim myCloseRate As Decimal
        Dim xField1 As String
        Dim xYear1 As Integer

        ' 0 selects OLE DB, 1 selects SQL Server and 2 selects MySQL. Any other value leaves
        ' myConn and myCmd as they were.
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
        xField1 = ""
        mSale = 0
        Try
            ' The connection is closed before its ConnectionString is set, because that property
            ' cannot be changed while the connection is open.
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            mMonth = Now.Month
            xYear1 = Now.Year
            ' Years above 2500 are reduced by 543 before they are used in the Year(Refday) filter,
            ' e.g. 2567 becomes 2024.
            If xYear1 > 2500 Then xYear1 = xYear1 - 543
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The aliases give the bound table the columns Leadmonth, Leadquan and Leadsale, which
            ' the loop later fills by name through the grid view.
            xField1 = "Select  Arcode As Leadmonth,Oppvalue As Leadquan,Oppvalue As Leadsale,Oppvalue " & _
                    "From Trackhead " & _
                    "Where Refdoc = 'BLANK' "
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(xField1, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(xField1, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(xField1, myConn)
            End Select

            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Trackhead")

            ' Rows added through GridViewLead go into this bound table.
            GridControlLead.DataSource = myDataset.Tables("Trackhead")
            mQuantity = 0
            mQuan = 0
            mSale = 0
            myCloseRate = 0

            ' A qualitative argument scale treats "01" to "12" as categories and keeps them in the
            ' order they are added.
            ChartLeadQuan.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartLeadQuan.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            ChartLeadSale.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartLeadSale.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            For mm = 1 To 12
                mQuantity = 0
                ' ============== Calculation QtyLead ===============
                xField1 = "Select Count(*) As mLeadquan  " & _
                        "From Trackhead " & _
                        " Where  Month(Refday) = " & mm & _
                        " And Year(Refday) = " & xYear1 & " "
                ' Month and year are joined into the SQL as plain integers. The provider's dialect
                ' must support Month() and Year() on Refday.
                myCmd.CommandType = CommandType.Text
                myCmd.CommandText = xField1
                myCmd.Connection = myConn
                mySqldr = myCmd.ExecuteReader
                ' Count(*) returns one row even when nothing matches, so a single Read is enough
                ' to get the value.
                mySqldr.Read()

                ' -- Quantity --
                If mySqldr.HasRows = True Then
                    If IsDBNull(mySqldr.Item("mLeadquan")) = False Then
                        mQuantity = mySqldr.Item("mLeadquan")
                    End If
                End If
                ' The reader must be closed before the next ExecuteReader on the same connection.
                mySqldr.Close()
                ' ============== Calculation Saleamount ===============
                mTotsale = 0
                ' The "sale" figure is also a count, limited to leads with Trackcode '01', not a
                ' sum of amounts.
                xField1 = "Select Count(*) As mLeadsale  " & _
                        "From Trackhead " & _
                        " Where  Month(Refday) = " & mm & _
                        " And Year(Refday) = " & xYear1 & " And "
                xField1 &= "Trackcode = '01' "

                myCmd.CommandType = CommandType.Text
                myCmd.CommandText = xField1
                myCmd.Connection = myConn
                mySqldr = myCmd.ExecuteReader
                mySqldr.Read()

                ' -- Totsale --
                If mySqldr.HasRows = True Then
                    If IsDBNull(mySqldr.Item("mLeadsale")) = False Then
                        mTotsale = mySqldr.Item("mLeadsale")
                    End If
                End If
                mySqldr.Close()

                ' -- write data to girdview
                GridViewLead.AddNewRow()
                mMonth = ""
                ' Pads the month to two digits, e.g. 3 becomes "03".
                If mm < 10 Then mMonth = "0" & CStr(mm) Else mMonth = CStr(mm)
                ' These running totals feed the labels and the close rate after the loop.
                mQuan += mQuantity
                mSale += mTotsale
                ' AddNewRow focuses the new row, so each SetFocusedRowCellValue writes into that
                ' row.
                GridViewLead.SetFocusedRowCellValue(GridViewLead.Columns("Leadmonth"), mMonth)
                GridViewLead.SetFocusedRowCellValue(GridViewLead.Columns("Leadquan"), mQuantity)
                GridViewLead.SetFocusedRowCellValue(GridViewLead.Columns("Leadsale"), mTotsale)
                ChartLeadQuan.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(mMonth, Convert.ToDouble(mQuantity)))
                ChartLeadSale.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(mMonth, Convert.ToDouble(mTotsale)))
            Next
            GridViewLead.MoveFirst()
            ' Skipping this block when there are no leads avoids dividing by zero, and the labels
            ' keep their previous text. For example, 40 leads with 10 of them coded '01' gives
            ' 25.00 %.
            If mQuan > 0 Then
                myCloseRate = (mSale / mQuan) * 100
                Label12.Text = Format(mQuan, "##,##0.00")
                Label13.Text = Format(mSale, "##,##0.00")
                Label14.Text = Format(myCloseRate, "##,##0.00") & "  %"
            End If
            myConn.Close()

        Catch ex As Exception
            ' On any failure the message is shown and the connection is closed. Grid rows and
            ' chart points added before the error stay in place.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

End Class
