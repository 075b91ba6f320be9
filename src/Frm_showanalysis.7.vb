' Builds a chart of call counts for the current year's busiest sectors. A grouped count over
' Callcenterhead ranks the sectors. Each of the top five codes is then looked up for its
' description and counted again, and each nonzero result becomes a row in a DataTable whose
' columns come from an aliased query on View_callcenter. AddSectorParam binds the single
' sector-code parameter before each per-sector query, and the finished rows are copied into the
' first series of ChartCallsector.
Imports System.Data.Odbc
Imports DevExpress.XtraCharts
Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form


    Private Sub GenChartCallsector()
        Dim i, mYear As Integer
        Dim z As String
        Dim myStr As String
        Dim myDs As DataSet
        Dim myDt As DataTable
        Dim myAA As OleDb.OleDbDataReader
        Dim mySQ As SqlClient.SqlDataReader
        Dim myMySQ As MySql.Data.MySqlClient.MySqlDataReader

        Dim myDr As DataRow
        Dim myDescrip, mArsectorcode1 As String
        Dim myz, a, Docnos As Integer
        Dim mParamName As String
        ' Type 0 uses OleDb, 1 the SQL Server client and 2 MySQL; any other value leaves the
        ' previous connection and command objects in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection()
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        myStr = ""
        Try


            With myConn
                ' The connection object is reused with the stored connection string, so an open
                ' connection is closed before ConnectionString is set.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn   'Set   ConnectionString
                .Open()  'Open connection
            End With
            ' OleDb binds parameters by position through a question mark, while the other
            ' providers match the named @Arsectorcode that AddSectorParam creates.
            If myDatabasetype = 0 Then mParamName = "?" Else mParamName = "@Arsectorcode"
            mYear = Now().Year
            ' Years above 2500 are treated as Buddhist Era and shifted to Gregorian, e.g. 2567
            ' becomes 2024.
            If mYear > 2500 Then mYear = mYear - 543
            ' The aliases name the DataTable columns Arsectorcodes, Arsectordess, Totalcount and
            ' Totalpercent, which later rows are written to; the Docno filter limits which
            ' existing rows are loaded before new ones are appended.
            myStr = " Select Arsectorcode as Arsectorcodes,Arsectordes as Arsectordess,CallItem As Totalcount ,"
            myStr = myStr & " CallItem As Totalpercent  From View_callcenter  Where Docno='Blank'"

            'Create Command
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(myStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "View_callcenter")
            myDt = myDs.Tables("View_callcenter")

            ' Sorting by count in descending order means the reading loop sees the busiest sectors
            ' first.
            myStr = "Select  Count(Docno) As Docnos,Arsectorcode,Arsectordes  From Callcenterhead "
            myStr = myStr & " Where Year(Days) =" & mYear & "  "
            myStr = myStr & " Group By  Arsectorcode,Arsectordes Order by Docnos DESC "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr  'Set   CommandText
                .Connection = myConn   'Set   Connection
                mySqldr = .ExecuteReader
            End With

            Dim mArsectorcode(100) As String
            myz = 0
            Docnos = 0
            ' Only the first ten rows are considered. Docnos becomes the sum of their counts and
            ' is the base for every percentage. A blank sector code adds nothing and leaves its
            ' array slot unset, but it still uses up a slot index.
            Do While mySqldr.Read()
                z = z + 1
                If z <= 10 Then
                    If mySqldr.Item("Arsectorcode") <> "" Then
                        Docnos = Docnos + mySqldr.Item("Docnos")
                        mArsectorcode(myz) = mySqldr.Item("Arsectorcode")
                    End If
                    myz = myz + 1
                End If
            Loop
            mySqldr.Close()

            ' Only the first five slots are charted. An unset slot compares equal to an empty
            ' string in Visual Basic, so it gets an empty description and no count query.
            For i = 0 To 4
                mArsectorcode1 = mArsectorcode(i)
                myStr = "Select *  From Arsectorcode "
                myStr = myStr & " Where Arsectorcode=" & mParamName & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStr  'Set   CommandText
                    .Connection = myConn   'Set   Connection
                    ' Clearing and re-adding the parameter before each query keeps exactly one
                    ' value bound to the placeholder.
                    AddSectorParam(mArsectorcode1)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                ' A code with no match in Arsectorcode still gets a row, with an empty
                ' description.
                If mySqldr.HasRows = True Then
                    myDescrip = mySqldr.Item("Arsectordes")
                Else
                    myDescrip = ""
                End If
                mySqldr.Close()

                If mArsectorcode1 <> "" Then
                    myStr = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    myStr = myStr & " Where Year(Days) =" & mYear & "  "
                    myStr = myStr & " And Arsectorcode=" & mParamName & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStr  'Set   CommandText
                        .Connection = myConn   'Set   Connection
                        AddSectorParam(mArsectorcode1)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If mySqldr.Item("Docnos") > 0 Then
                            myDr = myDt.NewRow()
                            myDr("Arsectorcodes") = mArsectorcode1
                            myDr("Arsectordess") = myDescrip
                            myDr("Totalcount") = mySqldr.Item("Docnos")
                            If Docnos <> 0 Then
                                ' This is the share of the top-ten total, e.g. 30 calls out of a
                                ' top-ten total of 120 gives 25.
                                myDr("Totalpercent") = (mySqldr.Item("Docnos") * 100) / Docnos
                            Else
                                myDr("Totalpercent") = 0.0
                            End If
                            myDt.Rows.Add(myDr)
                        End If
                    End If
                    mySqldr.Close()
                End If
            Next
            'Chart Show
            ChartCallsector.Series(0).ArgumentScaleType = ScaleType.Qualitative

            ChartCallsector.Series(0).ValueScaleType = ScaleType.Numerical
            Dim Dr As DataRow
            Dim Code As String
            Dim myTotal As Decimal
            For i = 0 To myDt.Rows.Count - 1
                Dr = myDt.Rows(i)
                ' Column 1 holds the description and column 2 the count, so chart points are
                ' labelled by description rather than by code.
                Code = Dr(1).ToString
                myTotal = Dr(2).ToString
                ChartCallsector.Series(0).Points.Add(New SeriesPoint(Code, Convert.ToDouble(myTotal)))
            Next
            ' Points are ordered by ascending call count, so the largest sector comes last.
            ChartCallsector.Series(0).SeriesPointsSorting = SortingMode.Ascending
            ChartCallsector.Series(0).SeriesPointsSortingKey = SeriesPointKey.Value_1

            myConn.Close()
        Catch ex As Exception
            ' A failure at any step shows the message after the mErrorMsg prefix and closes the
            ' connection; points already added to the series stay there.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub

    Private Sub AddSectorParam(ByVal mCode As String)
        Dim myParam As Object
        myCmd.Parameters.Clear()
        myParam = myCmd.CreateParameter()
        myParam.ParameterName = "@Arsectorcode"
        myParam.Value = mCode & ""
        myCmd.Parameters.Add(myParam)
    End Sub

End Class
