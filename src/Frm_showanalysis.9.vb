' Builds an analysis dashboard on this form with three parts: a chart of customer counts per
' sector, a chart of the current year's top ten customers by approved quotation totals, and a grid
' of this month's approved quotations with their sum. Each method picks provider-specific
' connection and command objects from myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and opens
' myConn with myStrConn. The methods share the fields myConn, myCmd, myAdapter and mySqldr, so
' they must run one after another. Each chart first fills a DataTable from a shape query, then
' appends rows read from a grouped query, then turns those rows into series points. On any
' exception the message is shown after mErrorMsg and the connection is closed.
Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plots one point per sector: its description as the argument and the number of customer codes
    ''' in it as the value.
    ''' </summary>
    Private Sub GenChartArsector()
        ' A value outside 0 to 2 creates no new objects, so whatever the fields already hold is
        ' used.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim myTable As DataTable
        Dim myDatas As DataSet
        Dim mySQL As String = ""
        Dim series1 As Integer
        Dim series2 As Integer
        Dim sN As String

        series1 = 0
        Try
            ' ADO.NET connections reject a new ConnectionString while open, so any open connection
            ' is closed first.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'กำหนดค่าตัวแปร
            mySQL = " Select Arsectorcode,Arsectordes,HistorylinkID As Showquan "
            ' The query only gives the table its column layout, plus any rows coded 'Blank'.
            ' HistorylinkID is aliased Showquan so the table has a third column to hold the count.
            mySQL += " From Arcode  Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand(mySQL, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand(mySQL, myConn))
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn))
            End Select
            myDatas = New DataSet
            myAdapter.Fill(myDatas, "Arsector")
            myTable = myDatas.Tables("Arsector")

            ' Counts customer codes per sector code and description pair, ordered by sector code.
            mySQL = "Select Arsectorcode,Arsectordes,Count(Arcode) As ShowValue From Arcode Group by Arsectorcode,Arsectordes "
            mySQL += "Order By Arsectorcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            While mySqldr.Read
                ' Rows with a null sector code are dropped. A null or all-space description is
                ' shown as mUnspecified, so a sector whose description is "  " still gets a
                ' labelled point.
                If Not IsDBNull(mySqldr.Item("Arsectorcode")) Then
                    Dim newRow As DataRow = myTable.NewRow
                    newRow("Arsectorcode") = mySqldr.Item("Arsectorcode")
                    If Not IsDBNull(mySqldr.Item("Arsectordes")) AndAlso Trim(mySqldr.Item("Arsectordes")).Length > 0 Then
                        newRow("Arsectordes") = mySqldr.Item("Arsectordes")
                    Else
                        newRow("Arsectordes") = mUnspecified
                    End If
                    newRow("Showquan") = mySqldr.Item("ShowValue")
                    myTable.Rows.Add(newRow)
                End If
            End While
            mySqldr.Close()

            '**แสดงข้อมูลใน Chart**
            ChartARSector.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartARSector.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            ' Column 1 (description) is the argument and column 2 (Showquan) the value. The count
            ' passes through ToString and back to Decimal, then into a Double array.
            For series1 = 0 To myTable.Rows.Count - 1
                Dim myRow As DataRow = myTable.Rows(series1)
                sN = myRow.Item(1).ToString ' Name
                Dim dC As Decimal = myRow.Item(2).ToString
                ChartARSector.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(sN, New Double() {dC}))
            Next
            ' Points are sorted by value ascending, so the chart order does not follow the query's
            ' order by sector code.
            ChartARSector.Series(0).SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.Ascending
            ChartARSector.Series(0).SeriesPointsSortingKey = DevExpress.XtraCharts.SeriesPointKey.Value_1
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Plots the customers with the largest summed Totalall among quotations with Presalestatus '3'
    ''' in the current year, at most ten.
    ''' </summary>
    Private Sub GenChartArsale()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim myTable As DataTable
        Dim myDatas As DataSet
        Dim mySQL As String = ""
        Dim series1 As Integer
        Dim series2 As Integer
        Dim sN As String
        Dim yyID As Integer
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'กำหนดค่าตัวแปร
            Dim myDate As Date
            Dim myYear As Integer

            myDate = Now()
            myYear = myDate.Year
            ' A year above 2500 is taken as a Buddhist-era year and 543 is subtracted, so 2567
            ' becomes 2024 before it is used in Year(Days).
            If myYear > 2500 Then
                myYear = myYear - 543
            End If
            ' Shapes the table with three columns: Arcode, Arname and ShowTotalall.
            mySQL = " Select Arcode,Arname,Totalall As ShowTotalall From Quotationhead  Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand(mySQL, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand(mySQL, myConn))
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn))
            End Select
            myDatas = New DataSet
            myAdapter.Fill(myDatas, "View_quotation")
            myTable = myDatas.Tables("View_quotation")

            mySQL = "Select Arcode,Arname,Sum(Totalall) As Totalalls  From Quotationhead "
            mySQL += " Where Year(Days) =" & myYear & "  "
            mySQL += " And Presalestatus= '3'  "
            ' Descending order by total means the first rows read are the largest customers.
            mySQL += " Group By  Arcode,Arname  Order by  Totalalls DESC "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Each array has slots 0 to 100, but only slots 0 to 9 are ever written or read.
            Dim arPbegin(100) As String
            Dim arPName(100) As String
            Dim arPtotal(100) As Decimal
            yyID = 0
            'ไม่แสดงผลไม่ว่างเปล่า
            While mySqldr.Read
                ' series2 starts at 0 and counts every row read, so only the first ten rows are
                ' stored. yyID still advances for a row with an empty Arcode, which leaves that
                ' slot at Nothing and 0.
                series2 = series2 + 1
                If series2 <= 10 Then
                    If mySqldr.Item("Arcode") <> "" Then
                        arPbegin(yyID) = mySqldr.Item("Arcode")
                        arPName(yyID) = mySqldr.Item("Arname")
                        arPtotal(yyID) = mySqldr.Item("Totalalls")
                    End If
                    yyID = yyID + 1
                End If
            End While
            mySqldr.Close()
            For series1 = 0 To 9
                ' Slots with a total of 0 or less are skipped. This covers rows with an empty code
                ' and unused slots when fewer than ten customers match.
                If arPtotal(series1) > 0 Then
                    Dim newRow As DataRow = myTable.NewRow
                    newRow("Arcode") = arPbegin(series1)
                    newRow("Arname") = arPName(series1)
                    newRow("ShowTotalall") = arPtotal(series1)
                    myTable.Rows.Add(newRow)
                End If
            Next
            '**แสดงข้อมูลใน Chart**
            ChartArsale.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartArsale.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            For series1 = 0 To myTable.Rows.Count - 1
                Dim myRow As DataRow = myTable.Rows(series1)
                ' The argument is column 0, the customer code, not the name. Points keep the
                ' descending-total order because no sorting is set.
                sN = myRow.Item(0).ToString ' Name
                Dim dC As Decimal = myRow.Item(2).ToString
                ChartArsale.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(sN, New Double() {dC}))
            Next
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows this month's quotations with Presalestatus '3' and a positive Totalall in GridControl,
    ''' newest first, and appends their sum to LabelSum.
    ''' </summary>
    Private Sub GenCurrsale()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim myDatas As DataSet
        Dim mySQL As String = ""
        Dim series1 As Integer
        Dim Xmonth As String
        Dim myYear As Integer
        Dim sumTotal As Decimal = 0
        'แสดงผลรายการขายที่เพิ่งขายเปิดบิล
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            'กำหนดค่าตัวแปร
            Xmonth = Now.Month
            myYear = Now.Year
            If myYear > 2500 Then
                myYear = myYear - 543
            End If

            '**\\\\\\ดูค่าขายรวม ตามรายการสินค้าของเดือนนั้น ////**
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select Days,Docno,Arcode,Arname,Totalall From Quotationhead Where Presalestatus = '3' "
            mySQL += " And Year(Days) = " & myYear & " And Month(Days) = " & Xmonth
            mySQL += " And Totalall > 0 Order By Days DESC  "
            ' This last close and reopen leaves the connection open with myStrConn for the adapter
            ' below.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'Show Line Grid
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand(mySQL, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand(mySQL, myConn))
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn))
            End Select
            myDatas = New DataSet
            myAdapter.Fill(myDatas, "CurrSale")
            GridControl.DataSource = myDatas.Tables("CurrSale")
            ' The sum is taken by walking the focused row through each of the view's rows, so it
            ' covers what the GridView holds rather than the DataTable directly. Focus is then
            ' returned to the first row.
            GridView.MoveFirst()
            For series1 = 0 To GridView.RowCount - 1
                sumTotal = sumTotal + GridView.GetFocusedRowCellValue("Totalall")
                GridView.MoveNext()
            Next
            GridView.MoveFirst()
            ' The sum is appended to the label's current text, so each call adds another suffix.
            ' For example, "Total" becomes "Total : 12,345.50", with thousands separators and two
            ' decimals.
            LabelSum.Text = LabelSum.Text & " : " & Format(sumTotal, "##,##0.00")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try
    End Sub
End Class
