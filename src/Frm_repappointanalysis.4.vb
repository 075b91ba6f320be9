' Builds and shows one of nine appointment-analysis reports, picked by whichever of RadioButton1
' to RadioButton9 is checked, in either preview or designer mode. PrintData opens the shared
' connection for the configured database kind. It fills an empty template table from
' View_arappoint to get the report's column layout, then appends rows computed from COUNT queries
' on Arappointhead. The rows give counts per day over a date range, per month of a year, or for
' the ten largest sector, province or appoint codes of a year, each with its share as a
' percentage. The finished DataSet and some header variables are handed to a Stimulsoft report
' file from myReportPath. Connection, adapter, command and reader are shared members that each
' step reassigns, so each reader is closed before the next ExecuteReader on the same connection.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports System.Data.OleDb
Partial Public Class Frm_repappointanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mChkprintdata "P" means show the report in the viewer; any other value opens the report
    ''' designer instead. The same choice also picks which permission flag is checked before any
    ''' database work is done.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        Dim myDs As DataSet
        ' myChk is declared As String but holds a document count. With late-bound conversion the
        ' comparisons with 0 and the divisions below turn it back into a number, so "20" gives 5 *
        ' 100 / 20 = 25.
        Dim myChk, myMonth, mySectoricode, mySectorname, myDecription As String

        ' Permission gate: a print request stops silently when mCanprint is "N", and a design
        ' request stops when mCandesign is "N". No connection has been opened yet, so nothing
        ' needs cleanup on these exits.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Picks the provider object for myConn from myDatabasetype: 0 is OLE DB, 1 is SQL Server,
        ' 2 is MySQL. The same numbers pick the matching adapter and command classes in every
        ' report branch below.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim MyRep As New StiReport() '  ก าหนด PATH และไฟล์ REPORT
        Dim myFile, mySql As String

        Try
            ' The wait cursor is put back to the default in Finally, so every Exit Sub inside the
            ' Try also restores it.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ADO.NET does not allow ConnectionString to change while a connection is open, so
                ' an open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Report by day over a date range. Each row is one distinct Days value inside
            ' Txtdaybegin..Txtdayend, with its document count and its percent of all documents in
            ' that range.
            If RadioButton1.Checked = True Then '0498
                myChk = 0
                ' The aliases Dayss, Totalcount and Totalpercent become the column names of the
                ' DataTable that Fill creates. The code adds its computed rows to those columns.
                ' Both numeric columns take their data type from AppointItem.
                mySql = " Select Days as Dayss,AppointItem As Totalcount ,AppointItem As Totalpercent "
                mySql = mySql & " From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                ' The table is named View_arappoint inside myDs. The code and RegData below refer
                ' to it by that name.
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' First pass gets the grand total for the range. COUNT without GROUP BY always
                ' gives one row, so this read yields a number, zero when the range is empty.
                mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                ' Whatever SeekDate returns is pasted directly into the SQL text, so it must form
                ' a complete date literal for the active database.
                mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myChk = mySqldr.Item("Docnos")
                Else
                    myChk = 0
                End If
                mySqldr.Close()
                ' Second pass groups by Days, giving one count per distinct date in the range. The
                ' loop below turns each of these into a report row.
                mySql = "Select  Count(Docno) As Docnos ,Days From Arappointhead "
                mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySql = mySql & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read
                    Mybrow = Mytable.NewRow
                    Mybrow("Dayss") = mySqldr.Item("Days")
                    Mybrow("Totalcount") = mySqldr.Item("Docnos")
                    ' Percent of the grand total for this date: 3 documents on a day out of 12 in
                    ' the range gives 3 * 100 / 12 = 25. The zero guard avoids dividing by an
                    ' empty total.
                    If myChk <> 0 Then Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk Else Mybrow("Totalpercent") = 0
                    Mytable.Rows.Add(Mybrow)
                Loop
                mySqldr.Close()
                ' An empty result stops only a print request; a design request still opens the
                ' designer on the empty table so the layout can be edited.
                If mChkprintdata = "P" Then '0498
                    If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                        ' The cursor is reset before the message box so the dialog does not show
                        ' the wait cursor.
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myFile = myReportPath & "\Rep_appointanalysisbyday.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                ' Header values are set through the report indexer after Compile, so they go to
                ' the variables of the compiled report that Show or Design then uses.
                MyRep.Compile()
                ' ShowCondition prints the chosen range using the captions of Label1 and Label2
                ' with the date part of each picker.
                MyRep("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date

                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton1.Text
                ' Registers the whole DataSet; the report reads the View_arappoint table filled
                ' above.
                MyRep.RegData(myDs)

                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If
            ' Report by month for one year. It makes twelve rows "MM/year", each with that month's
            ' count and its percent of the year's total.
            If RadioButton2.Checked = True Then '0532
                myChk = 0
                ' The text is compared with a number through implicit conversion, so text that is
                ' not numeric raises an exception that the Catch turns into the error message. A
                ' year above 2500 has 543 subtracted before use in SQL, so 2553 is queried as
                ' 2010, while 2010 is used unchanged.
                If TxtYears.Text > 2500 Then
                    myDecription = TxtYears.Text - 543
                Else
                    myDecription = TxtYears.Text
                End If
                ' Same template trick as the day report, but Docno is aliased as Years so the
                ' month labels have a text column to go into.
                mySql = " Select Docno as Years,AppointItem As Totalcount ,AppointItem As Totalpercent "
                mySql = mySql & " From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                ' mySql$ is the same mySql variable, written with the String type character.
                mySql$ = mySql & " Where Year(Days) =" & myDecription & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myChk = mySqldr.Item("Docnos")
                Else
                    myChk = 0
                End If
                ' A year with no documents at all ends here with the not-found message. Finally
                ' still resets the cursor and closes the connection.
                If myChk = 0 Then
                    mySqldr.Close()
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                mySqldr.Close()
                Dim X As Integer
                ' One query per calendar month. X is the month number used in SQL, and myMonth is
                ' its two-digit form for the label, so 3 becomes "03" and 11 stays "11".
                For X = 1 To 12
                    If X < 10 Then
                        myMonth = "0" & X
                    Else
                        myMonth = X
                    End If
                    mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                    mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                    mySql = mySql & " And Month(Days) =" & X & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' COUNT without GROUP BY returns one row even for a month with no documents.
                    ' Each of the twelve months therefore gets a row, zero counts included.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Mybrow = Mytable.NewRow
                        ' The label uses the year exactly as typed in TxtYears, not the converted
                        ' value, so input 2553 and March give "03/2553".
                        Mybrow("Years") = myMonth & "/" & TxtYears.Text
                        Mybrow("Totalcount") = mySqldr.Item("Docnos")
                        ' Share of the year's total: 4 documents in a month out of 40 in the year
                        ' gives 10.
                        If myChk <> 0 Then Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk Else Mybrow("Totalpercent") = 0
                        Mytable.Rows.Add(Mybrow)
                    End If
                    mySqldr.Close()
                Next

                If mChkprintdata = "P" Then '0498
                    If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' A separate report file per branch; each file name here must exist under
                ' myReportPath or Load fails and the Catch shows the error.
                myFile = myReportPath & "\Rep_appointanalysisbyyear.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                MyRep("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " "

                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton2.Text
                MyRep.RegData(myDs)

                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If

            ' Report by day for one sector code from TxtCode1. The percentages are relative to
            ' that sector's total in the date range.
            If RadioButton3.Checked = True Then
                ' An empty code clears LabelDes so the ShowCondition line does not keep an old
                ' description.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' The connection is closed before ShowData runs, and the block then reopens it
                    ' with myStrConn before querying.
                    myConn.Close()
                    Call ShowData(TxtCode1.Text)
                End If
                myChk = 0
                mySectoricode = ""
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mySql = " Select Days as Dayss,AppointItem As Totalcount ,AppointItem As Totalpercent "
                mySql = mySql & " From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' Grouping by Arsectorcode makes this query return no row when the sector has no
                ' documents in the range. mySectoricode then stays empty, and that empty value is
                ' how the not-found case below is detected.
                mySql = "Select  Count(Docno) As Docnos,Arsectorcode  From Arappointhead "
                mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySql = mySql & " And Arsectorcode='" & EscapeSqlText(TxtCode1.Text) & "' "
                mySql = mySql & " Group by Arsectorcode "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' The sector total becomes the divisor for every daily percent.
                If mySqldr.HasRows = True Then
                    myChk = mySqldr.Item("Docnos")
                    mySectoricode = mySqldr.Item("Arsectorcode")
                Else
                    myChk = 0
                End If
                mySqldr.Close()
                ' No matching sector in the range: show not-found and leave; Finally closes the
                ' connection.
                If mySectoricode = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' Daily counts restricted to the same sector and range, so the daily rows add up
                ' to the total read above.
                mySql = "Select  Count(Docno) As Docnos ,Days From Arappointhead "
                mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySql = mySql & " And Arsectorcode='" & EscapeSqlText(TxtCode1.Text) & "' "

                mySql = mySql & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read
                    Mybrow = Mytable.NewRow
                    Mybrow("Dayss") = mySqldr.Item("Days")
                    Mybrow("Totalcount") = mySqldr.Item("Docnos")
                    If myChk <> 0 Then
                        Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk
                    Else
                        Mybrow("Totalpercent") = 0
                    End If
                    Mytable.Rows.Add(Mybrow)
                Loop
                mySqldr.Close()
                ' Unlike the first two reports, an empty table here stops both print and design
                ' requests.
                If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
                myFile = myReportPath & "\Rep_appointanalysisbysector.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                ' This condition line uses the pickers' display Text rather than their dates, and
                ' adds the sector code with the description held in LabelDes.
                MyRep("ShowCondition") = Label1.Text & ": " & Txtdaybegin.Text & " " & Label2.Text & ": " & Txtdayend.Text & " " & Label3.Text & ": " & TxtCode1.Text & "-" & LabelDes.Text & ""
                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton3.Text
                MyRep.RegData(myDs)

                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If
            ' Report by month for one sector code in one year. It combines the sector check of the
            ' previous branch with the twelve-month loop.
            If RadioButton4.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    Call ShowData(TxtCode1.Text)
                End If
                myChk = 0
                mySectoricode = ""
                ' Same year handling as the month report: above 2500 the year is reduced by 543,
                ' otherwise used as typed.
                If TxtYears.Text > 2500 Then
                    myDecription = TxtYears.Text - 543
                Else
                    myDecription = TxtYears.Text
                End If
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mySql = " Select Docno as Years,AppointItem As Totalcount ,AppointItem As Totalpercent "
                mySql = mySql & " From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' Yearly total for the sector. Because of GROUP BY, no row comes back when the
                ' sector has nothing in that year, which leaves mySectoricode empty.
                mySql = "Select  Count(Docno) As Docnos,Arsectorcode  From Arappointhead "
                mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                mySql = mySql & " And Arsectorcode='" & EscapeSqlText(TxtCode1.Text) & "' "
                mySql = mySql & " Group by Arsectorcode "


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myChk = mySqldr.Item("Docnos")
                    mySectoricode = mySqldr.Item("Arsectorcode")
                Else
                    myChk = 0
                End If
                mySqldr.Close()
                If mySectoricode = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                Dim X As Integer
                ' Twelve monthly counts for the sector. Each always returns one row, so a found
                ' sector always yields twelve rows.
                For X = 1 To 12
                    If X < 10 Then
                        myMonth = "0" & X
                    Else
                        myMonth = X
                    End If
                    mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                    mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                    mySql = mySql & " And Month(Days) =" & X & " "
                    ' The sector filter is added inside every month query, so each monthly percent
                    ' is of the sector's own yearly total.
                    mySql = mySql & " And Arsectorcode='" & EscapeSqlText(TxtCode1.Text) & "' "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Mybrow = Mytable.NewRow
                        Mybrow("Years") = myMonth & "/" & TxtYears.Text
                        Mybrow("Totalcount") = mySqldr.Item("Docnos")
                        If myChk <> 0 Then Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk Else Mybrow("Totalpercent") = 0
                        Mytable.Rows.Add(Mybrow)
                    End If
                    mySqldr.Close()
                Next
                ' This check can only be reached after a sector was found. Every Exit Sub still
                ' passes through Finally.
                If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If

                myFile = myReportPath & "\Rep_appointanalysisbysectoryear.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                MyRep("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " " & Label3.Text & ": " & TxtCode1.Text & "-" & LabelDes.Text & ""

                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton4.Text
                MyRep.RegData(myDs)

                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If
            ' Top-ten sectors for one year. Sectors are ranked by document count, and each one's
            ' share is taken against the total of those ten only, not of the whole year.
            If RadioButton5.Checked = True Then '0532
                myChk = 0
                If TxtYears.Text > 2500 Then
                    myDecription = TxtYears.Text - 543
                Else
                    myDecription = TxtYears.Text
                End If
                ' Template columns: sector code, sector description, count and percent.
                mySql = " Select Arsectorcode as Arsectorcodes,Arsectordes as Arsectordess,AppointItem As Totalcount ,"
                mySql = mySql & " AppointItem As Totalpercent  From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' Counts grouped per sector, largest first, so the first ten rows read are the ten
                ' biggest sectors.
                mySql = "Select  Count(Docno) As Docnos,Arsectorcode,Arsectordes  From Arappointhead "

                mySql = mySql & " Where Year(Days) =" & myDecription & "  "
                mySql = mySql & " Group By  Arsectorcode,Arsectordes Order by Docnos DESC "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' myDocnos holds the codes of the top sectors by position. Only slots 0 to 9 are
                ' filled and read; unset slots stay Nothing and are skipped later.
                Dim myDocnos(100) As String
                Dim myRec, newRec As Integer
                newRec = 0
                Do While mySqldr.Read
                    myRec = myRec + 1
                    ' myRec counts every row read, so rows after the tenth are read and ignored.
                    If myRec <= 10 Then
                        ' A row with an empty sector code is left out of the total and its slot
                        ' stays empty. newRec still advances, so the code keeps its rank position.
                        If mySqldr.Item("Arsectorcode") <> "" Then
                            ' The running total covers only the kept top-ten rows. For counts 40,
                            ' 30, 20 and 10 the total is 100, and the percents come out as 40, 30,
                            ' 20 and 10.
                            myChk = myChk + mySqldr.Item("Docnos")
                            myDocnos(newRec) = mySqldr.Item("Arsectorcode")
                        End If
                        newRec = newRec + 1
                    End If
                Loop
                mySqldr.Close()
                ' Second pass over the ten ranked slots. Each slot gets a description lookup and a
                ' fresh count for its code in the same year.
                For X As Integer = 0 To 9
                    ' Visual Basic treats Nothing as equal to "", so an unused slot makes the
                    ' check below false and produces no row.
                    mySectoricode = myDocnos(X)
                    mySql = "Select *  From Arsectorcode "
                    mySql$ = mySql & " Where Arsectorcode='" & EscapeSqlText(mySectoricode) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' The name comes from the Arsectorcode master table. A code missing there
                    ' still gets a row, with an empty description.
                    If mySqldr.HasRows = True Then
                        mySectorname = mySqldr.Item("Arsectordes")
                    Else
                        mySectorname = ""
                    End If
                    mySqldr.Close()
                    If mySectoricode <> "" Then
                        mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                        mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                        mySql = mySql & " And Arsectorcode='" & EscapeSqlText(mySectoricode) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Only sectors with a positive count become rows, so the table can
                            ' hold fewer than ten rows.
                            If mySqldr.Item("Docnos") > 0 Then
                                Mybrow = Mytable.NewRow
                                Mybrow("Arsectorcodes") = mySectoricode
                                Mybrow("Arsectordess") = mySectorname
                                Mybrow("Totalcount") = mySqldr.Item("Docnos")
                                ' The divisor is the top-ten total built in the ranking loop, so
                                ' the percents of the rows shown add up to about 100.
                                If myChk <> 0 Then Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk Else Mybrow("Totalpercent") = 0
                                Mytable.Rows.Add(Mybrow)
                            End If
                        End If
                        mySqldr.Close()
                    End If
                Next
                ' Stops both print and design when no sector had documents that year.
                If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
                myFile = myReportPath & "\Rep_appointanalysisbyallsector.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                MyRep("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " "
                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton5.Text
                MyRep.RegData(myDs)
                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If
            ' Top-ten provinces for one year. It uses the same ranking and top-ten total as the
            ' sector branch, but with no description lookup, since the province value itself is
            ' the label.
            If RadioButton6.Checked = True Then '0532
                myChk = 0
                If TxtYears.Text > 2500 Then
                    myDecription = TxtYears.Text - 543
                Else
                    myDecription = TxtYears.Text
                End If
                ' Template columns: province, count and percent.
                mySql = " Select  Arprovince as Arprovinces,AppointItem As Totalcount ,"
                mySql = mySql & " AppointItem As Totalpercent  From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' Counts per Arprovince for the year, largest first.
                mySql = "Select  Count(Docno) As Docnos,Arprovince  From Arappointhead "

                mySql = mySql & " Where Year(Days) =" & myDecription & "  "
                mySql = mySql & " Group By  Arprovince Order by Docnos DESC "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Dim myDocnos(100) As String
                Dim myRec, newRec As Integer
                newRec = 0
                Do While mySqldr.Read
                    myRec = myRec + 1
                    ' Only the first ten grouped rows count toward the total and fill slots, as in
                    ' the sector ranking.
                    If myRec <= 10 Then
                        If mySqldr.Item("Arprovince") <> "" Then
                            myChk = myChk + mySqldr.Item("Docnos")
                            myDocnos(newRec) = mySqldr.Item("Arprovince")
                        End If
                        newRec = newRec + 1
                    End If
                Loop
                mySqldr.Close()
                For X As Integer = 0 To 9
                    ' Skips empty or unused slots, including Nothing, which compares equal to "".
                    If myDocnos(X) <> "" Then
                        mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                        mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                        ' The province value from the database goes back through EscapeSqlText, so
                        ' a province containing a quote still forms a valid string literal.
                        mySql = mySql & " And Arprovince='" & EscapeSqlText(myDocnos(X)) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If mySqldr.Item("Docnos") > 0 Then
                                Mybrow = Mytable.NewRow
                                Mybrow("Arprovinces") = myDocnos(X)
                                Mybrow("Totalcount") = mySqldr.Item("Docnos")
                                ' Percent against the top-ten province total: 25 documents out of
                                ' a top-ten total of 200 gives 12.5.
                                If myChk <> 0 Then Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk Else Mybrow("Totalpercent") = 0
                                Mytable.Rows.Add(Mybrow)
                            End If
                        End If
                        mySqldr.Close()
                    End If
                Next
                If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
                myFile = myReportPath & "\Rep_appointanalysisbyprovince.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                MyRep("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " "
                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton6.Text
                MyRep.RegData(myDs)
                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If


            '  END.................06/01/2554

            If RadioButton7.Checked = True Then
                ' Report by day for one appoint code. It follows the sector-by-day branch exactly,
                ' with Appointcode in place of Arsectorcode.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    Call ShowData(TxtCode1.Text)
                End If
                myChk = 0
                mySectoricode = ""
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mySql = " Select Days as Dayss,AppointItem As Totalcount ,AppointItem As Totalpercent "
                mySql = mySql & " From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' Grouped by Appointcode so that no row, and so an empty mySectoricode, means the
                ' code has no documents in the range.
                mySql = "Select  Count(Docno) As Docnos,Appointcode  From Arappointhead "
                mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySql = mySql & " And Appointcode='" & EscapeSqlText(TxtCode1.Text) & "' "
                mySql = mySql & " Group by Appointcode "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myChk = mySqldr.Item("Docnos")
                    mySectoricode = mySqldr.Item("Appointcode")
                Else
                    myChk = 0
                End If
                mySqldr.Close()
                ' mySectoricode is reused here to hold the appoint code found.
                If mySectoricode = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' Daily counts for the appoint code inside the range; each one's percent is of
                ' that code's range total.
                mySql = "Select  Count(Docno) As Docnos ,Days From Arappointhead "
                mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySql = mySql & " And Appointcode='" & EscapeSqlText(TxtCode1.Text) & "' "

                mySql = mySql & " Group By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read
                    Mybrow = Mytable.NewRow
                    Mybrow("Dayss") = mySqldr.Item("Days")
                    Mybrow("Totalcount") = mySqldr.Item("Docnos")
                    If myChk <> 0 Then
                        Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk
                    Else
                        Mybrow("Totalpercent") = 0
                    End If
                    Mytable.Rows.Add(Mybrow)
                Loop
                mySqldr.Close()
                If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
                myFile = myReportPath & "\Rep_appointanalysisbyappoint.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                ' The condition line names the code with Label5's caption and adds LabelDes as the
                ' description.
                MyRep("ShowCondition") = Label1.Text & ": " & Txtdaybegin.Text & " " & Label2.Text & ": " & Txtdayend.Text & " " & Label5.Text & ": " & TxtCode1.Text & "-" & LabelDes.Text & ""

                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton7.Text
                MyRep.RegData(myDs)

                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If
            ' Report by month for one appoint code in one year, mirroring the sector-by-month
            ' branch.
            If RadioButton8.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    Call ShowData(TxtCode1.Text)
                End If
                myChk = 0
                mySectoricode = ""
                ' Same year conversion as the other yearly reports.
                If TxtYears.Text > 2500 Then
                    myDecription = TxtYears.Text - 543
                Else
                    myDecription = TxtYears.Text
                End If
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mySql = " Select Docno as Years,AppointItem As Totalcount ,AppointItem As Totalpercent "
                mySql = mySql & " From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' Yearly total for the appoint code; no row here leads to the not-found exit
                ' below.
                mySql = "Select  Count(Docno) As Docnos,Appointcode  From Arappointhead "
                mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                mySql = mySql & " And Appointcode='" & EscapeSqlText(TxtCode1.Text) & "' "
                mySql = mySql & " Group by Appointcode "


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myChk = mySqldr.Item("Docnos")
                    mySectoricode = mySqldr.Item("Appointcode")
                Else
                    myChk = 0
                End If
                mySqldr.Close()
                If mySectoricode = "" Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                Dim X As Integer
                ' Twelve monthly queries filtered by year, month and appoint code. Each returns
                ' one row, so all twelve months appear.
                For X = 1 To 12
                    If X < 10 Then
                        myMonth = "0" & X
                    Else
                        myMonth = X
                    End If
                    mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                    mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                    mySql = mySql & " And Month(Days) =" & X & " "
                    mySql = mySql & " And Appointcode='" & EscapeSqlText(TxtCode1.Text) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Mybrow = Mytable.NewRow
                        ' Label is the two-digit month plus the year text as entered.
                        Mybrow("Years") = myMonth & "/" & TxtYears.Text
                        Mybrow("Totalcount") = mySqldr.Item("Docnos")
                        If myChk <> 0 Then Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk Else Mybrow("Totalpercent") = 0
                        Mytable.Rows.Add(Mybrow)
                    End If
                    mySqldr.Close()
                Next
                If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
                myFile = myReportPath & "\Rep_appointanalysisbyappointyear.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                MyRep("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " " & Label5.Text & ": " & TxtCode1.Text & "-" & LabelDes.Text & ""
                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton8.Text
                MyRep.RegData(myDs)
                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else
                    MyRep.Design()
                End If
            End If
            ' Top-ten appoint codes for one year. It mirrors the top-ten sector branch, with
            ' descriptions taken from the Appointcode table.
            If RadioButton9.Checked = True Then
                myChk = 0
                If TxtYears.Text > 2500 Then
                    myDecription = TxtYears.Text - 543
                Else
                    myDecription = TxtYears.Text
                End If
                ' Reopens the connection here because an earlier branch in the same call may have
                ' closed it.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' Template columns: appoint code, appoint description, count and percent.
                mySql = " Select Appointcode as Appointcodes,Appointdes as Appointdess,AppointItem As Totalcount ,"
                mySql = mySql & " AppointItem As Totalpercent  From View_arappoint  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_arappoint")
                Dim Mytable As DataTable
                Mytable = myDs.Tables("View_arappoint")
                Dim Mybrow As DataRow
                ' Counts per appoint code for the year, largest first, which sets the ranking used
                ' to pick the ten slots.
                mySql = "Select  Count(Docno) As Docnos,Appointcode,Appointdes  From Arappointhead "

                mySql = mySql & " Where Year(Days) =" & myDecription & "  "
                mySql = mySql & " Group By  Appointcode,Appointdes Order by Docnos DESC "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Dim myDocnos(100) As String
                Dim myRec, newRec As Integer
                newRec = 0
                Do While mySqldr.Read
                    myRec = myRec + 1
                    ' Rows after the tenth are read but ignored. Empty codes keep their slot
                    ' position empty and add nothing to the top-ten total.
                    If myRec <= 10 Then
                        If mySqldr.Item("Appointcode") <> "" Then
                            myChk = myChk + mySqldr.Item("Docnos")
                            myDocnos(newRec) = mySqldr.Item("Appointcode")
                        End If
                        newRec = newRec + 1
                    End If
                Loop
                mySqldr.Close()
                ' For each ranked slot, the description is looked up first and then the code is
                ' counted again for the same year.
                For X As Integer = 0 To 9
                    mySectoricode = myDocnos(X)
                    mySql = "Select *  From Appointcode "
                    mySql$ = mySql & " Where Appointcode='" & EscapeSqlText(mySectoricode) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Description comes from the Appointcode master table, or empty when the
                        ' code is not listed there.
                        mySectorname = mySqldr.Item("Appointdes")
                    Else
                        mySectorname = ""
                    End If
                    mySqldr.Close()
                    ' Unused slots hold Nothing, which Visual Basic treats as "", so they produce
                    ' no row.
                    If mySectoricode <> "" Then
                        mySql = "Select  Count(Docno) As Docnos  From Arappointhead "
                        mySql$ = mySql & " Where Year(Days) =" & myDecription & "  "
                        mySql = mySql & " And Appointcode='" & EscapeSqlText(mySectoricode) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If mySqldr.Item("Docnos") > 0 Then
                                Mybrow = Mytable.NewRow
                                Mybrow("Appointcodes") = mySectoricode
                                Mybrow("Appointdess") = mySectorname
                                Mybrow("Totalcount") = mySqldr.Item("Docnos")
                                ' Percent of the top-ten total collected in the ranking loop.
                                If myChk <> 0 Then Mybrow("Totalpercent") = (mySqldr.Item("Docnos") * 100) / myChk Else Mybrow("Totalpercent") = 0
                                Mytable.Rows.Add(Mybrow)
                            End If
                        End If
                        mySqldr.Close()
                    End If
                Next
                If myDs.Tables("View_arappoint").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
                myFile = myReportPath & "\Rep_appointanalysisbyallappoint.mrt"
                MyRep.ScriptLanguage = StiReportLanguageType.VB
                MyRep.Load(myFile)
                MyRep.Compile()
                MyRep("ShowCondition") = Label4.Text & ": " & TxtYears.Text & " "
                MyRep("Companyname") = myCompanyName
                MyRep("Companytel") = myCompanyTel
                MyRep("Printname") = myUserName
                MyRep("Showtitle") = RadioButton9.Text
                MyRep.RegData(myDs)
                If mChkprintdata = "P" Then
                    MyRep.Show()
                Else

                    MyRep.Design()
                End If
            End If
            ' Normal end of all branches. Finally closes the connection again, and closing an
            ' already closed ADO.NET connection has no effect.
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including non-numeric year text, a missing report file or a SQL error,
            ' is shown as mErrorMsg followed by the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs after every path, including each Exit Sub in the Try, so the cursor and the
            ' connection are always restored.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares text for use inside a single-quoted SQL literal. It doubles each single quote, so
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        Dim result As String = Replace(value, "'", "''")
        ' Only for MySQL (type 2), where a backslash inside a string literal starts an escape
        ' sequence by default, each backslash is doubled. For example a\b becomes a\\b; on the
        ' other database types backslashes pass through unchanged.
        If myDatabasetype = 2 Then result = Replace(result, "\", "\\")
        Return result
    End Function
End Class
