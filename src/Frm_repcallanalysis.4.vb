Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class Frm_repcallanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a preview of the report when mChkprintdata is "P", and opens the designer otherwise.
    ''' Each mode is refused silently when its permission flag (mCanprint or mCandesign) is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' The same mode string decides which permission flag is checked here and, at the end,
        ' whether Show or Design is called. Any value other than "P" counts as a design request,
        ' so both tests must see the same string. A refusal here leaves before the Try. No cursor
        ' change, connection or query has happened yet, so Finally has nothing to undo.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Provider classes are chosen by myDatabasetype: 0 is OleDb, 1 is SqlClient, 2 is MySQL. A
        ' value outside 0 to 2 leaves myConn and myCmd as they were before the call.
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
        ' The report object is built before any query but stays empty until a template is loaded,
        ' after all the data has been gathered. Every early exit below simply leaves it unused.
        Dim report As StiReport = New StiReport()
        ' Only the report blocks assign theDataSet. If no report option is checked, it stays
        ' Nothing. The row check after the blocks then raises an exception, which the Catch shows
        ' with mErrorMsg.
        Dim theDataSet As DataSet
        ' myBy is a String, although it holds the denominator. The numeric tests and divisions
        ' below depend on Visual Basic converting it to Double implicitly, so it must only ever
        ' hold a count or "0".
        Dim FileName, ShowData, myBy As String, i As Integer, j As Integer
        ' myTitle names the table that the row check looks up. myCondition becomes the report's
        ' ShowCondition text. myDocno1 has two uses: it is the found flag in the single-code
        ' reports and the looked-up description in the top-ten reports.
        Dim myTitle, myCondition As String, myDocno1 As String
        ' Every report block below replaces this template path with its own.
        FileName = myReportPath & "\Rep_argroup.mrt"
        ShowData = ""
        ' The Try starts before the first Open. A bad connection string or an unreachable server
        ' is therefore reported through the same Catch as a query error, and the cursor is reset
        ' in either case.
        Try
            ' The wait cursor covers the whole run, from opening the connection to showing the
            ' report or a message. Finally puts the default cursor back on every path that leaves
            ' the Try.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An ADO.NET connection's ConnectionString cannot be changed while the connection
                ' is open. A connection left open by an earlier call is closed first, so the
                ' method can run again on the same form.
                If .State = ConnectionState.Open Then .Close()
                ' The colon joins two statements on one line: first the string is set, then the
                ' connection is opened. myStrConn must suit the provider class chosen above,
                ' because each provider parses its own connection string format.
                .ConnectionString = myStrConn : .Open()
            End With

            ' Each report type is a separate If, not an ElseIf. If more than one were checked, the
            ' later block would overwrite theDataSet, FileName and myCondition. Each block reopens
            ' the connection from myStrConn.
            If RadioButton1.Checked = True Then
                ' Assigning 0 to the String myBy stores the text "0". The percentage tests later
                ' convert it back to 0.0.
                myBy = 0
                ' The day template is bound to a table named View_callcenter with the columns
                ' Dayss, Totalcount and Totalpercent. These match the aliases in the shape query
                ' below, so renaming one side breaks the binding.
                FileName = myReportPath & "\Rep_callanalysisbyday.mrt"
                ' Each block closes and reopens the connection even though it was opened just
                ' above. The block therefore starts its queries on an open connection with no
                ' reader still attached.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ' This query exists only to shape an empty table. Its aliases give the column
                ' names the report expects: Dayss, Totalcount and Totalpercent. Totalcount and
                ' Totalpercent take CallItem's data type, so a fractional percentage is stored
                ' only as precisely as that type allows. Any view row whose Docno is 'Blank' would
                ' also appear in the report.
                ShowData = " Select Days as Dayss,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                ' The adapter and its command are chosen by the same myDatabasetype switch as the
                ' connection, so they come from the same provider as myConn. A command class from
                ' one provider cannot run on another provider's connection.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                ' A new DataSet is made on every run, so no rows or tables from a previous report
                ' carry over into this one.
                theDataSet = New DataSet
                ' The table name must equal myTitle, because the row check after the blocks looks
                ' the table up by that name.
                myAdapter.Fill(theDataSet, "View_callcenter")
                ' theData refers to the table inside theDataSet. Every row added to it is part of
                ' what RegData later hands to the report.
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")
                Dim myRow As DataRow

                ' This first query gives the denominator: all calls whose Days value falls inside
                ' the chosen range, with no other filter.
                ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                ' SeekDate's output is appended straight after Between with no space between them,
                ' so it must begin with a character that separates it from the keyword. Between
                ' includes both end dates.
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' myCmd is the single command object created at the top of the method and reused
                ' for every query. Only its text and connection are set again each time.
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' Read is called before HasRows is tested. HasRows reports whether the result had
                ' any row at all. A Count without Group By always returns one row, so the else
                ' branch is reached only by the grouped queries.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' Item returns the count as an Object, and the assignment stores its text in
                    ' myBy. A range without calls gives "0", and the zero tests below then store
                    ' 0.0 instead of dividing.
                    myBy = mySqldr.Item("Docnos")
                Else
                    myBy = 0
                End If
                ' SqlClient and MySQL refuse a second reader on a connection while one is still
                ' open. Each reader is therefore closed before the next ExecuteReader on myConn.
                mySqldr.Close()

                ' Grouping by Days produces one row per distinct Days value that has calls. A date
                ' with no calls gets no row, unlike the year reports, which always list all twelve
                ' months.
                ShowData = "Select  Count(Docno) As Docnos ,Days From Callcenterhead "
                ' The range is built exactly as in the total query. The per-day counts therefore
                ' add up to myBy, unless data changes between the two queries.
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' Each grouped row, one per distinct Days value, becomes one table row. The query
                ' has no Order By, so the rows keep whatever order the database returns.
                Do While mySqldr.Read
                    myRow = theData.NewRow()
                    ' The Days value is copied as read, so the Dayss column keeps the type it took
                    ' from the view in the shape query.
                    myRow.Item("Dayss") = mySqldr.Item("Days")
                    myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                    ' Percentages here are of the whole range total from the query above. For
                    ' example, 12 calls on one day out of 48 in the range gives 12 * 100 / 48 =
                    ' 25. The zero test keeps a range without calls from dividing by zero.
                    If myBy <> 0.0 Then
                        myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                    Else
                        myRow.Item("Totalpercent") = 0.0
                    End If
                    theData.Rows.Add(myRow)
                Loop
                mySqldr.Close()
                ' Every block sets myTitle to the same name that was passed to Fill. The row check
                ' after the blocks depends on this match.
                myTitle = "View_callcenter"
                ' The condition line pairs the mDatebegin and mDateend labels with the dates as
                ' the controls display them, not as SeekDate formatted them for SQL.
                myCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " "
            End If
            If RadioButton2.Checked = True Then
                ' myYear and myMonth are local to this block. Each of the other year blocks
                ' declares its own pair.
                Dim myYear As String, myMonth As String
                myBy = 0
                ' A year above 2500 is taken as a Buddhist-era year and reduced by 543, so 2566
                ' becomes 2023. Any other value goes through CDbl, so both branches put a number,
                ' not raw text, into the SQL. Text that is not numeric throws on the comparison,
                ' and the Catch below reports it.
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    ' CDbl followed by CStr turns the typed text into a plain number string before
                    ' it goes into the SQL. For example, " 2023" becomes "2023".
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                ' The yearly template expects the Years, Totalcount and Totalpercent columns
                ' shaped by the query below.
                FileName = myReportPath & "\Rep_callanalysisbyyear.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ' Docno is aliased as Years, so that column takes Docno's type. It must accept
                ' month labels such as 03/2566, which are written into it later.
                ShowData = " Select Docno as Years,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        ' The same empty-table step as the day report, but its first column is
                        ' aliased Years.
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' A Count over the whole year always returns one row, so the zero test below is
                ' what detects an empty year.
                ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                ' Year(Days) is compared with the converted year, so a typed 2566 and a typed 2023
                ' select the same rows.
                ShowData = ShowData & " Where Year(Days) =" & myYear & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                Else
                    myBy = 0
                End If
                ' An empty year stops here. The Exit Sub inside Try still runs Finally, so the
                ' cursor is restored and the connection is closed.
                If myBy = 0.0 Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                mySqldr.Close()

                ' Each month is counted with its own query that has no Group By. Count then always
                ' returns one row, so the report always has twelve rows, with 0 for a month
                ' without calls.
                For i = 1 To 12
                    ' Months below 10 get a leading zero for the label. For example, i = 3 gives
                    ' "03" and i = 11 gives "11".
                    If i < 10 Then
                        myMonth = "0" & CStr(i)
                    Else
                        myMonth = CStr(i)
                    End If

                    ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                    ' The SQL filter uses the plain month number i. The zero-padded myMonth is
                    ' only for the label.
                    ShowData = ShowData & " And Month(Days) =" & i & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Dim myRow As DataRow
                        myRow = theData.NewRow()
                        ' The label uses the year as typed, which may be Buddhist era, not the
                        ' converted myYear. For example, March of 2566 shows as 03/2566.
                        myRow.Item("Years") = myMonth & "/" & TxtYears.Text
                        ' Totalcount holds the month's count. With 30 calls in March out of 120
                        ' for the year, Totalpercent is 30 * 100 / 120 = 25.
                        myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                        If myBy <> 0.0 Then
                            myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                        Else
                            myRow.Item("Totalpercent") = 0.0
                        End If
                        theData.Rows.Add(myRow)
                    End If
                    mySqldr.Close()
                Next
                myTitle = "View_callcenter"
                ' The condition shows the year exactly as typed, which matches the month labels in
                ' the rows.
                myCondition = mYearmsg & " : " & TxtYears.Text & " "
            End If
            If RadioButton3.Checked = True Then
                ' The Me. prefix is required. The local String ShowData shadows the form member of
                ' the same name, and without Me. the call would not reach that member.
                ' LabelDes.Text is cleared for an empty code and later goes into the condition
                ' line.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                ' myBy and myDocno1 are reset at the start of the block, so the found test below
                ' sees only this block's own result.
                myBy = 0
                myDocno1 = ""
                ' The sector template uses the same Dayss, Totalcount and Totalpercent shape as
                ' the day report.
                FileName = myReportPath & "\Rep_callanalysisbysector.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Days as Dayss,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' This is the denominator for the day-by-day sector rows: all of the sector's
                ' calls in the range.
                ShowData = "Select  Count(Docno) As Docnos,Arsectorcode  From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' SqlCode doubles each single quote, and on MySQL each backslash too, so the typed
                ' code stays inside the quoted literal.
                ShowData = ShowData & " And Arsectorcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Arsectorcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    ' The code read back from the grouped row marks the sector as found. Its text
                    ' is not used anywhere else.
                    myDocno1 = mySqldr.Item("Arsectorcode")
                Else
                    myBy = 0
                End If
                mySqldr.Close()
                ' myDocno1 acts as the found flag, not myBy. A grouped query that matches nothing
                ' returns no row and leaves it "". An empty TxtCode1 also ends here, because the
                ' code read back is "" even when rows match.
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' This query returns one row per day that has calls for this sector, over the same
                ' range as the total above. Each row's share is taken from that total.
                ShowData = "Select  Count(Docno) As Docnos ,Days From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " And Arsectorcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read
                    Dim myRow As DataRow
                    myRow = theData.NewRow()
                    myRow.Item("Dayss") = mySqldr.Item("Days")
                    myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                    If myBy <> 0.0 Then
                        myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                    Else
                        myRow.Item("Totalpercent") = 0.0
                    End If
                    theData.Rows.Add(myRow)
                Loop
                mySqldr.Close()
                myTitle = "View_callcenter"
                ' The condition adds the mSector label, the typed code and LabelDes.Text.
                ' LabelDes.Text was cleared at the start of the block when no code was typed;
                ' otherwise it is whatever the ShowData call left in it.
                myCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mSector & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If


            ' Same as the sector range report, but over one year split into twelve months. Each
            ' month's percentage is of the sector's yearly total, so the twelve shares add up to
            ' 100 when nothing changes between the queries.
            If RadioButton4.Checked = True Then
                Dim myYear As String, myMonth As String
                ' This is the same code step as in the sector range report. An empty code clears
                ' LabelDes.Text, and any other code is passed to the form's ShowData member.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                myBy = 0
                myDocno1 = ""
                ' The same Buddhist-era rule as the yearly call report applies here: a year above
                ' 2500 is reduced by 543.
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                ' The sector-per-year template is bound to the Years shape used by the other
                ' monthly reports.
                FileName = myReportPath & "\Rep_callanalysisbysectoryear.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Docno as Years,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' Grouped by code, so an unknown sector for the year returns no row and leads to
                ' the not-found message.
                ShowData = "Select  Count(Docno) As Docnos,Arsectorcode  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ' The yearly total is limited to the typed sector. myBy is therefore that sector's
                ' calls for the year, not all calls.
                ShowData = ShowData & " And Arsectorcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Arsectorcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    myDocno1 = mySqldr.Item("Arsectorcode")
                Else
                    myBy = 0
                End If
                mySqldr.Close()
                ' The found test relies on myDocno1, as in the sector range report. An unknown
                ' code or a year without calls for it stops here.
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                For i = 1 To 12
                    If i < 10 Then
                        myMonth = "0" & CStr(i)
                    Else
                        myMonth = CStr(i)
                    End If
                    ' Each month's query combines year, month and sector. The twelve counts
                    ' therefore split the sector's yearly total, and a month without calls gets a
                    ' row with 0.
                    ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                    ShowData = ShowData & " And Month(Days) =" & i & " "
                    ShowData = ShowData & " And Arsectorcode='" & SqlCode(TxtCode1.Text) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Dim myRow As DataRow
                        myRow = theData.NewRow()
                        ' The label follows the same MM/typed-year form as the yearly call report.
                        myRow.Item("Years") = myMonth & "/" & TxtYears.Text
                        myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                        If myBy <> 0.0 Then
                            myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                        Else
                            myRow.Item("Totalpercent") = 0.0
                        End If
                        theData.Rows.Add(myRow)
                    End If
                    mySqldr.Close()
                Next
                myTitle = "View_callcenter"
                ' The condition adds the sector label, the code and LabelDes.Text to the typed
                ' year.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mSector & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            ' Ranks all sectors for the year and keeps the top ten. Shares are of the top-ten sum,
            ' as noted where myBy is accumulated.
            If RadioButton5.Checked = True Then
                Dim myYear As String
                myBy = 0
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                ' The top-ten sector template expects the code, description, count and percentage
                ' columns shaped below.
                FileName = myReportPath & "\Rep_callanalysisbyallsector.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ' The shape has four columns. Arsectorcodes and Arsectordess take their types from
                ' the view's sector columns.
                ShowData = " Select Arsectorcode as Arsectorcodes,Arsectordes as Arsectordess,CallItem As Totalcount ,"
                ShowData = ShowData & " CallItem As Totalpercent  From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' The ranking counts calls for the typed year per sector group, with the largest
                ' group first because of Order by Docnos DESC.
                ShowData = "Select  Count(Docno) As Docnos,Arsectorcode,Arsectordes  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ' Grouping by code and description together means a code stored with two
                ' descriptions forms two ranked groups. The recount below is by code alone.
                ShowData = ShowData & " Group By  Arsectorcode,Arsectordes Order by Docnos DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                ' Only the first ten rows of the descending ranking are kept. j still advances
                ' past a row with a blank code, so that rank slot stays Nothing and is skipped
                ' later. The report can therefore hold fewer than ten rows even when more codes
                ' exist.
                Dim myDocnos(100) As String
                ' i counts every ranked row read, and j is the next slot in myDocnos. Both start
                ' at 0 for this ranking.
                i = 0
                j = 0
                Do While mySqldr.Read
                    i = i + 1
                    ' Rows after the tenth are still read, so the loop drains the reader to its
                    ' end before it is closed. Those rows change neither myBy nor any slot.
                    If i <= 10 Then
                        If mySqldr.Item("Arsectorcode") <> "" Then
                            ' myBy becomes the sum of the top ten counts only, so each
                            ' Totalpercent is a share of the top ten and not of the whole year.
                            ' For example, if the top ten total 200 calls and one sector has 50,
                            ' it shows 25 percent even when the year logged 500 calls.
                            myBy = myBy + mySqldr.Item("Docnos")
                            ' A slot is written only while i is at most 10. j therefore ends at 10
                            ' or less, and only indexes 0 to 9 of the 101-element array are ever
                            ' filled.
                            myDocnos(j) = mySqldr.Item("Arsectorcode")
                        End If
                        j = j + 1
                    End If
                Loop
                mySqldr.Close()

                ' The description lookup runs for all ten slots, including empty ones, before the
                ' myChar test. A code with no entry in Arsectorcode is listed with an empty
                ' description.
                For j = 0 To 9
                    Dim myChar As String
                    ' For an unused slot, myChar is Nothing. The description query below still
                    ' runs with it before the skip test.
                    myChar = myDocnos(j)
                    ' The description comes from the Arsectorcode table by code. The Arsectordes
                    ' value in the ranking query is not what the report shows.
                    ShowData = "Select *  From Arsectorcode "
                    ShowData = ShowData & " Where Arsectorcode='" & SqlCode(myChar) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Only the first matching row's Arsectordes is read. Any later rows for
                        ' the same code are ignored.
                        myDocno1 = mySqldr.Item("Arsectordes")
                    Else
                        myDocno1 = ""
                    End If
                    mySqldr.Close()

                    ' An empty slot is either a blank code skipped in the ranking or a rank below
                    ' the number of groups returned. A Nothing slot compares equal to "" here, so
                    ' both cases are skipped.
                    If myChar <> "" Then
                        ' The recount filters on year and code only. If one code was ranked under
                        ' two descriptions, its full yearly count appears in each of its rows.
                        ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                        ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                        ShowData = ShowData & " And Arsectorcode='" & SqlCode(myChar) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = ShowData
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' This recount repeats the ranking's count for the same code and year,
                            ' so Totalcount matches it unless data changes between the two
                            ' queries. The > 0 test keeps zero rows out.
                            If mySqldr.Item("Docnos") > 0 Then
                                Dim myRow As DataRow
                                myRow = theData.NewRow()
                                ' Each report row pairs the slot's code with the description
                                ' looked up earlier in the same loop pass. The lookup must stay
                                ' ahead of the recount within one pass.
                                myRow.Item("Arsectorcodes") = myChar
                                myRow.Item("Arsectordess") = myDocno1
                                myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                                If myBy <> 0.0 Then
                                    myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                                Else
                                    myRow.Item("Totalpercent") = 0.0
                                End If
                                theData.Rows.Add(myRow)
                            End If

                        End If
                        mySqldr.Close()
                    End If
                Next
                myTitle = "View_callcenter"
                ' The condition for the ranking reports is the typed year followed by mRank. It
                ' has no code or date range.
                myCondition = mYearmsg & " : " & TxtYears.Text & "  " & mRank
            End If
            ' Same pattern as the sector range report, filtered on Mediacode. The percentages are
            ' of that media's total for the range.
            If RadioButton6.Checked = True Then
                ' This is the same code step as the sector range report. LabelDes.Text ends up in
                ' the media condition line below.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                myBy = 0
                myDocno1 = ""
                ' The media template shares the Dayss, Totalcount and Totalpercent shape of the
                ' day report.
                FileName = myReportPath & "\Rep_callanalysisbymedia.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Days as Dayss,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' This grouped total for one media code over the range is the denominator. Its
                ' single row, when present, also supplies the found flag.
                ShowData = "Select  Count(Docno) As Docnos,Mediacode  From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " And  Mediacode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Mediacode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    ' The media code read back becomes the found flag. A range with no calls for
                    ' the code returns no row and leaves it "".
                    myDocno1 = mySqldr.Item("Mediacode")
                Else
                    myBy = 0
                End If
                mySqldr.Close()
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' This query returns one row per day with calls for this media code, over the same
                ' range as its total.
                ShowData = "Select  Count(Docno) As Docnos ,Days From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " And Mediacode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read
                    Dim myRow As DataRow
                    myRow = theData.NewRow()
                    myRow.Item("Dayss") = mySqldr.Item("Days")
                    myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                    If myBy <> 0.0 Then
                        myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                    Else
                        myRow.Item("Totalpercent") = 0.0
                    End If
                    theData.Rows.Add(myRow)
                Loop
                mySqldr.Close()
                myTitle = "View_callcenter"
                ' The condition adds the mMedia label, the code and LabelDes.Text to the date
                ' range.
                myCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mMedia & " :" & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If

            ' Twelve monthly rows for one media code. Shares are of that code's yearly total.
            If RadioButton7.Checked = True Then
                Dim myYear As String, myMonth As String
                ' This is the same code step as the other single-code reports.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                myBy = 0
                myDocno1 = ""
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                ' The media-per-year template is bound to the Years shape.
                FileName = myReportPath & "\Rep_callanalysisbymediayear.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Docno as Years,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' The yearly total is limited to the media code. A code without calls in that year
                ' returns no row and triggers the not-found message.
                ShowData = "Select  Count(Docno) As Docnos,Mediacode  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ShowData = ShowData & " And Mediacode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Mediacode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    myDocno1 = mySqldr.Item("Mediacode")
                Else
                    myBy = 0
                End If

                mySqldr.Close()
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Twelve monthly queries follow, each counting one month of the media code's year.
                ' Every month therefore gets a row, even a month with no calls.
                For i = 1 To 12
                    If i < 10 Then
                        myMonth = "0" & CStr(i)
                    Else
                        myMonth = CStr(i)
                    End If

                    ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                    ShowData = ShowData & " And Month(Days) =" & i & " "
                    ShowData = ShowData & " And Mediacode='" & SqlCode(TxtCode1.Text) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Dim myRow As DataRow
                        myRow = theData.NewRow()
                        ' The label is built from the same MM/typed-year text as in the other
                        ' monthly reports.
                        myRow.Item("Years") = myMonth & "/" & TxtYears.Text
                        myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                        If myBy <> 0.0 Then
                            myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                        Else
                            myRow.Item("Totalpercent") = 0.0
                        End If
                        theData.Rows.Add(myRow)
                    End If
                    mySqldr.Close()
                Next
                myTitle = "View_callcenter"
                ' The condition shows the typed year, the media label, the code and LabelDes.Text.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mMedia & "  :" & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            ' Top ten media codes for the year. The description comes from the Mediacode table
            ' because the ranking query selects only the code.
            If RadioButton8.Checked = True Then
                Dim myYear As String
                myBy = 0
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                FileName = myReportPath & "\Rep_callanalysisbyallmedia.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ' The media ranking shape has four columns: Mediacodes, Mediadess, Totalcount and
                ' Totalpercent.
                ShowData = " Select Mediacode as Mediacodes,Mediades as Mediadess,CallItem As Totalcount ,"
                ShowData = ShowData & " CallItem As Totalpercent  From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ShowData = "Select  Count(Docno) As Docnos,Mediacode  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ' Unlike the sector ranking, this groups by code alone, so each media code takes
                ' at most one of the ten places.
                ShowData = ShowData & " Group By  Mediacode Order by Docnos DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                ' The slots work as in the sector ranking. At most the first ten entries are
                ' filled, one per ranked row.
                Dim myDocnos(100) As String
                i = 0
                j = 0
                Do While mySqldr.Read
                    i = i + 1
                    If i <= 10 Then
                        ' A blank media code uses up a rank place but adds nothing to myBy and
                        ' leaves its slot empty.
                        If mySqldr.Item("Mediacode") <> "" Then
                            myBy = myBy + mySqldr.Item("Docnos")
                            myDocnos(j) = mySqldr.Item("Mediacode")
                        End If
                        j = j + 1
                    End If
                Loop
                mySqldr.Close()

                ' Each slot goes through the same two steps as the sector ranking: first the
                ' description lookup, then the recount for the year.
                For j = 0 To 9
                    Dim myChar As String
                    myChar = myDocnos(j)
                    ' The description is read from the Mediacode table by code, because the
                    ' ranking query carries no description.
                    ShowData = "Select *  From Mediacode "
                    ShowData = ShowData & " Where Mediacode='" & SqlCode(myChar) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' myDocno1 takes the description for the current slot. A code not found in
                        ' Mediacode gets "".
                        myDocno1 = mySqldr.Item("Mediades")
                    Else
                        myDocno1 = ""
                    End If
                    mySqldr.Close()

                    If myChar <> "" Then
                        ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                        ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                        ShowData = ShowData & " And Mediacode='" & SqlCode(myChar) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = ShowData
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Only a code with a positive recount becomes a report row.
                            If mySqldr.Item("Docnos") > 0 Then
                                Dim myRow As DataRow
                                myRow = theData.NewRow()
                                myRow.Item("Mediacodes") = myChar
                                myRow.Item("Mediadess") = myDocno1
                                myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                                If myBy <> 0.0 Then
                                    myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                                Else
                                    myRow.Item("Totalpercent") = 0.0
                                End If
                                theData.Rows.Add(myRow)
                            End If

                        End If
                        mySqldr.Close()
                    End If
                Next
                myTitle = "View_callcenter"
                ' The ranking condition shows the typed year and mRank.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mRank
            End If
            ' Top ten provinces for the year. Arprovince is shown as stored, and there is no
            ' description lookup.
            If RadioButton9.Checked = True Then
                Dim myYear As String
                myBy = 0
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                FileName = myReportPath & "\Rep_callanalysisbyprovince.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ' The province shape has three columns and no description column, so the province
                ' value itself is the row's label.
                ShowData = " Select  Arprovince as Arprovinces,CallItem As Totalcount ,"
                ShowData = ShowData & " CallItem As Totalpercent  From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' Provinces are ranked by their call count for the year, largest first.
                ShowData = "Select  Count(Docno) As Docnos,Arprovince  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ShowData = ShowData & " Group By  Arprovince Order by Docnos DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                ' These slots hold province values rather than codes that are looked up later.
                Dim myDocnos(100) As String
                i = 0
                j = 0
                Do While mySqldr.Read
                    i = i + 1
                    If i <= 10 Then
                        ' A blank province uses up a rank place without adding to myBy, so the
                        ' province shares can total less than 100.
                        If mySqldr.Item("Arprovince") <> "" Then
                            myBy = myBy + mySqldr.Item("Docnos")
                            myDocnos(j) = mySqldr.Item("Arprovince")
                        End If
                        j = j + 1
                    End If
                Loop
                mySqldr.Close()

                ' The code stored in each slot is itself the province value that is reported.
                For j = 0 To 9
                    Dim myChar As String
                    myChar = myDocnos(j)
                    ' Unlike the sector, media, problem and contact rankings, this one tests the
                    ' slot first. No query runs for an empty slot, because there is no description
                    ' lookup.
                    If myChar <> "" Then
                        ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                        ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                        ShowData = ShowData & " And Arprovince='" & SqlCode(myChar) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = ShowData
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Only a province with a positive recount for the year is added to the
                            ' report.
                            If mySqldr.Item("Docnos") > 0 Then
                                Dim myRow As DataRow
                                myRow = theData.NewRow()
                                ' The province text is written exactly as it was read in the
                                ' ranking.
                                myRow.Item("Arprovinces") = myChar
                                myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                                If myBy <> 0.0 Then
                                    myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                                Else
                                    myRow.Item("Totalpercent") = 0.0
                                End If
                                theData.Rows.Add(myRow)
                            End If
                        End If
                        mySqldr.Close()
                    End If
                Next
                myTitle = "View_callcenter"
                ' The province condition shows the typed year and mRank, like the other rankings.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mRank
            End If
            ' Same pattern as the sector range report, filtered on Problemcode.
            If RadioButton10.Checked = True Then
                ' This is the same code step as the sector range report. LabelDes.Text feeds the
                ' mProblem condition line.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                myBy = 0
                myDocno1 = ""
                ' The problem template uses the day-report shape.
                FileName = myReportPath & "\Rep_callanalysisbyproblem.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Days as Dayss,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' This grouped total for one problem code over the range is the denominator and
                ' the found flag.
                ShowData = "Select  Count(Docno) As Docnos,Problemcode  From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " And  Problemcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Problemcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    ' The problem code read back becomes the found flag. If nothing matched, it
                    ' stays "".
                    myDocno1 = mySqldr.Item("Problemcode")
                Else
                    myBy = 0
                End If
                mySqldr.Close()
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' This query returns one row per day with calls for this problem code, over the
                ' same range as its total.
                ShowData = "Select  Count(Docno) As Docnos ,Days From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " And Problemcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read
                    Dim myRow As DataRow
                    myRow = theData.NewRow()
                    myRow.Item("Dayss") = mySqldr.Item("Days")
                    myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                    If myBy <> 0.0 Then
                        myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                    Else
                        myRow.Item("Totalpercent") = 0.0
                    End If
                    theData.Rows.Add(myRow)
                Loop
                mySqldr.Close()
                myTitle = "View_callcenter"
                ' The condition adds mProblem, the code and LabelDes.Text to the range.
                myCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mProblem & " :" & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If

            ' Twelve monthly rows for one problem code. Shares are of that code's yearly total.
            If RadioButton11.Checked = True Then
                Dim myYear As String, myMonth As String
                ' This is the same code step as the other single-code reports.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                myBy = 0
                myDocno1 = ""
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                ' The problem-per-year template is bound to the Years shape.
                FileName = myReportPath & "\Rep_callanalysisbyproblemyear.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Docno as Years,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' The problem code's total for the year is both the denominator and, through the
                ' code read back, the found flag.
                ShowData = "Select  Count(Docno) As Docnos,Problemcode  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & " "
                ShowData = ShowData & " And Problemcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Problemcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    myDocno1 = mySqldr.Item("Problemcode")
                Else
                    myBy = 0
                End If

                mySqldr.Close()
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                For i = 1 To 12
                    If i < 10 Then
                        myMonth = "0" & CStr(i)
                    Else
                        myMonth = CStr(i)
                    End If

                    ' Each month combines year, month and problem code, so the twelve rows split
                    ' that code's yearly total.
                    ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                    ShowData = ShowData & " And Month(Days) =" & i & " "
                    ShowData = ShowData & " And Problemcode='" & SqlCode(TxtCode1.Text) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Dim myRow As DataRow
                        myRow = theData.NewRow()
                        ' The label is built as MM/typed-year, as in the other monthly reports.
                        myRow.Item("Years") = myMonth & "/" & TxtYears.Text
                        myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                        If myBy <> 0.0 Then
                            myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                        Else
                            myRow.Item("Totalpercent") = 0.0
                        End If
                        theData.Rows.Add(myRow)
                    End If
                    mySqldr.Close()
                Next
                myTitle = "View_callcenter"
                ' The condition shows the typed year, mProblem, the code and LabelDes.Text.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mProblem & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            ' Top ten problem codes for the year. Descriptions are looked up one code at a time in
            ' Problemcode.
            If RadioButton12.Checked = True Then
                Dim myYear As String
                myBy = 0
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                FileName = myReportPath & "\Rep_callanalysisbyallproblem.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ' The problem ranking shape has four columns: Problemcodes, Problemdess,
                ' Totalcount and Totalpercent.
                ShowData = " Select Problemcode as Problemcodes,Problemdes as Problemdess,CallItem As Totalcount ,"
                ShowData = ShowData & " CallItem As Totalpercent  From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' Problem codes are ranked by their call count for the typed year, grouped by code
                ' alone.
                ShowData = "Select  Count(Docno) As Docnos,Problemcode  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ShowData = ShowData & " Group By  Problemcode Order by Docnos DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                ' At most ten slots are filled, in ranking order.
                Dim myDocnos(100) As String
                i = 0
                j = 0
                Do While mySqldr.Read
                    i = i + 1
                    If i <= 10 Then
                        ' A blank problem code keeps its place among the ten without adding to
                        ' myBy.
                        If mySqldr.Item("Problemcode") <> "" Then
                            myBy = myBy + mySqldr.Item("Docnos")
                            myDocnos(j) = mySqldr.Item("Problemcode")
                        End If
                        j = j + 1
                    End If
                Loop
                mySqldr.Close()

                ' Each of the ten slots gets a description lookup and then, when it holds a code,
                ' a recount.
                For j = 0 To 9
                    Dim myChar As String
                    myChar = myDocnos(j)
                    ' The description is read from the Problemcode table for the slot's code.
                    ShowData = "Select *  From Problemcode "
                    ShowData = ShowData & " Where Problemcode='" & SqlCode(myChar) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' myDocno1 takes the description. A code missing from Problemcode gets "".
                        myDocno1 = mySqldr.Item("Problemdes")
                    Else
                        myDocno1 = ""
                    End If
                    mySqldr.Close()

                    ' Empty slots are skipped here after their lookup has already run.
                    If myChar <> "" Then
                        ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                        ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                        ShowData = ShowData & " And Problemcode='" & SqlCode(myChar) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = ShowData
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Only a code with a positive recount becomes a report row.
                            If mySqldr.Item("Docnos") > 0 Then
                                Dim myRow As DataRow
                                myRow = theData.NewRow()
                                myRow.Item("Problemcodes") = myChar
                                myRow.Item("Problemdess") = myDocno1
                                myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                                If myBy <> 0.0 Then
                                    myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                                Else
                                    myRow.Item("Totalpercent") = 0.0
                                End If
                                theData.Rows.Add(myRow)
                            End If

                        End If
                        mySqldr.Close()
                    End If
                Next
                myTitle = "View_callcenter"
                ' The ranking condition shows the typed year and mRank.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mRank
            End If
            ' Same pattern as the sector range report, filtered on Contactcode.
            If RadioButton13.Checked = True Then
                ' This is the same code step as the sector range report. LabelDes.Text feeds the
                ' mSubject condition line.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                myBy = 0
                myDocno1 = ""
                ' The contact template uses the day-report shape.
                FileName = myReportPath & "\Rep_callanalysisbycontact.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Days as Dayss,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' This grouped total for one contact code over the range is the denominator and
                ' the found flag.
                ShowData = "Select  Count(Docno) As Docnos,Contactcode  From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " And  Contactcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Contactcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    ' The contact code read back becomes the found flag. If nothing matched, it
                    ' stays "".
                    myDocno1 = mySqldr.Item("Contactcode")
                Else
                    myBy = 0
                End If
                mySqldr.Close()
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' This query returns one row per day with calls for this contact code, over the
                ' same range as its total.
                ShowData = "Select  Count(Docno) As Docnos ,Days From Callcenterhead "
                ShowData = ShowData & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ShowData = ShowData & " And Contactcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read
                    Dim myRow As DataRow
                    myRow = theData.NewRow()
                    myRow.Item("Dayss") = mySqldr.Item("Days")
                    myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                    If myBy <> 0.0 Then
                        myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                    Else
                        myRow.Item("Totalpercent") = 0.0
                    End If
                    theData.Rows.Add(myRow)
                Loop
                mySqldr.Close()
                myTitle = "View_callcenter"
                ' The condition adds mSubject, the code and LabelDes.Text to the range.
                myCondition = mDatebegin & " : " & Txtdaybegin.Text & " " & mDateend & " : " & Txtdayend.Text & " " & mSubject & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If

            ' Twelve monthly rows for one contact subject code. Shares are of that code's yearly
            ' total.
            If RadioButton14.Checked = True Then
                Dim myYear As String, myMonth As String
                ' This is the same code step as the other single-code reports.
                If TxtCode1.Text = "" Then LabelDes.Text = "" Else Me.ShowData(TxtCode1.Text)
                myBy = 0
                myDocno1 = ""
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                ' The contact-per-year template is bound to the Years shape.
                FileName = myReportPath & "\Rep_callanalysisbycontactyear.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ShowData = " Select Docno as Years,CallItem As Totalcount ,CallItem As Totalpercent "
                ShowData = ShowData & " From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' The contact code's total for the year is the denominator. A year without calls
                ' for it returns no row.
                ShowData = "Select  Count(Docno) As Docnos,Contactcode  From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ShowData = ShowData & " And Contactcode='" & SqlCode(TxtCode1.Text) & "' "
                ShowData = ShowData & " Group by Contactcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myBy = mySqldr.Item("Docnos")
                    myDocno1 = mySqldr.Item("Contactcode")
                Else
                    myBy = 0
                End If

                mySqldr.Close()
                If myDocno1 = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Twelve monthly queries give twelve rows, including months without calls.
                For i = 1 To 12
                    If i < 10 Then
                        myMonth = "0" & CStr(i)
                    Else
                        myMonth = CStr(i)
                    End If

                    ' Each month combines year, month and contact code, so the rows split that
                    ' code's yearly total.
                    ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                    ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                    ShowData = ShowData & " And Month(Days) =" & i & " "
                    ShowData = ShowData & " And Contactcode='" & SqlCode(TxtCode1.Text) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Dim myRow As DataRow
                        myRow = theData.NewRow()
                        ' The label is built as MM/typed-year, as in the other monthly reports.
                        myRow.Item("Years") = myMonth & "/" & TxtYears.Text
                        myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                        If myBy <> 0.0 Then
                            myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                        Else
                            myRow.Item("Totalpercent") = 0.0
                        End If
                        theData.Rows.Add(myRow)
                    End If
                    mySqldr.Close()
                Next
                myTitle = "View_callcenter"
                ' The condition shows the typed year, mSubject, the code and LabelDes.Text.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mSubject & " : " & TxtCode1.Text & "-" & LabelDes.Text & ""
            End If
            ' Top ten contact subject codes for the year. Descriptions are looked up in
            ' Contactcode.
            If RadioButton15.Checked = True Then
                Dim myYear As String
                myBy = 0
                If TxtYears.Text > 2500 Then
                    myYear = TxtYears.Text - 543
                Else
                    myYear = CStr(CDbl(TxtYears.Text))
                End If
                ' The contact ranking template expects code, description, count and percentage
                ' columns.
                FileName = myReportPath & "\Rep_callanalysisbyallcontact.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn : .Open()
                End With

                ' The shape has four columns: Contactcodes, Contactdess, Totalcount and
                ' Totalpercent.
                ShowData = " Select Contactcode as Contactcodes,Contactdes as Contactdess,CallItem As Totalcount ,"
                ShowData = ShowData & " CallItem As Totalpercent  From View_callcenter  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(ShowData, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(ShowData, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(ShowData, myConn)
                End Select
                theDataSet = New DataSet
                myAdapter.Fill(theDataSet, "View_callcenter")
                Dim theData As DataTable = theDataSet.Tables("View_callcenter")

                ' Contact codes are ranked by their call count for the year, grouped by code
                ' alone.
                ShowData = "Select  Count(Docno) As Docnos,Contactcode From Callcenterhead "
                ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                ShowData = ShowData & " Group By  Contactcode Order by Docnos DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ShowData
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                ' At most ten slots are filled, in ranking order.
                Dim myDocnos(100) As String
                i = 0
                j = 0
                Do While mySqldr.Read
                    i = i + 1
                    If i <= 10 Then
                        ' A blank contact code uses up a rank place without adding to myBy.
                        If mySqldr.Item("Contactcode") <> "" Then
                            myBy = myBy + mySqldr.Item("Docnos")
                            myDocnos(j) = mySqldr.Item("Contactcode")
                        End If
                        j = j + 1
                    End If
                Loop
                mySqldr.Close()

                ' Each slot gets a description lookup and then, when it holds a code, a recount
                ' for the year.
                For j = 0 To 9
                    Dim myChar As String
                    myChar = myDocnos(j)
                    ' The description is read from the Contactcode table for the slot's code.
                    ShowData = "Select *  From Contactcode "
                    ShowData = ShowData & " Where Contactcode='" & SqlCode(myChar) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = ShowData
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' myDocno1 takes the description. A code missing from Contactcode gets "".
                        myDocno1 = mySqldr.Item("Contactdes")
                    Else
                        myDocno1 = ""
                    End If
                    mySqldr.Close()

                    ' Empty slots are skipped here after their lookup has already run.
                    If myChar <> "" Then
                        ShowData = "Select  Count(Docno) As Docnos  From Callcenterhead "
                        ShowData = ShowData & " Where Year(Days) =" & myYear & "  "
                        ShowData = ShowData & " And Contactcode='" & SqlCode(myChar) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = ShowData
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Only a code with a positive recount becomes a report row.
                            If mySqldr.Item("Docnos") > 0 Then
                                Dim myRow As DataRow
                                myRow = theData.NewRow()
                                myRow.Item("Contactcodes") = myChar
                                myRow.Item("Contactdess") = myDocno1
                                myRow.Item("Totalcount") = mySqldr.Item("Docnos")
                                If myBy <> 0.0 Then
                                    myRow.Item("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myBy
                                Else
                                    myRow.Item("Totalpercent") = 0.0
                                End If
                                theData.Rows.Add(myRow)
                            End If

                        End If
                        mySqldr.Close()
                    End If
                Next
                myTitle = "View_callcenter"
                ' The ranking condition shows the typed year and mRank.
                myCondition = mYearmsg & " : " & TxtYears.Text & " " & mRank
            End If

            ' This is reached with an empty table when a range had no matching days or no ranked
            ' code had calls. The year reports with a found total always fill twelve rows.
            If theDataSet.Tables(myTitle).Rows.Count = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The connection is closed here, and Finally closes it again, because Finally runs
                ' even after this Exit Sub.
                myConn.Close()
                Exit Sub
            End If

            report.ScriptLanguage = StiReportLanguageType.VB
            ' A missing template file raises an exception, which the Catch below reports.
            report.Load(FileName)

            ' The report is compiled before the indexer assignments, so the values land on the
            ' compiled instance. The keys must match variable names defined in the template.
            report.Compile()
            ' myCompanyName and myUserName are the same for every report type. Only ShowCondition
            ' changes with the chosen report.
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report("ShowCondition") = myCondition

            ' RegData registers each table of the DataSet under its table name.
            report.RegData(theDataSet)
            ' This is the same mode test as at the top, so a preview here has already passed the
            ' mCanprint check.
            If mChkprintdata = "P" Then
                ' Show opens a preview window of the compiled report with the registered data.
                report.Show()
            Else
                ' Design opens the report designer on the same template, with the same data
                ' registered.
                report.Design()
            End If
        Catch ex As Exception
            ' Any failure above lands here, including a non-numeric year and a database error.
            ' Finally still runs afterwards.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs after every exit path, including the Exit Sub calls, so the wait cursor is
            ' always reset.
            Cursor.Current = Cursors.Default
            ' This closes the connection after a preview or designer call returns, after a
            ' not-found exit and after an error.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes a code fit inside a single-quoted SQL literal. For MySQL (type 2), backslashes are
    ''' doubled first because MySQL reads a backslash as an escape inside strings. For example,
    ''' O'Neil\x becomes O''Neil\\x on MySQL and O''Neil\x on the other providers.
    ''' </summary>
    Private Function SqlCode(ByVal myCode As String) As String
        ' The MySQL test reads myDatabasetype at call time, so it follows the provider chosen in
        ' PrintData. For example, a\b becomes a\\b on MySQL.
        If myDatabasetype = 2 Then myCode = Replace(myCode, "\", "\\")
        ' Each single quote is doubled, so A'B becomes A''B, which the database reads back as A'B
        ' inside the quoted literal.
        Return Replace(myCode, "'", "''")
    End Function

End Class
