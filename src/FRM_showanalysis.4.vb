' Builds a twelve-month chart of quotation totals for the current year. Frm_showanalysis picks the
' provider's connection, command and adapter classes from myDatabasetype and fills a local
' DataTable used only for plotting. A yearly total is read first; then one query per month adds a
' row with the month's sum and its share of the year. Finally, each row's label and amount become
' a point on the first series of ChartQsale.
Imports System.Drawing
Imports System.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic

Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

#Region "  Variable  "
#End Region

#Region "Procidure Genarate Chart"
    ''' <summary>
    ''' Fills ChartQsale from Quotationhead rows whose Presalestatus is '3'. It reuses the shared
    ''' myConn, myCmd, myAdapter and mySqldr fields.
    ''' </summary>
    Private Sub GenChartQSale()
        Dim thisPno As String
        ' A myDatabasetype of 0, 1 or 2 selects OleDb, SqlClient or MySQL objects; the same codes
        ' pick the adapter below.
        Select Case myDatabasetype
            Case 0   'us Access  
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1   'use sqlserver
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2  'use mySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select

        Dim mySql As String = ""
        Try

            Dim Dtset As DataSet
            Dim I, R As Integer
            Dim Domnth As String

            With myConn
                ' ADO.NET rejects a new ConnectionString on an open connection, so any open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim hDate As Date = Now
            Dim Hyear As Integer = hDate.Year
            ' A year reported above 2500 is moved back by 543, so 2567 becomes 2024 before it is
            ' used in Year(Days).
            If Hyear > 2500 Then
                Hyear = Hyear - 543
            End If

            'Creat Column field  Dataset
            mySql = " Select Docno as ShowYears,Remain As ShowTotalall ,Remain As ShowPercent "
            ' The adapter is filled only to create table QSale, whose three columns take their
            ' types from Docno and Remain; the monthly rows are added to it below.
            mySql = mySql & " From Quotationhead  Where Docno='Blank'"
            'Automatic Creat DataAdapter for Database type
            Select Case myDatabasetype
                Case 0  'Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)

                Case 1  'SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)

                Case 2  'MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)

            End Select
            Dtset = New DataSet
            myAdapter.Fill(Dtset, "QSale")

            Dim dtbQSale As DataTable = Dtset.Tables("QSale")

            ' This yearly sum is the denominator for every monthly percentage; a NULL sum is
            ' treated as 0.
            mySql = "Select  Sum(Totalall) As Totalalls  From Quotationhead "
            mySql = mySql & " Where Year(Days) =" & Hyear & "  "
            mySql = mySql & " And Presalestatus= '3'  "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            Dim Totalumm As String

            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                    Totalumm = mySqldr.Item("Totalalls")
                Else
                    Totalumm = 0
                End If
            End If
            ' The reader is closed before the command runs again, because the connection holds one
            ' open reader at a time.
            mySqldr.Close()
            For m As Integer = 1 To 12
                ' Months below 10 get a leading zero, giving labels 01 to 12; the query itself
                ' filters on the plain number m.
                If m < 10 Then
                    Domnth = "0" & m
                Else
                    Domnth = "" & m
                End If

                mySql = "Select Sum(Totalall)  As Totalalls  From Quotationhead "
                mySql = mySql & " Where Year(Days) =" & Hyear & "  "
                mySql = mySql & " And Month(Days) =" & m & " "
                mySql = mySql & " And Presalestatus= '3'  "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    Dim mRowTpt As DataRow = dtbQSale.NewRow
                    mRowTpt("ShowYears") = Domnth
                    If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                        mRowTpt("ShowTotalall") = mySqldr.Item("Totalalls")
                        ' With a yearly total of 10000 and a month of 2500, ShowPercent is 2500 *
                        ' 100 / 10000 = 25. A zero total gives 0 instead of a division.
                        If Totalumm <> 0 Then
                            mRowTpt("ShowPercent") = mySqldr.Item("Totalalls") * 100 / Totalumm
                        Else
                            mRowTpt("ShowPercent") = 0.0
                        End If
                    Else
                        mRowTpt("ShowTotalall") = 0.0
                        mRowTpt("ShowPercent") = 0.0
                    End If
                    dtbQSale.Rows.Add(mRowTpt)
                End If
                mySqldr.Close()
            Next
            ' A qualitative argument scale keeps the labels as categories in insertion order,
            ' January first.
            ChartQsale.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartQsale.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            For R = 0 To dtbQSale.Rows.Count - 1
                Dim rowX As DataRow
                rowX = dtbQSale.Rows(R)
                thisPno = rowX(0).ToString
                ' Only the label and amount columns are plotted; ShowPercent stays in the table.
                Dim amt As Decimal = rowX(1).ToString
                ChartQsale.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(thisPno, Convert.ToDouble(amt)))

            Next

            myConn.Close()
        Catch ex As Exception
            ' Any failure shows mErrorMsg plus the exception text and closes the connection, so
            ' the chart keeps whatever points were added before the error.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
