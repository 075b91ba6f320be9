Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Partial Public Class Frm_repsaleanalysis
   Inherits System.Windows.Forms.Form

#Region "Print Data"
   ''' <summary>
   ''' Builds one of twelve sales-analysis reports and either previews it (argument "P") or opens it
   ''' in the Stimulsoft designer (any other argument). Each RadioButton1 to RadioButton12 guards
   ''' its own If block. A block fills a DataSet table, loads a matching .mrt file from
   ''' myReportPath, sets the report variables and registers the data. The blocks are separate Ifs
   ''' rather than an ElseIf chain, so every checked button runs its block on the same myReport and
   ''' the same open connection.
   ''' </summary>
   Private Sub PrintData(ByVal mChkprintdata As String)

      ' Permission gate: preview mode needs mCanprint, and any other mode needs mCandesign. A
      ' value of "N" leaves the method before a connection is created or opened.
      If mChkprintdata = "P" Then
         If mCanprint = "N" Then Exit Sub
      Else
         If mCandesign = "N" Then Exit Sub
      End If

      ' Picks the ADO.NET provider for the shared myConn field, which OpenParamReader and myCmd
      ' also use. 0 is OleDb, 1 is SqlClient and 2 is MySQL. Any other value creates nothing, so
      ' myConn keeps whatever object it already held.
      Select Case myDatabasetype
         Case 0
            myConn = New System.Data.OleDb.OleDbConnection
         Case 1
            myConn = New System.Data.SqlClient.SqlConnection
         Case 2
            myConn = New MySql.Data.MySqlClient.MySqlConnection
      End Select

      ' A single StiReport serves every branch; each branch loads its own .mrt file into it before
      ' setting variables.
      Dim myReport As New StiReport
      Dim mSqlString As String = ""
      Dim myYear As String

      Try

         ' The wait cursor is restored in Finally, so it is reset on the early Exit Sub paths and
         ' on exceptions as well.
         Cursor.Current = Cursors.WaitCursor
         With myConn
            ' A newly created connection starts closed, so this Close only matters when the Select
            ' Case above left an existing myConn in place. The connection string then comes from
            ' the shared myStrConn.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
         End With

         ' myDocno holds the percentage denominator, which is a document count in one branch and
         ' an amount total in others. It is declared String, so the numbers assigned to it and the
         ' arithmetic on it go through implicit conversion. mAnalysis holds the status code as
         ' text.
         Dim myDocno, mAnalysis As String
         Dim mStatus As String

         '   =========================BY sale status 
         If RadioButton1.Checked Then

            ' TxtYears.Text is compared and subtracted numerically through implicit conversion,
            ' and non-numeric text throws into the Catch. Any year above 2500 is reduced by 543
            ' before it goes into Year(Days), so 2567 becomes 2024, while 2024 stays as entered.
            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If

            ' Selecting with Docno='Blank' gives an empty table whose aliased columns match the
            ' field names in the report. Rows are added by hand below. Each column takes its data
            ' type from the source column it aliases: Docno for the label column and Remain for
            ' the numeric ones.
            mSqlString = " Select Docno as Showstatus,Remain As Showquan,Remain As Showpercent "
            mSqlString = mSqlString & " From Quotationhead  Where Docno='Blank'"

            ' The adapter type must match the provider chosen for myConn, which is why the same
            ' three-way switch is repeated in every branch.
            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            ' Fill names the table "Quotationhead". The row-count check and the report data source
            ' both refer to this name.
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' Counts every quotation in the chosen year; this count is the denominator for the
            ' status percentages below.
            mSqlString = "Select  Count(Docno) As Docnos  From Quotationhead "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & " "
            With myCmd
               .CommandType = CommandType.Text
               .CommandText = mSqlString
               .Connection = myConn
               mySqldr = .ExecuteReader()
            End With
            With mySqldr
               ' Read comes before the HasRows check. COUNT always returns one row, so myDocno
               ' normally gets the count, which is 0 for a year with no quotations.
               .Read()
               If .HasRows = True Then
                  myDocno = .Item("Docnos")
               Else
                  myDocno = 0
               End If
            End With
            mySqldr.Close()

            Dim i As Integer
            ' Walks the status codes "1" to "4" and takes the display label for each code from the
            ' Status1 to Status4 fields.
            For i = 1 To 4

               mAnalysis = CStr(i)
               ' mAnalysis is a String, so comparing it with 1 to 4 relies on implicit numeric
               ' conversion; the same text is then quoted into the Presalestatus filter.
               If mAnalysis = 1 Then
                  mStatus = Status1
               ElseIf mAnalysis = 2 Then
                  mStatus = Status2
               ElseIf mAnalysis = 3 Then
                  mStatus = Status3
               ElseIf mAnalysis = 4 Then
                  mStatus = Status4
               End If
               ' Counts the year's quotations that have the current status. For example, 10 of 40
               ' documents with status "2" gives Showquan 10 and Showpercent 10*100/40 = 25.
               mSqlString = "Select Count(Docno) As Docnos  "
               mSqlString = mSqlString & " From Quotationhead  Where Presalestatus= '" & mAnalysis & "' "
               mSqlString = mSqlString & " And Year(Days) =" & myYear & "  "
               With myCmd
                  .CommandType = CommandType.Text
                  .CommandText = mSqlString
                  .Connection = myConn
                  mySqldr = .ExecuteReader()
               End With
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     Dim myRow As DataRow
                     myRow = myTable1.NewRow
                     myRow("Showstatus") = mStatus
                     myRow("Showquan") = mySqldr.Item("Docnos")
                     ' When the year has no documents at all, the zero check gives 0 percent
                     ' instead of a division by zero.
                     If myDocno <> 0 Then
                        myRow("Showpercent") = (mySqldr.Item("Docnos") * 100) / myDocno
                     Else
                        myRow("Showpercent") = 0
                     End If
                     '=====Add New Row to DataTable
                     myTable1.Rows.Add(myRow)
                  End If
               End With
               mySqldr.Close()
            Next

            ' The empty-result check applies only in preview mode, where it shows mNotFoundMsg and
            ' leaves early; Finally still runs. Design mode continues with an empty table so the
            ' layout can still be opened.
            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If

            ' The layout file is loaded and compiled before the variables are set; the indexer
            ' assignments that follow fill variables defined in that .mrt.
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbypresalestatus.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            ' ShowCondition echoes the year as typed, not the converted myYear, so the report
            ' shows 2567 while the query used 2024.
            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " "
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton1.Text
            ' RegData hands the whole DataSet to the report; the report's data source must be
            ' named like the table filled above.
            myReport.RegData(myDs)
            ' "P" previews the rendered report; any other value opens the designer on the same
            ' loaded and registered report.
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         '=========================BY sale status 
         If RadioButton2.Checked Then

            ' The same year conversion as in the first branch; myYear is recomputed here in case
            ' only this branch runs.
            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If

            ' The empty template has one row per salesperson, with a code and a name, followed by
            ' four count and total pairs, one pair for each status "1" to "4".
            mSqlString = " Select Docno as ShowPersoncode,Docno as ShowPersonname,Remain As ShowTotaldata1,"
            mSqlString = mSqlString & " Remain As ShowTotalall1, Remain As ShowTotaldata2,Remain As ShowTotalall2,Remain As ShowTotaldata3,"
            mSqlString = mSqlString & " Remain As ShowTotalall3, Remain As ShowTotaldata4,Remain As ShowTotalall4 "
            mSqlString = mSqlString & " From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' Loads every salesperson code with its title and name into the arrays below, so that
            ' the reader is closed before the per-person queries run.
            mSqlString = "Select  * From Personcode "
            With myCmd
               .CommandType = CommandType.Text
               .CommandText = mSqlString
               .Connection = myConn
               mySqldr = .ExecuteReader()
            End With

            ' The arrays have 1001 slots (indexes 0 to 1000). myI1 and myI2 both count the rows
            ' read, and myI2 keeps the count because myI1 is reused as the index of the loop that
            ' follows.
            Dim dPersoncode(1000) As String
            Dim dPersonname(1000) As String
            Dim myI1 As Integer
            Dim myI2 As Integer
            myI1 = 0
            myI2 = 0

            ' Each salesperson's display name joins Persontitle and Personname with a single
            ' space.
            Do While mySqldr.Read
               dPersoncode(myI1) = mySqldr.Item("Personcode")
               dPersonname(myI1) = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")

               myI1 = myI1 + 1
               myI2 = myI2 + 1

            Loop

            mySqldr.Close()

            Dim myPersoncode As String
            Dim myPersonname As String
            Dim myTotaldata1 As Decimal
            Dim myTotalall1 As Decimal
            Dim myTotaldata2 As Decimal
            Dim myTotalall2 As Decimal
            Dim myTotaldata3 As Decimal
            Dim myTotalall3 As Decimal
            Dim myTotaldata4 As Decimal
            Dim myTotalall4 As Decimal

            ' Runs one pass per loaded salesperson, issuing four aggregate queries per person, one
            ' for each status.
            For myI1 = 0 To myI2 - 1

               myPersoncode = dPersoncode(myI1)
               myPersonname = dPersonname(myI1)

               ' For this salesperson and year, returns the number of quotations and the sum of
               ' Totalall with status "1". The next three blocks differ only in the status literal
               ' and in the variables they fill.
               mSqlString = "Select  Count(Docno) As Docnos,Sum(Totalall) As Totalalls  From Quotationhead "
               ' The salesperson code goes in through a parameter placeholder bound by
               ' OpenParamReader, while the year is concatenated directly into the SQL text.
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & " And Salecode=" & ParamMark(0) & " "
               mSqlString = mSqlString & " And Presalestatus= '1' "
               OpenParamReader(mSqlString, myPersoncode)
               With mySqldr
                  .Read()
                  ' An aggregate query without GROUP BY returns one row even when nothing matches.
                  ' In that case Count is 0 and Sum is NULL, which the IsDBNull check turns into
                  ' 0.
                  If .HasRows = True Then
                     myTotaldata1 = .Item("Docnos")
                     If Not IsDBNull(.Item("Totalalls")) Then
                        myTotalall1 = .Item("Totalalls")
                     Else
                        myTotalall1 = 0
                     End If
                  Else
                     myDocno = 0
                  End If
               End With
               mySqldr.Close()

               mSqlString = "Select  Count(Docno) As Docnos,Sum(Totalall) As Totalalls  From Quotationhead "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & " And Salecode=" & ParamMark(0) & " "
               mSqlString = mSqlString & " And Presalestatus= '2' "
               OpenParamReader(mSqlString, myPersoncode)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     myTotaldata2 = .Item("Docnos")
                     If Not IsDBNull(.Item("Totalalls")) Then
                        myTotalall2 = .Item("Totalalls")
                     Else
                        myTotalall2 = 0
                     End If
                  Else
                     myDocno = 0
                  End If
               End With
               mySqldr.Close()

               mSqlString = "Select  Count(Docno) As Docnos,Sum(Totalall) As Totalalls  From Quotationhead "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & " And Salecode=" & ParamMark(0) & " "
               mSqlString = mSqlString & " And Presalestatus= '3' "
               OpenParamReader(mSqlString, myPersoncode)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     myTotaldata3 = .Item("Docnos")
                     If Not IsDBNull(.Item("Totalalls")) Then
                        myTotalall3 = .Item("Totalalls")
                     Else
                        myTotalall3 = 0
                     End If
                  Else
                     myDocno = 0
                  End If
               End With
               mySqldr.Close()

               mSqlString = "Select  Count(Docno) As Docnos,Sum(Totalall) As Totalalls  From Quotationhead "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & " And Salecode=" & ParamMark(0) & " "
               mSqlString = mSqlString & " And Presalestatus= '4' "
               OpenParamReader(mSqlString, myPersoncode)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     myTotaldata4 = .Item("Docnos")
                     If Not IsDBNull(.Item("Totalalls")) Then
                        myTotalall4 = .Item("Totalalls")
                     Else
                        myTotalall4 = 0
                     End If
                  Else
                     myDocno = 0
                  End If
               End With
               mySqldr.Close()

               ' A row is added for every salesperson, including those whose counts and totals are
               ' all zero.
               Dim myRow As DataRow
               myRow = myTable1.NewRow
               myRow("ShowPersoncode") = myPersoncode
               myRow("ShowPersonname") = myPersonname
               myRow("ShowTotaldata1") = myTotaldata1
               myRow("ShowTotalall1") = myTotalall1
               myRow("ShowTotaldata2") = myTotaldata2
               myRow("ShowTotalall2") = myTotalall2
               myRow("ShowTotaldata3") = myTotaldata3
               myRow("ShowTotalall3") = myTotalall3
               myRow("ShowTotaldata4") = myTotaldata4
               myRow("ShowTotalall4") = myTotalall4

               myTable1.Rows.Add(myRow)

               mySqldr.Close()

            Next

            ' The empty-result check uses the same preview-only rule as the first branch.
            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If

            ' The by-salesperson layout receives the table with one row per person.
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbysalestatus.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " "
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton2.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         '=========================BY day
         If RadioButton3.Checked Then

            ' The template's first column aliases Days, so ShowDays keeps a date type for the
            ' report.
            mSqlString = " Select Days as ShowDays,Remain As ShowTotalamount,Remain As ShowTotalreduce,Remain As ShowTotaltrade, "
            mSqlString = mSqlString & " Remain As ShowTotaltax,Remain As ShowTotalall From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' Sums each money column per day for status "3" quotations within the chosen date
            ' range, ordered by date. Between includes both end dates.
            mSqlString = "Select Days,Sum(Totalamount) As Totalamounts, Sum(Totalreduce) As Totalreduces, Sum(Totaltrade) As Totaltrades, "
            mSqlString = mSqlString & " Sum(Totaltax) As Totaltaxs, Sum(Totalall) As Totalalls "
            mSqlString = mSqlString & " From Quotationhead  Where Presalestatus= '3' "
            ' The two date literals are produced by SeekDate from the picker values and are
            ' concatenated into the text rather than passed as parameters.
            mSqlString = mSqlString & " And Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
            mSqlString = mSqlString & " Group by  Days "
            mSqlString = mSqlString & " Order by  Days "
            With myCmd
               .CommandType = CommandType.Text
               .CommandText = mSqlString
               .Connection = myConn
               mySqldr = .ExecuteReader()
            End With
            Do While mySqldr.Read

               Dim myRow As DataRow
               myRow = myTable1.NewRow
               myRow("ShowDays") = mySqldr.Item("Days")
               ' A NULL sum for any column is stored as 0, so the report never receives DBNull in
               ' these five columns.
               If Not IsDBNull(mySqldr.Item("Totalamounts")) Then
                  myRow("ShowTotalamount") = mySqldr.Item("Totalamounts")
               Else
                  myRow("ShowTotalamount") = 0
               End If
               If Not IsDBNull(mySqldr.Item("Totalreduces")) Then
                  myRow("ShowTotalreduce") = mySqldr.Item("Totalreduces")
               Else
                  myRow("ShowTotalreduce") = 0
               End If
               If Not IsDBNull(mySqldr.Item("Totaltrades")) Then
                  myRow("ShowTotaltrade") = mySqldr.Item("Totaltrades")
               Else
                  myRow("ShowTotaltrade") = 0
               End If
               If Not IsDBNull(mySqldr.Item("Totaltaxs")) Then
                  myRow("ShowTotaltax") = mySqldr.Item("Totaltaxs")
               Else
                  myRow("ShowTotaltax") = 0
               End If
               If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                  myRow("ShowTotalall") = mySqldr.Item("Totalalls")
               Else
                  myRow("ShowTotalall") = 0
               End If

               '=====Add New Row to DataTable
               myTable1.Rows.Add(myRow)

            Loop
            ' The reader is closed here, after all grouped days have been copied into rows.
            mySqldr.Close()

            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbyday.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            ' .Date drops the time part, so the condition line shows only the calendar dates of
            ' the range.
            myReport("ShowCondition") = Label1.Text & ": " & CDate(Txtdaybegin.DateTime).Date & "  " & Label2.Text & ": " & CDate(Txtdayend.DateTime).Date
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton3.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         '=========================BY years
         If RadioButton4.Checked Then

            ' The year is converted again for the month-by-month totals of the whole company.
            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If

            ' The template has one label column, ShowYears, which holds month/year text, plus the
            ' total and the percentage.
            mSqlString = " Select Docno as ShowYears,Remain As ShowTotalall ,Remain As ShowPercent "
            mSqlString = mSqlString & " From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            Dim mMonth As String
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' Sums Totalall for every status "3" quotation in the year; each month's percentage is
            ' computed against this total.
            mSqlString = "Select  Sum(Totalall) As Totalalls  From Quotationhead "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
            mSqlString = mSqlString & " And Presalestatus= '3'  "
            With myCmd
               .CommandType = CommandType.Text
               .CommandText = mSqlString
               .Connection = myConn
               mySqldr = .ExecuteReader()
            End With
            With mySqldr
               .Read()
               If .HasRows = True Then
                  If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                     myDocno = .Item("Totalalls")
                  Else
                     myDocno = 0
                  End If
               End If
            End With
            mySqldr.Close()

            Dim i As Integer

            ' Twelve fixed months. mMonth is zero-padded for the label only, and the query uses
            ' the plain month number.
            For i = 1 To 12

               If i < 10 Then
                  mMonth = "0" & CStr(i)
               Else
                  mMonth = CStr(i)
               End If

               ' A single-month sum returns one row even for a month with no sales, so every month
               ' gets a row.
               mSqlString = "Select Sum(Totalall)  As Totalalls  From Quotationhead "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
               mSqlString = mSqlString & " And Month(Days) =" & CStr(i) & " "
               mSqlString = mSqlString & " And Presalestatus= '3'  "
               With myCmd
                  .CommandType = CommandType.Text
                  .CommandText = mSqlString
                  .Connection = myConn
                  mySqldr = .ExecuteReader()
               End With
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     Dim myRow As DataRow
                     myRow = myTable1.NewRow
                     ' The label pairs the padded month with the year as entered, for example
                     ' "03/2567".
                     myRow("ShowYears") = mMonth & "/" & TxtYears.Text
                     If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                        myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                        ' Example: a year total of 1,000,000 and a March total of 250,000 give
                        ' ShowPercent 250,000*100/1,000,000 = 25.
                        If myDocno <> 0 Then
                           myRow("ShowPercent") = (mySqldr.Item("Totalalls") * 100) / myDocno
                        Else
                           myRow("ShowPercent") = 0
                        End If
                     Else
                        myRow("ShowTotalall") = 0
                        myRow("ShowPercent") = 0
                     End If


                     '=====Add New Row to DataTable
                     myTable1.Rows.Add(myRow)

                  End If
               End With
               mySqldr.Close()
            Next

            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbyyear.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton4.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         '=========================BY salecode_months
         If RadioButton5.Checked Then

            ' Same monthly layout as the previous branch, but limited to the single Salecode
            ' entered in TxtCode1.
            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If

            ' The template is identical to the company monthly branch; only the filters and the
            ' layout file differ.
            mSqlString = " Select Docno as ShowYears,Remain As ShowTotalall ,Remain As ShowPercent "
            mSqlString = mSqlString & " From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            Dim mMonth As String
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' The year total for this salesperson alone is the denominator, so the twelve monthly
            ' percentages add up to 100 when the total is non-zero.
            mSqlString = "Select  Sum(Totalall) As Totalalls  From Quotationhead "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
            mSqlString = mSqlString & " And Presalestatus= '3'  "
            mSqlString = mSqlString & " And Salecode= " & ParamMark(0) & " "
            ' TxtCode1.Text is bound as the only parameter; OpenParamReader leaves the open reader
            ' in mySqldr.
            OpenParamReader(mSqlString, TxtCode1.Text)
            With mySqldr
               .Read()
               If .HasRows = True Then
                  If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                     myDocno = .Item("Totalalls")
                  Else
                     myDocno = 0
                  End If
               End If
            End With
            mySqldr.Close()

            Dim i As Integer

            For i = 1 To 12

               If i < 10 Then
                  mMonth = "0" & CStr(i)
               Else
                  mMonth = CStr(i)
               End If

               mSqlString = "Select Sum(Totalall)  As Totalalls  From Quotationhead "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
               mSqlString = mSqlString & " And Month(Days) =" & CStr(i) & " "
               mSqlString = mSqlString & " And Presalestatus= '3'  "
               mSqlString = mSqlString & " And Salecode= " & ParamMark(0) & " "
               OpenParamReader(mSqlString, TxtCode1.Text)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     Dim myRow As DataRow
                     myRow = myTable1.NewRow
                     myRow("ShowYears") = mMonth & "/" & TxtYears.Text
                     If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                        myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                        If myDocno <> 0 Then
                           myRow("ShowPercent") = (mySqldr.Item("Totalalls") * 100) / myDocno
                        Else
                           myRow("ShowPercent") = 0
                        End If
                     Else
                        myRow("ShowTotalall") = 0
                        myRow("ShowPercent") = 0
                     End If

                     '=====Add New Row to DataTable
                     myTable1.Rows.Add(myRow)

                  End If
               End With
               mySqldr.Close()
            Next

            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbysalemonth.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text & "  " & Label5.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton5.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         '  =========================BY person_months
         If RadioButton6.Checked Then

            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If

            ' Lists each salesperson in the code range TxtCode1 to TxtCode2 with that person's
            ' year total and share.
            mSqlString = " Select Docno as ShowPersoncode,Docno as ShowPersonname,Remain As ShowTotalall ,Remain As ShowPercent "
            mSqlString = mSqlString & " From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' The denominator is the status "3" total for the whole code range, so each person's
            ' percentage is a share of the range total.
            mSqlString = "Select  Sum(Totalall) As Totalalls  From Quotationhead "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
            mSqlString = mSqlString & " And Presalestatus= '3'  "
            ' With OleDb both placeholders are "?" and are bound by position. That is why the
            ' values must be passed in this same order: the lower bound first, then the upper
            ' bound.
            mSqlString = mSqlString & " And Salecode Between " & ParamMark(0) & " And " & ParamMark(1)
            OpenParamReader(mSqlString, TxtCode1.Text, TxtCode2.Text)
            With mySqldr
               .Read()
               If .HasRows = True Then
                  If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                     myDocno = .Item("Totalalls")
                  Else
                     myDocno = 0
                  End If
               End If
            End With
            mySqldr.Close()

            ' Reads the salespeople in the same code range into the arrays; rows in Quotationhead
            ' whose Salecode has no Personcode record do not appear as rows, although they count
            ' toward the denominator.
            mSqlString = "Select  * From Personcode Where Personcode Between " & ParamMark(0) & " And " & ParamMark(1)
            OpenParamReader(mSqlString, TxtCode1.Text, TxtCode2.Text)

            Dim dPersoncode(1000) As String
            Dim dPersonname(1000) As String
            Dim myI1 As Integer
            Dim myI2 As Integer
            myI1 = 0
            myI2 = 0

            Do While mySqldr.Read
               dPersoncode(myI1) = mySqldr.Item("Personcode")
               dPersonname(myI1) = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")

               myI1 = myI1 + 1
               myI2 = myI2 + 1

            Loop

            mySqldr.Close()

            Dim myPersoncode As String
            Dim myPersonname As String

            ' One sum query per salesperson; each query returns a single row, so every listed
            ' person gets a row.
            For myI1 = 0 To myI2 - 1

               myPersoncode = dPersoncode(myI1)
               myPersonname = dPersonname(myI1)

               mSqlString = "Select Sum(Totalall)  As Totalalls  From Quotationhead "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
               mSqlString = mSqlString & " And Presalestatus= '3'  "
               mSqlString = mSqlString & " And Salecode= " & ParamMark(0) & " "
               OpenParamReader(mSqlString, myPersoncode)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     Dim myRow As DataRow
                     myRow = myTable1.NewRow
                     myRow("ShowPersoncode") = myPersoncode
                     myRow("ShowPersonname") = myPersonname
                     If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                        myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                        ' Example: a range total of 800,000 and a person total of 200,000 give
                        ' 200,000*100/800,000 = 25.
                        If myDocno <> 0 Then
                           myRow("ShowPercent") = (mySqldr.Item("Totalalls") * 100) / myDocno
                        Else
                           myRow("ShowPercent") = 0
                        End If
                     Else
                        myRow("ShowTotalall") = 0
                        myRow("ShowPercent") = 0
                     End If

                     '=====Add New Row to DataTable
                     myTable1.Rows.Add(myRow)

                  End If
               End With
               mySqldr.Close()
            Next

            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbysaleyear.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text & "  " & Label6.Text & ": " & TxtCode1.Text & "  " & Label3.Text & ": " & TxtCode2.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton6.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         '  =========================BY stcode_months
         If RadioButton7.Checked Then

            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If

            ' This branch reads View_quotation, which has item-level Stcode, Quan and Amount
            ' columns, and reports one item code month by month.
            mSqlString = " Select Docno as ShowYears,Remain As ShowQuan,Remain As ShowTotalall ,Remain As ShowPercent "
            mSqlString = mSqlString & " From View_quotation  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            Dim mMonth As String
            myAdapter.Fill(myDs, "View_quotation")
            Dim myTable1 As DataTable = myDs.Tables("View_quotation")

            ' The item's status "3" Amount for the year is the denominator for the monthly
            ' percentages.
            mSqlString = "Select  Sum(Amount) As Totalalls  From View_quotation "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
            mSqlString = mSqlString & " And Presalestatus= '3'  "
            mSqlString = mSqlString & " And Stcode= " & ParamMark(0) & " "
            OpenParamReader(mSqlString, TxtCode1.Text)
            With mySqldr
               .Read()
               If .HasRows = True Then
                  If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                     myDocno = .Item("Totalalls")
                  Else
                     myDocno = 0
                  End If
               End If
            End With
            mySqldr.Close()

            Dim i As Integer

            For i = 1 To 12
               If i < 10 Then
                  mMonth = "0" & CStr(i)
               Else
                  mMonth = CStr(i)
               End If

               ' Each month returns both the quantity sold and the amount for the item; NULL sums
               ' are stored as 0 in the checks below.
               mSqlString = "Select Sum(Quan) As Quans ,Sum(Amount)  As Totalalls  From View_quotation "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
               mSqlString = mSqlString & " And Month(Days) =" & CStr(i) & " "
               mSqlString = mSqlString & " And Presalestatus= '3'  "
               mSqlString = mSqlString & " And Stcode= " & ParamMark(0) & " "
               OpenParamReader(mSqlString, TxtCode1.Text)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     Dim myRow As DataRow
                     myRow = myTable1.NewRow
                     myRow("ShowYears") = mMonth & "/" & TxtYears.Text

                     ' Quantity is kept even when the amount is NULL, because the two columns are
                     ' checked separately.
                     If Not IsDBNull(mySqldr.Item("Quans")) Then
                        myRow("ShowQuan") = mySqldr.Item("Quans")
                     Else
                        myRow("ShowQuan") = 0
                     End If

                     If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                        myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                        If myDocno <> 0 Then
                           myRow("ShowPercent") = (mySqldr.Item("Totalalls") * 100) / myDocno
                        Else
                           myRow("ShowPercent") = 0
                        End If
                     Else
                        myRow("ShowTotalall") = 0
                        myRow("ShowPercent") = 0
                     End If

                     '=====Add New Row to DataTable
                     myTable1.Rows.Add(myRow)

                  End If
               End With
               mySqldr.Close()
            Next
            If mChkprintdata = "P" Then

               If myDs.Tables("View_quotation").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbystmonth.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text & "  " & Label7.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton7.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         '=========================BY stcode
         If RadioButton8.Checked Then

            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If
            Dim myDesc As String
            Dim mI As Integer
            ' myDocno is reset to 0 and then accumulates only the amounts of the top ten item
            ' codes kept below. Percentages in this branch are therefore shares of the top-ten
            ' total, not of the whole year.
            myDocno = CStr(0)
            mSqlString = " Select Docno as ShowStcode,Docno As ShowStdes,Remain As ShowQuan,Remain As ShowTotalall , "
            mSqlString = mSqlString & " Remain As ShowPercent From View_quotation  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "View_quotation")
            Dim myTable1 As DataTable = myDs.Tables("View_quotation")

            ' Groups the year's status "3" lines by item and sorts by quantity in descending
            ' order, so the first rows read are the best sellers by quantity.
            mSqlString = "Select  Sum(Quan) As Quans,Stcode,Sum(Amount) As Totalalls  From View_quotation "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
            mSqlString = mSqlString & " And Presalestatus= '3'  "
            mSqlString = mSqlString & " Group By  Stcode  Order by  Quans DESC "

            With myCmd
               .CommandType = CommandType.Text
               .CommandText = mSqlString
               .Connection = myConn
               mySqldr = .ExecuteReader()
            End With

            ' Only the first ten rows read are considered; mI counts the rows and dI is the slot
            ' index. A row with a blank Stcode still uses a slot, which then stays Nothing and is
            ' skipped later.
            Dim dStcode(100) As String
            Dim dI As Integer
            dI = 0
            Do While mySqldr.Read
               mI = mI + 1
               ' Example: with item amounts of 300,000, 150,000 and 50,000 among the top rows,
               ' myDocno becomes 500,000, and the 150,000 item later shows 30 percent.
               If mI <= 10 Then
                  If mySqldr.Item("Stcode") <> "" Then
                     myDocno = myDocno + mySqldr.Item("Totalalls")
                     dStcode(dI) = mySqldr.Item("Stcode")
                  End If
                  dI = dI + 1
               End If
            Loop
            mySqldr.Close()

            Dim myI1 As Integer
            ' Always visits ten slots. Slots left empty hold Nothing; OpenParamReader binds
            ' Nothing as an empty string, and the blank-code test further down skips that slot.
            For myI1 = 0 To 9

               Dim mStcode As String = dStcode(myI1)

               mSqlString = "Select *  From Stcode "
               mSqlString = mSqlString & " Where Stcode=" & ParamMark(0) & " "
               ' The description lookup runs before the blank-code test; when no Stcode record
               ' matches, myDesc becomes an empty string.
               OpenParamReader(mSqlString, mStcode)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     myDesc = .Item("Stdes")
                  Else
                     myDesc = ""
                  End If
               End With
               mySqldr.Close()

               ' In VB a Nothing string compares equal to "", so this test excludes both unfilled
               ' slots and blank codes.
               If mStcode <> "" Then

                  mSqlString = "Select  Sum(Quan) As Quans,Sum(Amount) As Totalalls  From View_quotation "
                  mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
                  mSqlString = mSqlString & " And Presalestatus= '3'  "
                  mSqlString = mSqlString & " And Stcode=" & ParamMark(0) & " "
                  OpenParamReader(mSqlString, mStcode)
                  With mySqldr
                     .Read()
                     If .HasRows = True Then
                        ' An item is listed only when its summed quantity is above zero, even
                        ' though it ranked among the top ten.
                        If mySqldr.Item("Quans") > 0 Then

                           Dim myRow As DataRow
                           myRow = myTable1.NewRow
                           myRow("ShowStcode") = mStcode
                           myRow("ShowStdes") = myDesc

                           If Not IsDBNull(mySqldr.Item("Quans")) Then
                              myRow("ShowQuan") = mySqldr.Item("Quans")
                           Else
                              myRow("ShowQuan") = 0
                           End If

                           If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                              myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                              If myDocno <> 0 Then
                                 ' The percentage is the item amount over the top-ten sum
                                 ' accumulated in the loop above.
                                 myRow("ShowPercent") = (mySqldr.Item("Totalalls") * 100) / myDocno
                              Else
                                 myRow("ShowPercent") = 0
                              End If
                           Else
                              myRow("ShowTotalall") = 0
                              myRow("ShowPercent") = 0
                           End If

                           '=====Add New Row to DataTable
                           myTable1.Rows.Add(myRow)

                        End If
                     End If
                  End With
                  mySqldr.Close()
               End If
            Next

            If mChkprintdata = "P" Then

               If myDs.Tables("View_quotation").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbystyear.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton8.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         If RadioButton9.Checked Then

            ' Monthly layout for one customer code (Arcode from TxtCode1), with a document count
            ' added to each month.
            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If

            ' The template adds ShowCount to the month, total and percentage columns used by the
            ' other monthly branches.
            mSqlString = " Select Docno as ShowYears,Remain As ShowCount,Remain As ShowTotalall ,Remain As ShowPercent "
            mSqlString = mSqlString & " From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            Dim mMonth As String
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' Only the sum is read from this query; it becomes the customer's year total and the
            ' denominator for the months.
            mSqlString = "Select  Count(Docno) As Docnos ,Sum(Totalall) As Totalalls  From Quotationhead "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
            mSqlString = mSqlString & " And Presalestatus= '3'  "
            mSqlString = mSqlString & " And Arcode= " & ParamMark(0) & " "
            OpenParamReader(mSqlString, TxtCode1.Text)
            With mySqldr
               .Read()
               If .HasRows = True Then
                  If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                     myDocno = .Item("Totalalls")
                  Else
                     myDocno = 0
                  End If
               End If
            End With
            mySqldr.Close()

            Dim i As Integer

            For i = 1 To 12

               If i < 10 Then
                  mMonth = "0" & CStr(i)
               Else
                  mMonth = CStr(i)
               End If

               mSqlString = "Select Count(Docno) As Docnos ,Sum(Totalall)  As Totalalls  From Quotationhead "
               mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
               mSqlString = mSqlString & " And Month(Days) =" & CStr(i) & " "
               mSqlString = mSqlString & " And Presalestatus= '3'  "
               mSqlString = mSqlString & " And Arcode= " & ParamMark(0) & " "
               OpenParamReader(mSqlString, TxtCode1.Text)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     Dim myRow As DataRow
                     myRow = myTable1.NewRow
                     myRow("ShowYears") = mMonth & "/" & TxtYears.Text
                     ' Count is never NULL, so the month's document count is copied without a
                     ' DBNull check, and it is 0 for months with no quotations.
                     myRow("ShowCount") = mySqldr.Item("Docnos")
                     If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                        myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                        If myDocno <> 0 Then
                           myRow("ShowPercent") = (mySqldr.Item("Totalalls") * 100) / myDocno
                        Else
                           myRow("ShowPercent") = 0
                        End If
                     Else
                        myRow("ShowTotalall") = 0
                        myRow("ShowPercent") = 0
                     End If
                     '=====Add New Row to DataTable
                     myTable1.Rows.Add(myRow)
                  End If
               End With
               mySqldr.Close()
            Next

            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If

            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbyarmonth.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text & "  " & Label8.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton9.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         If RadioButton10.Checked Then

            If TxtYears.Text > 2500 Then
               myYear = TxtYears.Text - 543
            Else
               myYear = TxtYears.Text
            End If
            Dim myDesc As String
            Dim mI As Integer
            ' Reset to 0 so that the denominator is the sum of the top ten customers' totals,
            ' computed the same way as in the top-ten item branch.
            myDocno = CStr(0)
            mSqlString = " Select Docno as ShowArcode,Docno As ShowArname,Remain As ShowTotalall , "
            mSqlString = mSqlString & " Remain As ShowPercent From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' Groups status "3" quotations by customer and sorts by total in descending order; the
            ' first ten rows read are kept.
            mSqlString = "Select  Arcode,Sum(Totalall) As Totalalls  From Quotationhead "
            mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
            mSqlString = mSqlString & " And Presalestatus= '3'  "
            mSqlString = mSqlString & " Group By  Arcode  Order by Totalalls DESC "
            With myCmd
               .CommandType = CommandType.Text
               .CommandText = mSqlString
               .Connection = myConn
               mySqldr = .ExecuteReader()
            End With

            ' Slot handling matches the item branch: blank customer codes use a slot that stays
            ' Nothing, and that slot is skipped later.
            Dim dArcode(100) As String
            Dim dI As Integer
            dI = 0
            Do While mySqldr.Read
               mI = mI + 1
               If mI <= 10 Then
                  If mySqldr.Item("Arcode") <> "" Then
                     myDocno = myDocno + mySqldr.Item("Totalalls")
                     dArcode(dI) = mySqldr.Item("Arcode")
                  End If
                  dI = dI + 1
               End If
            Loop
            mySqldr.Close()

            Dim myI1 As Integer
            ' For each of the ten slots, the customer's name is looked up before the total is
            ' queried again for that single code.
            For myI1 = 0 To 9

               Dim mArcode As String = dArcode(myI1)

               mSqlString = "Select *  From Arcode "
               mSqlString = mSqlString & " Where Arcode=" & ParamMark(0) & " "
               OpenParamReader(mSqlString, mArcode)
               With mySqldr
                  .Read()
                  If .HasRows = True Then
                     ' The display name joins Artitle and Arname with a space, and is empty when
                     ' no Arcode record matches.
                     myDesc = .Item("Artitle") & " " & .Item("Arname")
                  Else
                     myDesc = ""
                  End If
               End With
               mySqldr.Close()

               If mArcode <> "" Then

                  mSqlString = "Select  Sum(Totalall) As Totalalls  From Quotationhead "
                  mSqlString = mSqlString & " Where Year(Days) =" & myYear & "  "
                  mSqlString = mSqlString & " And Presalestatus= '3'  "
                  mSqlString = mSqlString & " And Arcode=" & ParamMark(0) & " "
                  OpenParamReader(mSqlString, mArcode)
                  With mySqldr
                     .Read()
                     If .HasRows = True Then
                        Dim myRow As DataRow
                        myRow = myTable1.NewRow
                        myRow("ShowArcode") = mArcode
                        myRow("ShowArname") = myDesc
                        If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                           myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                           If myDocno <> 0 Then
                              myRow("ShowPercent") = (mySqldr.Item("Totalalls") * 100) / myDocno
                           Else
                              myRow("ShowPercent") = 0
                           End If
                        Else
                           myRow("ShowTotalall") = 0
                           myRow("ShowPercent") = 0
                        End If
                        '=====Add New Row to DataTable
                        myTable1.Rows.Add(myRow)
                     End If
                  End With
                  mySqldr.Close()
               End If
            Next

            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If

            Dim mFilename As String = myReportPath & "\Rep_saleanalysisbyaryear.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label4.Text & ": " & TxtYears.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton10.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If

         End If

         '=========================BY day
         If RadioButton11.Checked Then

            ' myDocno is reset here but is not used by this branch's calculations.
            myDocno = CStr(0)

            ' The template keeps Days as a date column and adds three numeric columns for the
            ' years, months and days elapsed since each customer's latest quotation.
            mSqlString = " Select  Arcode as ShowArcode , Arname As ShowArname , Remain As ShowTotalall , "
            mSqlString = mSqlString & " Days As ShowDays , Remain As ShowDayCal , Remain As ShowMonthCal ,Remain As ShowYearCal  "
            mSqlString = mSqlString & " From Quotationhead  Where Docno='Blank'"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet

            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' For each customer in the code range, returns the status "3" total and the latest
            ' quotation date through MAX(Days). No year filter applies here, unlike the other
            ' branches.
            mSqlString = "SELECT     Arcode, Arname, SUM(Totalall) AS Totalalls, MAX(Days) AS Dayss"
            mSqlString = mSqlString & " FROM  Quotationhead   WHERE   Presalestatus = '3' "
            mSqlString = mSqlString & " And  Arcode Between  " & ParamMark(0) & "   And " & ParamMark(1) & " "
            mSqlString = mSqlString & " GROUP BY Arcode, Arname Order by Arcode "
            OpenParamReader(mSqlString, TxtCode1.Text, TxtCode2.Text)

            ' Rows are built directly while the grouped reader is open; no other command runs
            ' until it is closed.
            Do While mySqldr.Read
               Dim mTotalall As Double = 0
               If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                  mTotalall = mySqldr.Item("Totalalls")
               End If
               ' Customers whose summed total is NULL, zero or negative are left out of the
               ' report.
               If mTotalall > 0 Then
                  Dim mDays As Date
                  Dim mMonth As String
                  ' Dayss is the customer's latest quotation date, and all elapsed parts are
                  ' measured from it to the current clock.
                  mDays = mySqldr.Item("Dayss")
                  myYear = CStr(0)
                  mMonth = CStr(0)
                  Dim myNow As Date = Date.Now
                  ' Starts with the difference in calendar years, then borrows a year when the
                  ' current month or day falls earlier than the month or day of the last date.
                  ' Example: last 2023-11-20 and now 2024-03-05 give 1 year; since March is before
                  ' November, months = 3+12-11 = 4 and the years drop to 0.
                  Dim myYearfromdate As Integer = myNow.Year - CDate(mDays).Year
                  Dim myMonthfromdate As Integer
                  Dim myDayfromdate As Integer = 0
                  ' When the months are equal and today's day is earlier than the day of the last
                  ' date, a year is borrowed here, and the day step below then wraps the months
                  ' from -1 to 11.
                  If myNow.Month > CDate(mDays).Month Then
                     myMonthfromdate = myNow.Month - CDate(mDays).Month
                  ElseIf myNow.Month < CDate(mDays).Month Then
                     myMonthfromdate = myNow.Month + 12 - CDate(mDays).Month
                     myYearfromdate = myYearfromdate - 1
                  Else
                     myMonthfromdate = 0
                     If myNow.Day < CDate(mDays).Day Then
                        myYearfromdate = myYearfromdate - 1
                     End If
                  End If
                  ' The day borrow uses the length of the last date's month. Continuing the
                  ' example: 5 < 20, so days = 30-20+5 = 15, and months drop from 4 to 3, giving 0
                  ' years, 3 months and 15 days.
                  If myNow.Day >= CDate(mDays).Day Then
                     myDayfromdate = myNow.Day - CDate(mDays).Day
                  Else
                     myDayfromdate = DateTime.DaysInMonth(CDate(mDays).Year, CDate(mDays).Month) - CDate(mDays).Day + myNow.Day
                     myMonthfromdate = myMonthfromdate - 1
                     ' Example of the wrap: last 2023-03-20 and now 2024-03-05 give years 1-1 = 0,
                     ' months 0-1 = -1, reset to 11, and days 31-20+5 = 16.
                     If myMonthfromdate < 0 Then
                        myMonthfromdate = 11
                     End If
                  End If

                  Dim myRow As DataRow
                  myRow = myTable1.NewRow
                  ' The code, name, total and last date are copied from the reader, and the three
                  ' elapsed parts come from the calculation above.
                  myRow("ShowArcode") = mySqldr.Item("Arcode")
                  myRow("ShowArname") = mySqldr.Item("Arname")
                  myRow("ShowTotalall") = mySqldr.Item("Totalalls")
                  myRow("ShowDays") = mySqldr.Item("Dayss")
                  myRow("ShowDayCal") = myDayfromdate
                  myRow("ShowMonthCal") = myMonthfromdate
                  myRow("ShowYearCal") = myYearfromdate
                  '=====Add New Row to DataTable
                  myTable1.Rows.Add(myRow)
               End If
            Loop
            ' Both range ends are looked up separately to show their names in the condition line;
            ' a code with no Arcode record leaves its name empty.
            Dim mArname1 As String = ""
            Dim mArname2 As String = ""

            mySqldr.Close()

            ' Each lookup opens and closes its own reader, because the shared mySqldr field can
            ' hold only one reader at a time.
            mSqlString = "SELECT * FROM  Arcode "
            mSqlString = mSqlString & " Where Arcode=" & ParamMark(0) & " "

            OpenParamReader(mSqlString, TxtCode1.Text)
            With mySqldr
               .Read()
               If .HasRows = True Then
                  mArname1 = .Item("Arname")
               End If
            End With
            mySqldr.Close()

            mSqlString = "SELECT * FROM  Arcode "
            mSqlString = mSqlString & " Where Arcode=" & ParamMark(0) & " "
            OpenParamReader(mSqlString, TxtCode2.Text)
            With mySqldr
               .Read()
               If .HasRows = True Then
                  mArname2 = .Item("Arname")
               End If
            End With
            mySqldr.Close()

            ' The empty check runs after both name lookups, so in preview mode they are queried
            ' even when no customer qualifies.
            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If
            Dim mFilename As String = myReportPath & "\Rep_saleanalysisday.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            ' The condition line shows each range end as a code followed by its looked-up name.
            myReport("ShowCondition") = Label6.Text & ": " & TxtCode1.Text & " - " & mArname1 & "  " & TxtCode2.Text & " - " & mArname2
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton11.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         If RadioButton12.Checked Then

            ' Lists each customer whose status "3" total lies between TxtBeginsale and TxtEndsale,
            ' inclusive, ordered from the smallest to the largest total. Artel is part of the
            ' grouping but is not selected.
            mSqlString = "Select Arcode,Arname,Araddr1,Araddr2,Sum(Totalall) as Totalalls From Quotationhead "
            mSqlString = mSqlString & "Where Presalestatus = '3'  "
            ' The two bound values are concatenated into the SQL text as numbers rather than
            ' passed as parameters.
            mSqlString = mSqlString & "Group by Arcode,Arname,Araddr1,Araddr2,Artel HAVING Sum(Totalall) Between " & TxtBeginsale.Value & " "
            mSqlString = mSqlString & " And " & TxtEndsale.Value & "  Order by Sum(Totalall)"

            Select Case myDatabasetype
               Case 0
                  myAdapter = New OleDbDataAdapter
                  myAdapter.SelectCommand = New OleDbCommand(mSqlString, myConn)
               Case 1
                  myAdapter = New SqlDataAdapter
                  myAdapter.SelectCommand = New SqlCommand(mSqlString, myConn)
               Case 2
                  myAdapter = New MySqlDataAdapter
                  myAdapter.SelectCommand = New MySqlCommand(mSqlString, myConn)
            End Select
            Dim myDs As New DataSet
            ' No template is used here: the table columns come straight from the grouped query, so
            ' the report's fields must match Arcode, Arname, Araddr1, Araddr2 and Totalalls.
            myAdapter.Fill(myDs, "Quotationhead")
            Dim myTable1 As DataTable = myDs.Tables("Quotationhead")

            ' The preview-only empty check matches the other branches, and design mode opens even
            ' when no customer falls in the range.
            If mChkprintdata = "P" Then

               If myDs.Tables("Quotationhead").Rows.Count = 0 Then
                  Cursor.Current = Cursors.Default
                  MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  myConn.Close()
                  Exit Sub
               End If
            End If

            Dim mFilename As String = myReportPath & "\Rep_saleanalysistotalall.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(mFilename)
            myReport.Compile()

            myReport("ShowCondition") = Label9.Text & ": " & TxtBeginsale.Text & "  " & Label10.Text & ": " & TxtEndsale.Text
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = RadioButton12.Text
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
               myReport.Show()
            Else
               myReport.Design()
            End If
         End If

         ' Closes the connection on the normal path; Finally closes it again, and closing a
         ' connection that is already closed raises no error in ADO.NET.
         myConn.Close()

      Catch ex As Exception

         ' Any failure in any branch (bad year text, SQL error, missing .mrt file) ends the whole
         ' method with mErrorMsg followed by the exception text.
         MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

      Finally

         ' Runs on every exit path, including the early Exit Sub returns in preview mode, to
         ' restore the cursor and release the connection.
         Cursor.Current = Cursors.Default
         myConn.Close()
      End Try

   End Sub

   Private Function ParamMark(ByVal mIndex As Integer) As String
      ' With OleDb every marker is the same "?", so binding depends only on the order in which
      ' values are passed to OpenParamReader.
      If myDatabasetype = 0 Then Return "?"
      Return "@p" & CStr(mIndex)
   End Function

   ''' <summary>
   ''' Runs a parameterized query on the shared myConn and leaves the open reader in mySqldr. The
   ''' caller must read it and close it before sending the next command, as every use in PrintData
   ''' does.
   ''' </summary>
   Private Sub OpenParamReader(ByVal mSql As String, ByVal ParamArray mValues() As Object)
      ' CreateCommand on the connection returns a command of the same provider, so this helper
      ' needs no switch on myDatabasetype.
      Dim myParamCmd As IDbCommand = myConn.CreateCommand()
      myParamCmd.CommandType = CommandType.Text
      myParamCmd.CommandText = mSql
      ' The values are bound in the order given, and parameter N is named "@pN" to match
      ' ParamMark(N). For OleDb the name is ignored and only the position counts.
      For mIndex As Integer = 0 To mValues.Length - 1
         Dim myParam As IDbDataParameter = myParamCmd.CreateParameter()
         myParam.ParameterName = "@p" & CStr(mIndex)
         ' A Nothing argument is bound as an empty string, so a query on an unfilled code slot
         ' runs and simply finds no match.
         If mValues(mIndex) Is Nothing Then
            myParam.Value = String.Empty
         Else
            myParam.Value = mValues(mIndex)
         End If
         myParamCmd.Parameters.Add(myParam)
      Next
      ' The reader replaces the shared mySqldr field; a reader still open in that field would not
      ' be closed by this assignment.
      mySqldr = myParamCmd.ExecuteReader()
   End Sub
#End Region
End Class
