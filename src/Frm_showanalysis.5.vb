' Charts the ten item codes with the largest quotation quantities for the current year, counting
' only quotations whose Presalestatus is '3', as DevExpress series points of code against amount.
' The provider-neutral shared objects myConn, myCmd, myAdapter and mySqldr are created for the
' provider chosen by myDatabasetype and then reused for every query in turn. A grouped query ranks
' the codes and totals their amounts, and each chosen code is then looked up for its description
' and its own totals. The result is built into a DataTable and then plotted.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    Private Sub GenChartQStcode()
        ' Case 0 is OLE DB, 1 is SQL Server and 2 is MySQL. The same numbering picks the adapter
        ' and the parameter marker further down.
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
        Dim strsql1 As String = ""
        Try

            With myConn
                ' Closing first lets the same shared connection be reopened with the current
                ' connection string.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim Newdate1 As Date = Now

            Dim stryear As Integer = Newdate1.Year

            ' A year above 2500 is reduced by 543 before filtering on Year(Days). For example,
            ' 2567 becomes 2024.
            If stryear > 2500 Then
                stryear = stryear - 543
            End If

            Dim strdiv As String
            ' strdiv is a String that is used as a number through late-bound conversion. It holds
            ' the sum of the top-ten amounts and is the divisor for ShowPercent.
            strdiv = 0

            ' The query only supplies the five Show* columns with types taken from View_quotation.
            ' Any rows it does return stay in the table and are charted along with the rest.
            strsql1 = " Select Docno as ShowStcode,Docno As ShowStdes,Remain As ShowQuan,Remain As ShowAmount , "
            strsql1 = strsql1 & " Remain As ShowPercent From View_quotation  Where Docno='Blank'"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql1, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql1, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strsql1, myConn)
            End Select
            Dim mySt As New DataSet
            myAdapter.Fill(mySt, "View_quotation")
            Dim myDataTable As DataTable
            myDataTable = mySt.Tables("View_quotation")

            strsql1 = "Select  Sum(Quan) As Quans,Stcode,Sum(Amount) As Totalamount   From View_quotation "
            strsql1 = strsql1 & " Where Year(Days) =" & stryear & "  "
            strsql1 = strsql1 & " And Presalestatus= '3'  "
            strsql1 = strsql1 & " Group By  Stcode  Order by  Quans DESC "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strsql1
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ' Only indexes 0 to 9 are ever filled. A slot whose code is empty is skipped but still
            ' used up, so it stays Nothing.
            Dim myselectstcode(100) As String

            Dim u_Maxncount As Integer = 0
            Dim u_count As Integer

            While mySqldr.Read()
                u_count = u_count + 1
                ' Rows come sorted by Quans descending, so the first ten are the ten largest.
                ' Their amounts add up to the percentage base; for example, 600 and 400 give 1000.
                If u_count <= 10 Then
                    If mySqldr.Item("Stcode") <> "" Then
                        strdiv = strdiv + mySqldr.Item("Totalamount")
                        myselectstcode(u_Maxncount) = mySqldr.Item("Stcode")
                    End If
                    u_Maxncount = u_Maxncount + 1
                End If
            End While
            mySqldr.Close()

            Dim strstcode As String
            Dim strstdes As String
            Dim strparam As String
            ' OLE DB binds parameters by position with "?", so the name given below only matters
            ' for the other providers.
            If myDatabasetype = 0 Then
                strparam = "?"
            Else
                strparam = "@Stcode"
            End If
            ' Each slot is checked, including unused ones. A Nothing code becomes "" through the
            ' concatenation and is skipped by the test further down.
            For u_i As Integer = 0 To 9
                strstcode = myselectstcode(u_i)
                strsql1 = "Select *  From Stcode "
                strsql1 = strsql1 & " Where Stcode=" & strparam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strsql1
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", strstcode & "")
                    ' Each reader is closed before the next ExecuteReader because they all share
                    ' one connection.
                    mySqldr = .ExecuteReader()
                End With
                ' HasRows tells a missing code apart from a found one, and a missing code gets an
                ' empty description.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    strstdes = mySqldr.Item("Stdes").ToString
                Else
                    strstdes = ""
                End If
                mySqldr.Close()
                If strstcode <> "" Then
                    ' The totals are summed again for this single code under the same year and
                    ' status filters.
                    strsql1 = "Select  Sum(Quan) As Quans,Sum(Amount) As Totalamount  From View_quotation "
                    strsql1 = strsql1 & " Where Year(Days) =" & stryear & "  "
                    strsql1 = strsql1 & " And Presalestatus= '3'  "
                    strsql1 = strsql1 & " And Stcode=" & strparam & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strsql1
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", strstcode & "")
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' A code whose summed quantity is null or not positive gets no row.
                        If Not IsDBNull(mySqldr.Item("Quans")) AndAlso mySqldr.Item("Quans") > 0 Then
                            Dim myrow As DataRow
                            myrow = myDataTable.NewRow()
                            myrow("ShowStcode") = strstcode
                            myrow("ShowStdes") = strstdes
                            If Not IsDBNull(mySqldr.Item("Quans")) Then
                                myrow("ShowQuan") = mySqldr.Item("Quans")

                            Else
                                myrow("ShowQuan") = 0.0

                            End If

                            If Not IsDBNull(mySqldr.Item("Totalamount")) Then
                                myrow("ShowAmount") = mySqldr.Item("Totalamount")
                                If strdiv = 0 Then
                                    myrow("ShowPercent") = 0.0
                                Else
                                    ' This code's share of the top-ten total. With amounts of 600
                                    ' and 400 out of 1000, the shares are 60 and 40.
                                    myrow("ShowPercent") = (mySqldr.Item("Totalamount") * 100) / strdiv
                                End If
                            Else
                                myrow("ShowAmount") = 0.0
                                myrow("ShowPercent") = 0.0

                            End If
                            myDataTable.Rows.Add(myrow)
                        End If
                    End If
                    mySqldr.Close()
                End If
            Next
            myCmd.Parameters.Clear()

            ' Codes are plotted as categories and amounts as numbers.
            ChartQstcode.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartQstcode.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

            Dim myRows As DataRow
            Dim strcountQstcode As String
            Dim mytotalamount As Decimal
            For j As Integer = 0 To myDataTable.Rows.Count - 1
                myRows = myDataTable.Rows(j)
                ' Column 0 is ShowStcode and column 3 is ShowAmount, so each point is a code and
                ' its amount.
                strcountQstcode = myRows(0).ToString
                mytotalamount = CDec(myRows(3).ToString)
                ChartQstcode.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(strcountQstcode, Convert.ToDouble(mytotalamount)))

            Next

            myConn.Close()

        Catch ex As Exception
            ' Any failure in the queries or the charting shows mErrorMsg followed by the exception
            ' text, then closes the connection and leaves the method.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
End Class
