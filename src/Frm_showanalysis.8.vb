' Builds two DevExpress charts on the form from Callcenterhead counts for the current year.
' GenChartCallmedia plots call counts for the leading media codes, and GenChartCallyear plots call
' counts for each month. Both methods take the same path: choose connection and command classes by
' myDatabasetype, open myConn with myStrConn, and fill a DataTable from View_callcenter to get its
' column layout. They then add one row per computed count and turn each row into a series point.
' Both share myConn, myCmd, myAdapter and mySqldr, create a new connection and command on each
' call, and close the connection before returning.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.IO.Compression
Imports DevExpress.XtraCharts
Imports Stimulsoft.Report


Partial Public Class Frm_showanalysis

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Charts call counts for up to five media codes, taken from the ten busiest codes of the
    ''' current year, labelled by their Mediacode description.
    ''' </summary>
    Private Sub GenChartCallmedia()
        Dim I As Integer
        Dim mMediacode As String
        Dim mStrSql As String
        Dim myDatatable As DataTable
        Dim MyOledbdr As OleDbDataReader
        Dim myDA As SqlClient.SqlDataReader
        Dim MySqldrmysql As MySqlDataReader
        Dim mYear As Integer
        Dim result1() As String
        Dim mValue As String
        Dim mMediadesc As String
        Dim myMediadesc As String
        Dim mPosition As Integer
        Dim mTotalcount As Decimal
        Dim mDocnos As Integer
        Dim xrow As DataRow
        Dim xarray As Integer
        Dim vrow As DataRow
        Dim mDaynumber As Integer
        Dim mParamName As String
        Dim mParam As Object

        ' Code 0 selects OleDb, 1 the SQL Server client and 2 MySQL. The same SQL text is sent to
        ' whichever provider is chosen.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection()
                myCmd = New OleDb.OleDbCommand()
            Case 1
                myConn = New SqlClient.SqlConnection()
                myCmd = New SqlClient.SqlCommand()
            Case 2
                myConn = New MySqlConnection()
                myCmd = New MySqlCommand()
        End Select
        mStrSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim currentTime As System.DateTime = Now
            mYear = currentTime.Year()
            ' A year above 2500 is reduced by 543, so a current year of 2567 becomes 2024 before
            ' it is used in the Year(Days) filters.
            If mYear > 2500 Then mYear = mYear - 543
            ' The fill only takes the view's column shapes under new names. Any rows the view does
            ' return for Docno 'Blank' stay in the table and are charted along with the computed
            ' rows.
            mStrSql = " Select Mediacode as Mediacodes,Mediades as Mediadess,CallItem As Totalcount ,"
            mStrSql = mStrSql + " CallItem As Totalpercent  From View_callcenter  Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mStrSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mStrSql, myConn)
            End Select
            Dim Dataset1 As DataSet = New DataSet

            myAdapter.Fill(Dataset1, "View_callcenter")
            myDatatable = Dataset1.Tables("View_callcenter")
            ' Ordering by count descending makes the reader return the busiest media codes first,
            ' so the loop below keeps the top of the list.
            mStrSql = "Select  Count(Docno) As Docnos,Mediacode  From Callcenterhead "
            mStrSql = mStrSql + " Where Year(Days) =" & mYear & "  "

            mStrSql = mStrSql + " Group By  Mediacode Order by Docnos DESC "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            mDocnos = 0
            ReDim result1(100)
            mPosition = 0
            ' Only the first ten grouped rows are used. mDocnos sums their counts and becomes the
            ' denominator for every percentage below.
            While mySqldr.Read()
                mValue = mValue + 1
                If mValue <= 10 Then
                    ' A row with a blank code still takes a slot because mPosition advances
                    ' anyway. That slot stays Nothing and its count is left out of mDocnos.
                    If mySqldr.Item("Mediacode") <> "" Then
                        mDocnos = mDocnos + mySqldr.Item("Docnos")
                        result1(mPosition) = mySqldr.Item("Mediacode")
                    End If
                    mPosition = mPosition + 1
                End If
            End While
            mySqldr.Close()
            ' OleDb binds by position with "?" markers, so the parameter name set below matters
            ' only for the SQL Server and MySQL providers.
            If myDatabasetype = 0 Then mParamName = "?" Else mParamName = "@Mediacode"
            ' Only slots 0 to 4 are read, so at most five media rows come from this loop. Slots
            ' past the end of a shorter result are Nothing.
            For I = 0 To 4
                mMediacode = result1(I)
                mStrSql = "Select *  From Mediacode "
                mStrSql = mStrSql + " Where Mediacode=" & mParamName & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStrSql
                    .Connection = myConn
                    .Parameters.Clear()
                    mParam = .CreateParameter()
                    mParam.ParameterName = "@Mediacode"
                    mParam.Value = If(mMediacode, "")
                    .Parameters.Add(mParam)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                ' Read has already been called once. When the code has no Mediacode row, the
                ' description is left blank instead of failing.
                If mySqldr.HasRows = True Then
                    myMediadesc = mySqldr.Item("Mediades")
                Else
                    myMediadesc = ""
                End If
                mySqldr.Close()
                ' VB compares Nothing as equal to "", so empty slots skip the count query
                ' entirely.
                If mMediacode <> "" Then
                    mStrSql = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    mStrSql = mStrSql + " Where Year(Days) =" & mYear & "  "
                    mStrSql = mStrSql + " And Mediacode=" & mParamName & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStrSql
                        .Connection = myConn
                        .Parameters.Clear()
                        mParam = .CreateParameter()
                        mParam.ParameterName = "@Mediacode"
                        mParam.Value = mMediacode
                        .Parameters.Add(mParam)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Codes with a zero count for the year produce no row and no chart point.
                        If mySqldr.Item("Docnos") > 0 Then
                            xrow = myDatatable.NewRow
                            xrow("Mediacodes") = mMediacode
                            xrow("Mediadess") = myMediadesc
                            xrow("Totalcount") = mySqldr.Item("Docnos")
                            ' The percentage is taken against the top-ten total. With mDocnos 200
                            ' and a code count of 50, Totalpercent is 50*100/200 = 25.
                            If mDocnos <> 0 Then
                                xrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / mDocnos
                            Else
                                xrow("Totalpercent") = 0.0
                            End If
                            myDatatable.Rows.Add(xrow)
                        End If
                    End If
                    mySqldr.Close()
                End If
            Next
            ChartCallmedia.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartCallmedia.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            ' Columns are read by position: 1 is the description and 2 is the count. Totalpercent
            ' is filled but never plotted. Points are appended to the series, so each call adds
            ' another set.
            For I = 0 To myDatatable.Rows.Count - 1
                vrow = myDatatable.Rows(I)
                mMediadesc = vrow(1).ToString
                mTotalcount = vrow(2).ToString
                ChartCallmedia.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(mMediadesc, Convert.ToDouble(mTotalcount)))
            Next
            myConn.Close()
        Catch ex As Exception
            ' The error text is prefixed with mErrorMsg and the connection is closed. Points
            ' already added before the failure stay on the chart.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        Exit Sub
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub GenChartCallyear()
        ' Charts twelve monthly call counts for the current year, each labelled with a two-digit
        ' month number.
        Dim I As Integer
        Dim myyear As String
        Dim mDocnos As Integer
        Dim mStrSql As String
        Dim myDatatable As DataTable
        Dim MyOledbdr As OleDbDataReader
        Dim myDA As SqlClient.SqlDataReader
        Dim MySqldrmysql As MySqlDataReader
        Dim mYear As Integer
        Dim mTotalcount As Integer
        Dim xrow As DataRow

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection()
                myCmd = New OleDb.OleDbCommand()
            Case 1
                myConn = New SqlClient.SqlConnection()
                myCmd = New SqlClient.SqlCommand()
            Case 2
                myConn = New MySqlConnection()
                myCmd = New MySqlCommand()
        End Select
        mStrSql = ""
        mDocnos = 0
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim currentTime As System.DateTime = Now
            mYear = currentTime.Year()
            If mYear > 2500 Then mYear = mYear - 543
            ' The template fill provides columns Years, Totalcount and Totalpercent. Years holds
            ' the month label, not a year.
            mStrSql = " Select Docno as Years,CallItem As Totalcount ,CallItem As Totalpercent "
            mStrSql = mStrSql + " From View_callcenter  Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mStrSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mStrSql, myConn)
            End Select
            Dim Dataset1 As DataSet = New DataSet

            myAdapter.Fill(Dataset1, "View_callcenter")
            myDatatable = Dataset1.Tables("View_callcenter")

            ' The yearly total is both the denominator for the monthly percentages and the signal
            ' for whether there is anything to chart.
            mStrSql = "Select  Count(Docno) As Docnos  From Callcenterhead "
            mStrSql = mStrSql + " Where Year(Days) =" & mYear & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mDocnos = mySqldr.Item("Docnos")
            Else
                mDocnos = 0
            End If
            ' With no calls this year the method returns before adding any points, so the chart
            ' stays as it was. This also means the zero check further down never triggers.
            If mDocnos = 0 Then
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If

            mySqldr.Close()
            ' Months below 10 get a leading zero so the labels stay two digits: 3 becomes "03" and
            ' 11 stays "11".
            For I = 1 To 12
                If I < 10 Then
                    myyear = "0" & I
                Else
                    myyear = I
                End If
                mStrSql = "Select  Count(Docno) As Docnos  From Callcenterhead "
                mStrSql = mStrSql + " Where Year(Days) =" & mYear & "  "
                ' The SQL itself uses the unpadded month number I, not the label.
                mStrSql = mStrSql + " And Month(Days) =" & I & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStrSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                ' A COUNT without GROUP BY returns one row even when nothing matches, so every
                ' month gets a row, and months with no calls get a count of 0.
                If mySqldr.HasRows = True Then
                    xrow = myDatatable.NewRow
                    xrow("Years") = myyear
                    xrow("Totalcount") = mySqldr.Item("Docnos")
                    If mDocnos <> 0 Then
                        ' With a yearly total of 120 and 30 calls in March, March's Totalpercent
                        ' is 30*100/120 = 25.
                        xrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / mDocnos
                    Else
                        xrow("Totalpercent") = 0.0
                    End If
                    myDatatable.Rows.Add(xrow)
                End If
                mySqldr.Close()
            Next
            ChartCallyear.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartCallyear.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            Dim myreturn As String
            Dim myamount As Decimal
            Dim mrow As DataRow
            ' Column 0 is the month label and column 1 the count, so the chart shows counts, not
            ' percentages. The points follow table order, January to December.
            For I = 0 To myDatatable.Rows.Count - 1
                mrow = myDatatable.Rows(I)
                myreturn = mrow(0).ToString
                myamount = mrow(1).ToString
                ChartCallyear.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(myreturn, Convert.ToDouble(myamount)))
            Next
            myConn.Close()
        Catch ex As Exception
            ' The connection is closed on failure. Any months already plotted before the error
            ' remain on the chart.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        Exit Sub
    End Sub
End Class
