' Fills the ChartCallstcode chart with the contact codes that have the most call-centre records in
' the current year. GenChartCallstcode builds its connection, command and adapter from the shared
' myDatabasetype and myStrConn values, so OLE DB, SQL Server and MySQL all go through one code
' path. It loads an empty table to get the column layout, ranks contact codes by record count,
' then looks up a description and a count for each of the top five codes. Finally it plots one
' chart point per row of that table.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views

Imports DevExpress.Utils

Imports DevExpress.XtraGrid.Columns

Imports DevExpress.XtraPrinting

Imports DevExpress.XtraCharts

Imports DevExpress.XtraCharts.Designer

Imports Stimulsoft.Report
Imports Stimulsoft.Report.Design
Imports Stimulsoft.Report.Viewer


Partial Public Class Frm_showanalysis
    Inherits Form

    Private Sub GenChartCallstcode()
        Dim mCount As String
        Dim d As DataSet
        Dim i As Integer
        Dim mSql As String
        Dim mTable As DataTable
        Dim rsda As OleDbDataReader
        Dim rsc As SqlDataReader
        Dim rss As MySqlDataReader

        Dim mCode() As String
        Dim mCode_id As String
        Dim mCode_Des As String

        Dim mSum As Integer
        Dim mPercent As Decimal
        Dim dRow, cRow As DataRow
        Dim n As Integer
        Dim mYear As Integer
        Dim mParam As String
        ' Provider codes are 0 for OLE DB, 1 for SQL Server and 2 for MySQL; any other value
        ' leaves the shared objects as they were.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        mSql = ""
        ''-------------------------------------------------------------------------------
        Try
            With myConn
                ' Closing first lets ConnectionString be reassigned even if an earlier call left
                ' the shared connection open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mYear = Now.Year
            ' Years above 2500 are shifted down by 543 before they reach Year(Days), so 2567
            ' becomes 2024.
            If mYear > 2500 Then
                mYear = mYear - 543
            End If

            ''-------------------------------------------------------------------------------
            mSql = " Select Contactcode as Contactcodes,Contactdes as Contactdess,CallItem As Totalcount , CallItem As Totalpercent "
            mSql = mSql & " From View_callcenter "
            mSql = mSql & " Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1 : myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            d = New DataSet
            myAdapter.Fill(d, "View_callcenter")
            mTable = d.Tables("View_callcenter")
            mSql = "Select  Count(Docno) As Docnos,Contactcode From Callcenterhead "
            mSql = mSql & " Where Year(Days) =" & mYear & "  "
            mSql = mSql & " Group By  Contactcode Order by Docnos DESC "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                mySqldr = .ExecuteReader
            End With
            mSum = 0
            ' The array has 101 slots, so indices 0 to 4 read below exist even when fewer codes
            ' are returned; unfilled slots stay Nothing.
            ReDim mCode(100)
            n = 0
            While mySqldr.Read
                mCount = mCount + 1
                ' Only the first ten ranked rows count toward mSum. The index n advances even for
                ' a blank code, which leaves a Nothing slot in its place.
                If mCount <= 10 Then
                    If Not IsDBNull(mySqldr("Contactcode")) AndAlso mySqldr("Contactcode") <> "" Then
                        mSum = mSum + mySqldr("Docnos")
                        mCode(n) = mySqldr("Contactcode")
                    End If
                    n = n + 1
                End If
            End While
            mySqldr.Close()
            ''-------------------------------------------------------------------------------
            mParam = If(myDatabasetype = 0, "?", "@Contactcode")
            ' Only the five highest-ranked slots are charted, but percentages are taken against
            ' the top-ten total in mSum.
            For i = 0 To 4
                mCode_id = mCode(i)
                mSql = "Select *  From Contactcode "
                mSql = mSql & " Where Contactcode=" & mParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    ' A Nothing slot is sent as an empty string so the query still runs and finds
                    ' no description.
                    .Parameters.AddWithValue("@Contactcode", If(mCode_id, ""))

                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mCode_Des = mySqldr("Contactdes")
                Else
                    mCode_Des = ""
                End If
                mySqldr.Close()
                ''-------------------------------------------------------------------------------
                If mCode_id <> "" Then
                    mSql = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    mSql = mSql & " Where Year(Days) =" & mYear & "  "
                    mSql = mSql & " And Contactcode=" & mParam & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contactcode", If(mCode_id, ""))

                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then

                        ' Codes with no records this year add no row. For example, 50 records
                        ' against a top-ten total of 200 gives a Totalpercent of 25.
                        If mySqldr("Docnos") > 0 Then
                            cRow = mTable.NewRow
                            cRow("Contactcodes") = mCode_id
                            cRow("Contactdess") = mCode_Des
                            cRow("Totalcount") = mySqldr("Docnos")
                            If mSum <> 0 Then
                                cRow("Totalpercent") = mySqldr("Docnos") * 100 / mSum
                            Else
                                cRow("Totalpercent") = 0.0
                            End If
                            mTable.Rows.Add(cRow)
                        End If
                    End If
                    mySqldr.Close()
                End If

            Next
            ' Parameters are cleared so later commands that reuse the shared myCmd start with no
            ' leftover value.
            myCmd.Parameters.Clear()

            ' Contact codes are treated as category labels, not numbers, and the values are
            ' plotted on a numeric axis.
            ChartCallstcode.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartCallstcode.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            ''-------------------------------------------------------------------------
            For i = 0 To mTable.Rows.Count - 1
                dRow = mTable.Rows(i)
                mCode_id = dRow(0).ToString
                ' Column 2 is Totalcount, so each point's value is the record count rather than
                ' the stored percentage.
                mPercent = CDec(dRow(2).ToString)
                Me.ChartCallstcode.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(mCode_id, Convert.ToDouble(mPercent)))
            Next i
            myConn.Close()
        Catch ex As Exception
            ' On any failure, the shared error prefix and the exception text are shown and the
            ' connection is closed; points added before the failure stay on the chart.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
