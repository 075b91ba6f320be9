' Builds a task report for the date range chosen on the form, using Stimulsoft, and either
' previews it or opens it in the report designer. PrintData first checks the print or design
' permission flag. It then creates a connection for the provider given by myDatabasetype and opens
' it with myStrConn. Each checked radio button builds its own SELECT: users at level "A" read
' Taskhead directly, and everyone else reads View_taskpolicy limited to their own person code or
' policy level 1. The block fills a DataSet through the matching adapter and passes it, with
' header variables, to its own .mrt template. The connection, the adapter and the report object
' are class-level or shared state, so each block replaces myAdapter and reloads myReport before
' using them.
Imports Stimulsoft.Report

Partial Public Class Frm_reptask
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal. Each quote is doubled, so O'Neil
    ''' becomes O''Neil, and Nothing becomes an empty string so the concatenation never meets a
    ''' null. Percent and underscore are left as they are, so inside the Like clauses below they
    ''' still act as wildcards.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Dim result As String = value.Replace("'", "''")
        ' MySQL (type 2) treats a backslash in a string literal as an escape character by default,
        ' so each backslash is doubled: A\B is sent as A\\B and read back by the server as A\B.
        ' The other two providers keep the backslash literal, so they get only the quote doubling.
        If myDatabasetype = 2 Then result = result.Replace("\", "\\")
        Return result
    End Function

    ''' <summary>
    ''' Runs the report for whichever radio buttons are checked. An mChkprintdata of "P" previews
    ''' the result with Show, and any other value opens it in the designer. Each RadioButton block
    ''' below is tested on its own, in order, and all of them share myConn, myAdapter and myReport.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Each block assigns a new DataSet here before filling it, so no table from an earlier
        ' block reaches a later report.
        Dim myDs As DataSet

        ' Permission gate before any work is done. Printing needs mCanprint other than "N", and
        ' designing needs mCandesign other than "N". When access is denied the sub returns
        ' silently, with no message and no connection opened.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Picks the provider from myDatabasetype: 0 is OleDb, 1 is the SQL Server client and 2 is
        ' MySQL. A value outside 0 to 2 creates no new connection object. The adapter switches
        ' further down use the same numbering, so the command type always matches the connection
        ' type.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' One report object serves every block below. Each checked block calls Load on it again,
        ' which replaces the template left by an earlier block.
        Dim myReport As New StiReport
        Dim mySQL As String = ""
        Try
            ' The wait cursor is set inside Try, so Finally restores the default cursor after
            ' every exit: normal completion, the early Exit Sub on empty results, or an exception.
            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' ADO.NET refuses a ConnectionString change while the connection is open, so a
                ' connection that is still open is closed first. On a newly created object this
                ' test is false.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                ' A bad connection string or an unreachable server makes Open throw, and control
                ' goes straight to the Catch below without building any report.
                .Open()
            End With

            ' RadioButton1 branch: tasks whose Dateupdate lies between the two picked dates, with
            ' no other filter.
            If RadioButton1.Checked = True Then
                ' Users at level "A" read every column of Taskhead with no person filter. Any
                ' other level goes through View_taskpolicy in the Else part.
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    ' Both dates pass through SeekDate before being spliced into the text. Between
                    ' is inclusive at both ends, so a task whose Dateupdate equals either boundary
                    ' value is kept.
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " Order By Docno"
                Else
                    ' The non-admin path names its thirteen columns explicitly because the same
                    ' list must appear again in Group by.
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    ' Keeps view rows that belong to the logged-in user's code or that carry
                    ' Policylevel '1'. The code goes through SqlText, so a code such as AB'1 is
                    ' sent as 'AB''1'.
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Grouping by every selected column works like DISTINCT. If the view returns
                    ' the same task twice, for example once for the user's own row and once for a
                    ' policy-level-1 row, the report receives it only once.
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                ' Wraps the SQL in a command of the same provider family as myConn, because an
                ' adapter cannot run a command bound to another provider's connection. myAdapter
                ' is class-level, so this assignment replaces whatever an earlier block left
                ' there.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                ' The table is always named View_taskpolicy, even when the admin query reads
                ' Taskhead, so the row-count check below always looks up the same name. Fill runs
                ' on the connection opened above.
                myAdapter.Fill(myDs, "View_taskpolicy")

                ' Only preview mode stops on an empty result. Design mode still opens the designer
                ' with an empty table, so a template can be edited when no rows match.
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' The connection is closed here, and Finally closes it again on the way
                        ' out. A second Close on an already closed ADO.NET connection does
                        ' nothing.
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                ' Each radio button has its own .mrt file, looked up in myReportPath.
                myReportName = myReportPath & "\Rep_taskbyday.mrt"

                ' The script language is set before Load, and the template is compiled before any
                ' variable is assigned. The assignments below go through the report's indexer
                ' after compilation, so they reach the instance that Show or Design then uses.
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' Builds the header condition from each label's caption followed by its date.
                ' Taking .Date drops the time, and VB's date-to-string conversion omits a midnight
                ' time, so the range prints as two plain dates in the current culture's format.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date

                ' Company name, company phone and the current user's name are passed in as report
                ' variables. Showtitle takes the caption of the radio button that produced this
                ' report.
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport("Showtitle") = RadioButton1.Text
                ' RegData registers the filled DataSet as the report's data. Show then renders a
                ' preview, and Design opens the designer on the same data.
                myReport.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                '/////////////// ReportLink_End
            End If

            ' RadioButton2 branch: same structure as the one above, but it tests Dateline instead
            ' of Dateupdate and keeps only Taskstatus 1, 2 or 3.
            If RadioButton2.Checked = True Then
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Status codes are compared as quoted text literals. Rows with any other
                    ' status value, including an empty one, are excluded.
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    ' The date range is applied to Dateline here. Every other branch in this sub
                    ' tests Dateupdate.
                    mySQL &= " And Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                ' The adapter is built exactly as in the RadioButton1 branch and is bound to the
                ' connection that is still open from the start of the Try.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                ' This empty-result check exits the whole sub, so no branch after this one runs in
                ' that case either.
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                ' Own template for this branch; the header variables set below match those of the
                ' RadioButton1 branch.
                myReportName = myReportPath & "\Rep_taskbydateline.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date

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
                '/////////////// ReportLink_End
            End If

            ' RadioButton3 branch: one status chosen in ComboTaskstatus, within the Dateupdate
            ' range.
            If RadioButton3.Checked = True Then
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Only the first character of the combo text is used as the status code, so an
                    ' entry such as "2 xxx" gives Taskstatus='2'. An empty combo gives an empty
                    ' string from Mid, which matches only rows whose status is empty.
                    mySQL &= " And Taskstatus='" & SqlText(Mid(ComboTaskstatus.Text, 1, 1)) & "'"
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And Taskstatus='" & SqlText(Mid(ComboTaskstatus.Text, 1, 1)) & "'"
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                ' The command text built above already contains the escaped status character, so
                ' no parameters are attached to this command.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskbystatus.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' The header adds the status label and the full combo text, not just the single
                ' character used in the query.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label3.Text & ": " & ComboTaskstatus.Text & " "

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
                '/////////////// ReportLink_End
            End If

            ' RadioButton4 branch: tasks of one Arsectorcode typed into TxtCode1.
            If RadioButton4.Checked = True Then
                ' An empty code clears LabelDes, so no description left from an earlier lookup
                ' appears in the header line built later.
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' The connection is closed before ShowData runs and is not reopened here.
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Exact match on the typed code. An empty TxtCode1 gives Arsectorcode='',
                    ' which returns only rows with an empty sector code.
                    mySQL &= " And Arsectorcode ='" & SqlText(TxtCode1.Text) & "' "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And Arsectorcode ='" & SqlText(TxtCode1.Text) & "' "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                ' The command is bound to myConn even if it was closed above for ShowData.
                ' DataAdapter.Fill opens a closed connection for the call and closes it again
                ' afterwards, so the query still runs.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskbysector.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' The header reads as the Label4 caption, then the code, a dash and the LabelDes
                ' text. For example, a code S01 gives "S01 - " followed by whatever LabelDes holds
                ' at that moment.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label4.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "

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
                '/////////////// ReportLink_End
            End If

            ' RadioButton5 branch: the province chosen in ComboArprovince, matched as a substring
            ' of Arprovince.
            If RadioButton5.Checked = True Then
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Like '%text%' matches the text anywhere in Arprovince. With an empty combo
                    ' the pattern is '%%', which matches every non-null province, so the filter
                    ' narrows the result only when text is entered.
                    mySQL &= " And Arprovince Like '%" & SqlText(ComboArprovince.Text) & "%' "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And Arprovince Like '%" & SqlText(ComboArprovince.Text) & "%' "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    ' Same empty-result exit as in the other branches; it applies only in preview
                    ' mode.
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskbyprovince.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' The header ends with the province caption and the combo text exactly as typed or
                ' selected.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label5.Text & ": " & ComboArprovince.Text & " "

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
                '/////////////// ReportLink_End
            End If

            ' RadioButton6 branch: tasks with one Taskcode typed into TxtCode1. The same
            ' clear-or-ShowData step runs first, so LabelDes matches the current code.
            If RadioButton6.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Exact Taskcode match, escaped like the other typed values.
                    mySQL &= " And Taskcode ='" & SqlText(TxtCode1.Text) & "' "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And Taskcode ='" & SqlText(TxtCode1.Text) & "' "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                ' As in the RadioButton4 branch, Fill reopens myConn itself when ShowData left it
                ' closed.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskbytaskcode.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' The header pairs the Label6 caption with the code and its LabelDes text.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label6.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "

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
                '/////////////// ReportLink_End
            End If

            ' RadioButton7 branch: tasks in which the person code typed into TxtCode1 appears in
            ' Taskpolicy.
            If RadioButton7.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The subquery returns every Docno that has a Taskpolicy row for the typed
                    ' code. A task with that person among several others is therefore still
                    ' listed.
                    mySQL &= " And Docno in(Select Docno From Taskpolicy Where Personcode='" & SqlText(TxtCode1.Text) & "' ) "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    ' SQL evaluates And before Or, so this condition reads: Personcode equals the
                    ' user, Or (Personcode equals the typed code And Policylevel is '1'). For
                    ' example, a row for the typed person with Policylevel '2' is dropped unless
                    ' that person is also the logged-in user.
                    mySQL &= " Where  (Personcode='" & SqlText(myUserCode) & "' Or Personcode='" & SqlText(TxtCode1.Text) & "'  And Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The Docno subquery still applies on top of that condition, so only tasks
                    ' that include the typed person remain.
                    mySQL &= " And Docno in(Select Docno From Taskpolicy Where Personcode='" & SqlText(TxtCode1.Text) & "' ) "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                ' The person template is shared with the RadioButton11 branch, which uses it for
                ' open tasks only.
                myReportName = myReportPath & "\Rep_taskbyperson.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label7.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "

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
                '/////////////// ReportLink_End
            End If

            ' RadioButton8 branch: the department from ComboTaskdepartment, matched as a
            ' substring, as the province is in the RadioButton5 branch.
            If RadioButton8.Checked = True Then
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Same wildcard behaviour: empty text gives '%%', so all non-null departments
                    ' match.
                    mySQL &= " And Taskdepartment Like '%" & SqlText(ComboTaskdepartment.Text) & "%' "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And Taskdepartment Like '%" & SqlText(ComboTaskdepartment.Text) & "%' "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskbydepartment.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' The header ends with the department caption and the combo text.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label8.Text & ": " & ComboTaskdepartment.Text & " "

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
                '/////////////// ReportLink_End
            End If


            ' RadioButton9 branch: tasks with status 1, 2 or 3 and one urgency code.
            If RadioButton9.Checked = True Then
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    ' The first character of ComboUrgent is taken as the code, in the same way as
                    ' the status combo in the RadioButton3 branch.
                    mySQL &= " And Urgent='" & SqlText(Mid(ComboUrgent.Text, 1, 1)) & "'"
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mySQL &= " And Urgent='" & SqlText(Mid(ComboUrgent.Text, 1, 1)) & "'"
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskbyurgent.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' The header shows the full ComboUrgent text, while the query used only its first
                ' character.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label9.Text & ": " & ComboUrgent.Text & " "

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
                '/////////////// ReportLink_End
            End If

            ' RadioButton10 branch: every task with status 1, 2 or 3 in the Dateupdate range, with
            ' no further filter.
            If RadioButton10.Checked = True Then
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskremainbyday.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' Only the date range appears in the header because this branch takes no other
                ' input.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " "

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
                '/////////////// ReportLink_End
            End If


            ' RadioButton11 branch: the person filter of the RadioButton7 branch combined with the
            ' status 1 to 3 restriction.
            If RadioButton11.Checked = True Then
                If TxtCode1.Text = "" Then
                    LabelDes.Text = ""
                Else
                    myConn.Close()
                    ShowData(TxtCode1.Text)
                End If
                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    ' Admins get every open task that has a Taskpolicy row for the typed person
                    ' code.
                    mySQL &= " And Docno in(Select Docno From Taskpolicy Where Personcode='" & SqlText(TxtCode1.Text) & "' ) "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    ' Same precedence as in the RadioButton7 branch: And binds before Or, so the
                    ' Policylevel test applies only to the typed person's rows.
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Personcode='" & SqlText(TxtCode1.Text) & "'  And Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mySQL &= " And Docno in(Select Docno From Taskpolicy Where Personcode='" & SqlText(TxtCode1.Text) & "' ) "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                myReportName = myReportPath & "\Rep_taskremainbyperson.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                ' Reuses the Label7 caption, the same person caption as in the RadioButton7
                ' branch.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label7.Text & ": " & TxtCode1.Text & " - " & LabelDes.Text & " "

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
                '/////////////// ReportLink_End
            End If


            ' RadioButton12 branch: the department filter of the RadioButton8 branch, restricted
            ' to status 1, 2 or 3.
            If RadioButton12.Checked = True Then

                If myUserLevel = "A" Then
                    mySQL = "Select * From Taskhead "
                    mySQL &= " Where Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    ' Substring match again, so an empty department combo leaves only the status
                    ' and date filters in effect.
                    mySQL &= " And Taskdepartment Like '%" & SqlText(ComboTaskdepartment.Text) & "%' "
                    mySQL &= " Order By Docno"
                Else
                    mySQL = "Select Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete From View_taskpolicy "
                    mySQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mySQL &= " And Dateupdate Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySQL &= " And (Taskstatus='1'  Or Taskstatus='2'  Or Taskstatus='3') "
                    mySQL &= " And Taskdepartment Like '%" & SqlText(ComboTaskdepartment.Text) & "%' "
                    mySQL &= " Group by Docno,Days,Dateline,Dateupdate,Refdoc,Arcode,Artitle,Arname,Artel,Armobile,Tasksubject,Taskstatus,Percentcomplete "
                    mySQL &= " Order By Docno"
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_taskpolicy")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_taskpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                '/////////////// ReportLink_Begin
                Dim myReportName As String = ""
                ' Loads the same department template as the RadioButton8 branch. Only the data and
                ' Showtitle differ.
                myReportName = myReportPath & "\Rep_taskbydepartment.mrt"

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportName)
                myReport.Compile()
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " & Label8.Text & ": " & ComboTaskdepartment.Text & " "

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
                '/////////////// ReportLink_End
            End If

            ' The normal path ends here. Finally closes the connection again, which has no effect
            ' on a closed connection.
            myConn.Close()

        Catch ex As Exception
            ' Any failure while opening, querying, loading or compiling is shown as mErrorMsg
            ' followed by the exception text. Nothing is rethrown, so the caller sees no
            ' exception.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs after every exit from the Try, including the Exit Sub calls inside it, so the
            ' cursor is reset and the connection is closed on each path.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
