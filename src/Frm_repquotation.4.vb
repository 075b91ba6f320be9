Imports Stimulsoft.Report
Imports MySql.Data

Partial Public Class Frm_repquotation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares a value to be spliced between single quotes in the SQL built by PrintData. A
    ''' Nothing argument yields an empty string instead of an exception, so an unset code becomes
    ''' the literal '' in the query. Every free-text value typed by the user, and the current user
    ''' code, passes through here before concatenation. The one-letter values cut from combo boxes
    ''' with Mid do not.
    ''' </summary>
    Private Function SqlText(ByVal mValue As String) As String
        If mValue Is Nothing Then Return ""
        ' Only for database type 2, the MySQL provider chosen in PrintData, each backslash is
        ' doubled, because MySQL string literals treat the backslash as an escape character. For
        ' example, A\B becomes A\\B. The OleDb and SqlClient types keep backslashes unchanged.
        If myDatabasetype = 2 Then mValue = mValue.Replace("\", "\\")
        ' Doubling a single quote keeps it inside the literal on every provider. For example,
        ' O'Neil becomes O''Neil, so the text written into the query is 'O''Neil' and the database
        ' reads back O'Neil. Neither replacement creates the character the other one handles, so
        ' the two steps do not interfere.
        Return mValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds and shows one quotation report chosen by whichever RadioButton1–RadioButton14 is
    ''' checked. "P" previews the report through Show, and any other value opens the template in the
    ''' designer through Design. Each checked option runs the same sequence: build a SQL string from
    ''' the form's filters, fill a DataSet through the provider selected by myDatabasetype, load and
    ''' compile an .mrt template from myReportPath, set its variables, register the data, and show
    ''' it. The blocks are separate If statements, so each checked button's block runs in turn on
    ''' the same myReport and myConn.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mDataSet As DataSet
        Dim myReport As StiReport
        Dim mSQL As String
        Dim mReportPath As String
        Dim mDataTable As DataTable
        Dim mRowFrom As DataRow
        Dim mReportPath9 As String
        Dim mRowFrom10 As DataRow

        ' Permission gate, checked before any connection is created. Printing needs mCanprint not
        ' equal to "N", and designing needs mCandesign not equal to "N". Any other value,
        ' including an empty one, lets the call continue.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Creates a fresh connection object of the provider named by myDatabasetype: 0 is OleDb, 1
        ' is SqlClient, 2 is MySQL. Every adapter built later uses the matching provider for the
        ' same value, so the connection and command types always agree. Values other than 0, 1 and
        ' 2 are not handled here.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        ' One report object serves the whole call. Each option block loads its own template into
        ' it before compiling.
        myReport = New StiReport
        ' mSQL is reset so no text from an earlier call can leak into the first query built below.
        mSQL = ""
        Try
            ' The wait cursor stays on until the Finally block restores the default, including on
            ' the early exits for an empty result.
            Cursor.Current = Cursors.WaitCursor
            ' A connection must be closed before its ConnectionString is changed. This check keeps
            ' that true whatever state myConn is in, and the connection string is then applied and
            ' opened once for all blocks.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' Report by quotation date: rows whose Days value falls in the picked date range,
            ' ordered by Days and then Docno.
            If RadioButton1.Checked = True Then    ' by day
                ' Admin users read Quotationhead directly with Select *. The template therefore
                ' receives every header column, not only the list chosen for other users.
                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    ' The first entry of ComboPresalestatus means no status filter. Any other
                    ' selection adds a Presalestatus condition. With nothing selected the index is
                    ' -1, so the filter is still added, using the first character of whatever text
                    ' the box holds.
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        ' SeekDate turns each DateTimePicker value into the text spliced after
                        ' Between. The range includes both ends, and the end date from Txtdayend
                        ' is used as SeekDate renders it.
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' Only the first character of the combo text is compared with
                        ' Presalestatus. An item whose text is "2 …" filters on '2', and an empty
                        ' combo text compares against an empty string.
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else      ' กรณีเป็น User ดูเฉพาะรายการเอกสารของตนเองเท่านั้น
                    ' Non-admin users read View_quotationpolicy and see only rows tied to their
                    ' own person code or rows whose Policylevel is '1'. They receive the explicit
                    ' column list below instead of all header columns.
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        ' The user code passes through SqlText, so a quote in it cannot end the
                        ' literal. The OR is bracketed so that the date and status conditions
                        ' added after it apply to both alternatives.
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' The Group By lists every selected column and has no aggregate, so it
                        ' acts as DISTINCT. A document that matches the view through more than one
                        ' row, for example through the user's own row and a Policylevel '1' row,
                        ' appears once in the report.
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days ,Docno "
                    Else
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                ' The adapter and command type match the connection created at the start for the
                ' same myDatabasetype, and the command runs on the already open myConn.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                ' Both the admin and non-admin queries fill a table named View_quotationpolicy.
                ' Whichever shape was queried, the template finds its data under that one source
                ' name once RegData registers the DataSet.
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                ' The empty-result check applies only in print mode. The designer still opens with
                ' zero rows, so the layout can be edited even when the filters match nothing.
                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        ' Exit Sub inside the Try still runs the Finally block, which resets the
                        ' cursor and closes the connection again. Closing an already closed
                        ' ADO.NET connection does nothing.
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The template file name is fixed per option and joined to myReportPath with a
                ' backslash. myReportPath is expected to be a folder path without a trailing
                ' separator.
                mReportPath = myReportPath & "\Rep_quotationbyday.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                ' The variables below are assigned after Compile, so the values go into the
                ' compiled report that Show or Design then uses. Loading a missing or broken
                ' template throws, and the Catch block reports it.
                myReport.Compile()

                ' The caption joins each label's text with the chosen value, for example
                ' "<Label1>: <begin date>  <Label2>: <end date> <Label3>: <status text>". It shows
                ' only the date part of each picker value.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                           & Label3.Text & ": " & ComboPresalestatus.Text & " "

                ' Company name, telephone and the printing user's name come from shared settings
                ' and are the same for every option.
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                ' The report title is the checked radio button's own caption, so renaming the
                ' button changes the printed heading.
                myReport("Showtitle") = RadioButton1.Text

                ' RegData binds the filled DataSet to the compiled report. It must come before
                ' Show or Design, or the report would render without this call's rows.
                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Report by tax type: the same date filter as by day, plus Taxtype equal to the first
            ' character of ComboTaxtype's text.
            If RadioButton2.Checked = True Then     ' by taxtype
                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    ' Here the first status entry only removes the Presalestatus condition. The
                    ' tax type condition is applied in both branches.
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' For example, an item whose text is "1 …" filters Taxtype='1'. The value
                        ' is not passed through SqlText, because Mid returns at most one
                        ' character.
                        mSQL &= " And Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    ' The non-admin query keeps the policy restriction and DISTINCT-style grouping
                    ' of the by-day report and adds the same tax type condition.
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    Else
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                ' The table keeps the View_quotationpolicy name even though this option filters by
                ' tax type, because the template is bound by that source name.
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The tax type layout is loaded into the same myReport object, replacing whatever
                ' template it held before.
                mReportPath = myReportPath & "\Rep_quotationbytaxtype.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()
                ' This caption adds Label12's text and the full ComboTaxtype text after the date
                ' and status parts, so the printout shows the whole item text, not just the first
                ' character used in the filter.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label12.Text & ": " & ComboTaxtype.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton2.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If

            End If

            ' Report by customer sector code typed into TxtCode1. When the box is empty, LabelDes
            ' is cleared. Otherwise ShowData is called with the code before LabelDes.Text is read
            ' into the caption.
            If RadioButton3.Checked = True Then     ' by sector
                If TxtCode1.Text = "" Then : LabelDes.Text = ""
                Else : ShowData(TxtCode1.Text)
                End If

                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' An empty TxtCode1 is not rejected. It produces Arsectorcode='' and
                        ' matches only rows whose sector code is an empty string.
                        mSQL &= " And Arsectorcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Arsectorcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    ' Non-admin users get the sector filter on top of the Personcode/Policylevel
                    ' restriction. The view must therefore expose Arsectorcode even though that
                    ' column is not selected.
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Arsectorcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    Else
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Arsectorcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                ' The result is again stored as View_quotationpolicy for the sector template.
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_quotationbysector.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' The caption adds Label11's text, the typed sector code, a fixed description
                ' label and LabelDes.Text, in that order.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label11.Text & ": " & TxtCode1.Text & " รายละเอียด: " & LabelDes.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton3.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If


            ' Report by sale type: the day range plus Saletype equal to the first character of
            ' ComboSaletype's text, with the same admin and non-admin split as the other options.
            If RadioButton4.Checked = True Then    ' by saletype
                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' For example, an item whose text is "2 …" filters Saletype='2'. An empty
                        ' combo text compares against ''.
                        mSQL &= " And Saletype='" & Mid(ComboSaletype.Text, 1, 1) & "' "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Saletype='" & Mid(ComboSaletype.Text, 1, 1) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Saletype='" & Mid(ComboSaletype.Text, 1, 1) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    Else
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Saletype='" & Mid(ComboSaletype.Text, 1, 1) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days ,Docno "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_quotationbysaletype.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' This caption adds Label10's text and the full ComboSaletype text.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                           & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                           & Label10.Text & ": " & ComboSaletype.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton4.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Report by Dateline: the picked range is applied to the Dateline column instead of
            ' Days. Rows are still ordered by quotation day and then Docno.
            If RadioButton5.Checked = True Then    ' by dateline
                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        ' The same two pickers labelled by Label1 and Label2 serve as the Dateline
                        ' range here, so the caption's date part describes Dateline, not the
                        ' quotation day.
                        mSQL &= " Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        ' The non-admin column list also includes Dateline, and the Group By names
                        ' it too. Every selected column has to appear in the Group By for the
                        ' grouping to be accepted.
                        mSQL = "Select Docno,Days,Dateline, Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " Group by  Docno,Days,Dateline,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days ,Docno "
                    Else
                        mSQL = "Select Docno,Days,Dateline,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " Group by  Docno,Days,Dateline,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The Dateline template gets its data under the same View_quotationpolicy source
                ' name as the other single-table options.
                mReportPath = myReportPath & "\Rep_quotationbydateline.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton5.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Report by Sendday: the same pattern as the Dateline option, with the date range
            ' applied to Sendday and rows ordered by Days and Docno.
            If RadioButton6.Checked = True Then    ' by sendday
                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Sendday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Sendday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        ' Sendday is added to the selected and grouped columns so the template can
                        ' show the date that was filtered on.
                        mSQL = "Select Docno,Days,Sendday,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Sendday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " Group by  Docno,Days,Sendday,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    Else
                        mSQL = "Select Docno,Days,Sendday,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Sendday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " Group by  Docno,Days,Sendday,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_quotationbysendday.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                           & Label3.Text & ": " & ComboPresalestatus.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton6.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Report for one customer code typed into TxtCode1. LabelDes is cleared or ShowData is
            ' called exactly as in the sector option before the query is built.
            If RadioButton7.Checked = True Then         ' by arcode
                If TxtCode1.Text = "" Then : LabelDes.Text = ""
                Else : ShowData(TxtCode1.Text)
                End If

                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        ' The code is matched exactly through SqlText, so a value such as A'1 is
                        ' sent as 'A''1'. An empty box matches only rows with an empty Arcode.
                        mSQL &= " And Arcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Arcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Arcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    Else
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Arcode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_quotationbyarcode.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' This caption uses Label4 as the customer code label, followed by the code and
                ' LabelDes.Text.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label4.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton7.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Report for one salesperson code typed into TxtCode1, filtered on Salecode over the
            ' day range.
            If RadioButton8.Checked = True Then  ' by salecode
                If TxtCode1.Text = "" Then : LabelDes.Text = ""
                Else : ShowData(TxtCode1.Text)
                End If

                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Salecode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Salecode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Salecode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    Else
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Salecode='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_quotationbysalecode.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' Label8 labels the salesperson code here. The commission option below reuses it
                ' for the same field.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label8.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton8.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Report for one sales team code typed into TxtCode1, filtered on Saleteam over the
            ' day range.
            If RadioButton9.Checked = True Then   'by saleteam
                If TxtCode1.Text = "" Then : LabelDes.Text = ""
                Else : ShowData(TxtCode1.Text)
                End If

                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Saleteam='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    Else
                        mSQL = "Select * From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Saleteam='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Order By Days,Docno "
                    End If
                Else
                    If ComboPresalestatus.SelectedIndex = 0 Then
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Saleteam='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    Else
                        mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                        mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                        mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "' "
                        mSQL &= " And Saleteam='" & SqlText(TxtCode1.Text) & "' "
                        mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                        mSQL &= " Totalall,Presalestatus"
                        mSQL &= " Order By Days,Docno  "
                    End If
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_quotationbysaleteam.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' Label7 labels the team code here. The team commission option reuses it.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label7.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton9.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Report by payment status. Both branches fix Presalestatus to '3' and filter
            ' Paystatus by the first character of ComboPaystatus. ComboPresalestatus does not
            ' affect this query.
            If RadioButton10.Checked = True Then      ' by paystatus
                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    mSQL = "Select * From Quotationhead "
                    mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The admin branch has no status-combo branching, unlike the earlier options.
                    ' The '3' condition and the Paystatus condition always apply.
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Paystatus='" & Mid(ComboPaystatus.Text, 1, 1) & "' "
                    mSQL &= " Order By Days,Docno "
                Else
                    ' Non-admin users get the same fixed '3' and Paystatus conditions inside the
                    ' policy restriction, with the usual DISTINCT-style grouping.
                    mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                    mSQL &= " Totalall,Presalestatus From View_quotationpolicy "
                    mSQL &= " Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1' ) "
                    mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Paystatus='" & Mid(ComboPaystatus.Text, 1, 1) & "' "
                    mSQL &= " Group by  Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalamount,Totalreduce,Totaltrade,Totaltax, "
                    mSQL &= " Totalall,Presalestatus"
                    mSQL &= " Order By Days,Docno  "
                End If

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotationpolicy")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotationpolicy").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_quotationbypaystatus.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' The caption still prints ComboPresalestatus.Text even though the query ignores
                ' it, followed by Label9's text and the ComboPaystatus text.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label9.Text & ": " & ComboPaystatus.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton10.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Commission report for one salesperson. Unlike the options above, the DataSet is not
            ' filled by the main query. An empty table with the needed columns is built first,
            ' then rows read from a DataReader are copied into it.
            If RadioButton11.Checked = True Then    ' by saleCommission
                If TxtCode1.Text = "" Then : LabelDes.Text = ""
                Else : ShowData(TxtCode1.Text)
                End If

                ' The connection is closed and reopened with the same connection string, so this
                ' block starts on a freshly opened connection whatever an earlier step left
                ' behind.
                If myConn.State = ConnectionState.Open Then myConn.Close()
                myConn.ConnectionString = myStrConn
                myConn.Open()

                ' The Docno='Blank' filter serves only to give Fill the column layout of
                ' View_quotation. The resulting table gets its columns, including Amount, and
                ' normally no rows.
                mSQL = " Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall,Amount,"
                mSQL &= " Remain,Paystatus,Salecode,Salename From View_quotation  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotation")

                ' mDataTable refers to the table inside mDataSet, so the rows added to it below
                ' are what RegData passes to the template.
                mDataTable = mDataSet.Tables("View_quotation")

                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    ' Amount is summed per document and aliased Amounts. Every other selected
                    ' column is in the Group By, so each document yields one row with its total
                    ' amount. Only rows with Presalestatus '3' and Commission 'Y' count.
                    mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall,Sum(Amount) As Amounts, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename From View_quotation "
                    mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Commission='Y' "
                    mSQL &= " And Salecode='" & SqlText(TxtCode1.Text) & "' "
                    mSQL &= " Group by Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename "
                    mSQL &= " Order By Days "
                    ' myCmd is a shared command object reused by each reader-based query in this
                    ' method. CommandText and Connection are reset here before every
                    ' ExecuteReader.
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    ' Read returns False once the rows run out, so the loop body runs once per
                    ' result row. HasRows is always True inside the loop.
                    While mySqldr.Read = True
                        If mySqldr.HasRows = True Then
                            ' Rows with an empty Salecode are not copied, so the template never
                            ' receives a line without a salesperson.
                            If mySqldr.Item("Salecode") <> "" Then
                                mRowFrom = mDataTable.NewRow
                                mRowFrom("Docno") = mySqldr.Item("Docno")
                                mRowFrom("Days") = mySqldr.Item("Days")
                                mRowFrom("Arcode") = mySqldr.Item("Arcode")
                                mRowFrom("Artitle") = mySqldr.Item("Artitle")
                                mRowFrom("Arname") = mySqldr.Item("Arname")
                                mRowFrom("Arsectordes") = mySqldr.Item("Arsectordes")
                                mRowFrom("Saletype") = mySqldr.Item("Saletype")
                                mRowFrom("Taxtype") = mySqldr.Item("Taxtype")
                                mRowFrom("Totalall") = mySqldr.Item("Totalall")
                                ' The summed alias Amounts is written into the schema's Amount
                                ' column. The template therefore sees the per-document total under
                                ' the original column name.
                                mRowFrom("Amount") = mySqldr.Item("Amounts")
                                mRowFrom("Remain") = mySqldr.Item("Remain")
                                mRowFrom("Paystatus") = mySqldr.Item("Paystatus")
                                mRowFrom("Salecode") = mySqldr.Item("Salecode")
                                mRowFrom("Salename") = mySqldr.Item("Salename")
                                mDataTable.Rows.Add(mRowFrom)
                            End If
                        End If
                    End While

                    ' The reader is closed before the empty-result check and before the connection
                    ' can be used again. Most providers allow only one open reader per connection.
                    mySqldr.Close()
                Else
                    ' The non-admin rule is expressed with a subquery instead of the policy view:
                    ' a document qualifies when its Policylevel is '1' or when Quotationpolicy
                    ' lists it for the user's person code.
                    mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall,Sum(Amount) As Amounts, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename From View_quotation "
                    mSQL &= " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode='" & SqlText(myUserCode) & "' )) "
                    mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Commission='Y' "
                    mSQL &= " And Salecode='" & SqlText(TxtCode1.Text) & "' "
                    mSQL &= " Group by Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename "
                    mSQL &= " Order By Days "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    While mySqldr.Read = True
                        ' The non-admin loop copies rows with the same non-empty Salecode rule and
                        ' the same Amounts to Amount mapping as the admin loop.
                        If mySqldr.Item("Salecode") <> "" Then
                            mRowFrom10 = mDataTable.NewRow
                            mRowFrom10("Docno") = mySqldr.Item("Docno")
                            mRowFrom10("Days") = mySqldr.Item("Days")
                            mRowFrom10("Arcode") = mySqldr.Item("Arcode")
                            mRowFrom10("Artitle") = mySqldr.Item("Artitle")
                            mRowFrom10("Arname") = mySqldr.Item("Arname")
                            mRowFrom10("Arsectordes") = mySqldr.Item("Arsectordes")
                            mRowFrom10("Saletype") = mySqldr.Item("Saletype")
                            mRowFrom10("Taxtype") = mySqldr.Item("Taxtype")
                            mRowFrom10("Totalall") = mySqldr.Item("Totalall")
                            mRowFrom10("Amount") = mySqldr.Item("Amounts")
                            mRowFrom10("Remain") = mySqldr.Item("Remain")
                            mRowFrom10("Paystatus") = mySqldr.Item("Paystatus")
                            mRowFrom10("Salecode") = mySqldr.Item("Salecode")
                            mRowFrom10("Salename") = mySqldr.Item("Salename")
                            mDataTable.Rows.Add(mRowFrom10)
                        End If
                    End While
                    mySqldr.Close()
                End If

                ' The check counts the rows actually added to View_quotation. An empty result in
                ' print mode shows the not-found message and exits.
                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The salesperson commission layout reads its rows from the View_quotation source
                ' registered below.
                mReportPath = myReportPath & "\Rep_quotationbysalecodeall.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' The caption reuses the salesperson label Label8 and still shows
                ' ComboPresalestatus.Text, although the query always uses status '3'.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label8.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton11.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Commission report for one sales team. It repeats the salesperson commission flow,
            ' with Saleteam in place of Salecode as the filter.
            If RadioButton12.Checked = True Then    ' by saleCommission 
                If TxtCode1.Text = "" Then : LabelDes.Text = ""
                Else : ShowData(TxtCode1.Text)
                End If

                ' The connection is reopened for the same reason as in the salesperson commission
                ' option.
                If myConn.State = ConnectionState.Open Then myConn.Close()
                myConn.ConnectionString = myStrConn
                myConn.Open()

                ' The same Docno='Blank' schema query provides an empty View_quotation table with
                ' the fourteen columns copied below.
                mSQL = " Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall,Amount,"
                mSQL &= " Remain,Paystatus,Salecode,Salename From View_quotation  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotation")

                mDataTable = mDataSet.Tables("View_quotation")

                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall,Sum(Amount) As Amounts, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename From View_quotation "
                    mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Commission='Y' "
                    ' Rows are filtered by team, but grouping still includes Salecode and
                    ' Salename. One row comes back per document and salesperson within the team.
                    mSQL &= " And Saleteam='" & SqlText(TxtCode1.Text) & "' "
                    mSQL &= " Group by Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename "
                    mSQL &= " Order By Days "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    While mySqldr.Read = True
                        If mySqldr.HasRows = True Then
                            ' Rows are skipped when their salesperson code is empty, as in the
                            ' other commission loops.
                            If mySqldr.Item("Salecode") <> "" Then
                                mRowFrom10 = mDataTable.NewRow
                                mRowFrom10("Docno") = mySqldr.Item("Docno")
                                mRowFrom10("Days") = mySqldr.Item("Days")
                                mRowFrom10("Arcode") = mySqldr.Item("Arcode")
                                mRowFrom10("Artitle") = mySqldr.Item("Artitle")
                                mRowFrom10("Arname") = mySqldr.Item("Arname")
                                mRowFrom10("Arsectordes") = mySqldr.Item("Arsectordes")
                                mRowFrom10("Saletype") = mySqldr.Item("Saletype")
                                mRowFrom10("Taxtype") = mySqldr.Item("Taxtype")
                                mRowFrom10("Totalall") = mySqldr.Item("Totalall")
                                mRowFrom10("Amount") = mySqldr.Item("Amounts")
                                mRowFrom10("Remain") = mySqldr.Item("Remain")
                                mRowFrom10("Paystatus") = mySqldr.Item("Paystatus")
                                mRowFrom10("Salecode") = mySqldr.Item("Salecode")
                                mRowFrom10("Salename") = mySqldr.Item("Salename")
                                mDataTable.Rows.Add(mRowFrom10)
                            End If
                        End If
                    End While

                    ' The reader is closed so the connection is free before the template is
                    ' loaded.
                    mySqldr.Close()
                Else
                    mSQL = "Select Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall,Sum(Amount) As Amounts, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename From View_quotation "
                    ' Non-admin visibility uses the same Policylevel/Quotationpolicy subquery as
                    ' the salesperson commission option.
                    mSQL &= " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode='" & SqlText(myUserCode) & "' )) "
                    mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Commission='Y' "
                    mSQL &= " And Saleteam='" & SqlText(TxtCode1.Text) & "' "
                    mSQL &= " Group by Docno,Days,Arcode,Artitle,Arname,Arsectordes,Saletype,Taxtype,Totalall, "
                    mSQL &= " Remain,Paystatus,Salecode,Salename "
                    mSQL &= " Order By Days "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    While mySqldr.Read = True
                        If mySqldr.Item("Salecode") <> "" Then
                            mRowFrom10 = mDataTable.NewRow
                            mRowFrom10("Docno") = mySqldr.Item("Docno")
                            mRowFrom10("Days") = mySqldr.Item("Days")
                            mRowFrom10("Arcode") = mySqldr.Item("Arcode")
                            mRowFrom10("Artitle") = mySqldr.Item("Artitle")
                            mRowFrom10("Arname") = mySqldr.Item("Arname")
                            mRowFrom10("Arsectordes") = mySqldr.Item("Arsectordes")
                            mRowFrom10("Saletype") = mySqldr.Item("Saletype")
                            mRowFrom10("Taxtype") = mySqldr.Item("Taxtype")
                            mRowFrom10("Totalall") = mySqldr.Item("Totalall")
                            mRowFrom10("Amount") = mySqldr.Item("Amounts")
                            mRowFrom10("Remain") = mySqldr.Item("Remain")
                            mRowFrom10("Paystatus") = mySqldr.Item("Paystatus")
                            mRowFrom10("Salecode") = mySqldr.Item("Salecode")
                            mRowFrom10("Salename") = mySqldr.Item("Salename")
                            mDataTable.Rows.Add(mRowFrom10)
                        End If
                    End While
                    mySqldr.Close()
                End If

                If mChkprintdata = "P" Then
                    ' The empty check looks at the View_quotation table filled by hand, not at an
                    ' adapter result.
                    If mDataSet.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' A separate path variable holds the team commission template. It is used in the
                ' same way as mReportPath.
                mReportPath9 = myReportPath & "\Rep_quotationbysaleteamall.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath9)
                myReport.Compile()

                ' Label7 labels the team code in the caption.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " " _
                                                            & Label7.Text & ": " & TxtCode1.Text & "  " & LabelDes.Text & "  "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton12.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Commission summary per salesperson over the day range. For each salesperson it shows
            ' commissionable Amount, plus Totalall and Remain summed over all of that person's
            ' quotations in the range.
            If RadioButton13.Checked = True Then    ' by employee commission
                If TxtCode1.Text = "" Then : LabelDes.Text = ""
                Else : ShowData(TxtCode1.Text)
                End If

                ' The schema query here yields a five-column empty table matching the fields the
                ' summary rows fill.
                mSQL = " Select Totalall,Amount,Remain,Salecode,Salename  "
                mSQL &= "  From View_quotation  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_quotation")

                mDataTable = mDataSet.Tables("View_quotation")

                If myUserLevel = "A" Then  ' กรณีเป็น Admin จะดูของคนอื่นได้ด้วย
                    ' One row per salesperson: the sum of Amount over quotations with status '3'
                    ' and Commission 'Y', ordered by Salecode.
                    mSQL = "Select Sum(Amount) As Amounts,Salecode,Salename "
                    mSQL &= " From View_quotation "
                    mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Commission='Y' "
                    mSQL &= " Group by Salecode,Salename  "
                    mSQL &= " Order By Salecode "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    ' Parallel arrays with bounds 0 to 500, so they hold 501 entries each. The
                    ' same index ties together one salesperson's amount (X), Totalall sum (XX),
                    ' Remain sum (YY), code and name. A 502nd salesperson raises an index
                    ' exception, which the Catch turns into the error message.
                    Dim XX(500), X(500), YY(500) As Decimal
                    Dim Azsalecode(500), Azsalename(500) As String
                    Dim I, J As Integer

                    I = 0
                    J = 0
                    While mySqldr.Read = True
                        X(I) = mySqldr.Item("Amounts")

                        Azsalecode(I) = mySqldr.Item("Salecode")
                        Azsalename(I) = mySqldr.Item("Salename")
                        I = I + 1
                    End While

                    For J = 0 To I
                        ' The previous reader is closed at the start of each pass, because a new
                        ' ExecuteReader on the same connection needs the earlier reader closed. On
                        ' the first pass this closes the reader left open by the amount loop.
                        mySqldr.Close()
                        ' These totals come from Quotationhead filtered only by date and
                        ' salesperson, without the status '3' and Commission 'Y' conditions.
                        ' Totalall and Remain therefore cover all of the salesperson's quotations
                        ' in the range.
                        mSQL = "Select Sum(Totalall) As Totalalls, Sum(Remain) As Remains From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And  Salecode='" & SqlText(Azsalecode(J)) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            mySqldr = .ExecuteReader()
                        End With
                        ' An aggregate without Group By returns one row, so a single Read
                        ' positions on it. With no matching quotations the sums are NULL.
                        mySqldr.Read()

                        If mySqldr.HasRows = True Then
                            ' NULL sums become 0. A salesperson with no quotations in the range
                            ' therefore shows Totalall 0 and Remain 0 instead of failing the
                            ' Decimal conversion.
                            If IsDBNull(mySqldr.Item("Totalalls")) = True Then
                                XX(J) = 0
                            Else
                                XX(J) = mySqldr.Item("Totalalls")
                            End If

                            If IsDBNull(mySqldr.Item("Remains")) = True Then
                                YY(J) = 0
                            Else
                                YY(J) = mySqldr.Item("Remains")
                            End If
                        End If
                    Next

                    For J = 0 To I
                        If mySqldr.HasRows = True Then
                            If Trim(Azsalecode(J)).Length <> 0 Then
                                mRowFrom = mDataTable.NewRow
                                mRowFrom.Item("Totalall") = XX(J)
                                mRowFrom.Item("Amount") = X(J)
                                mRowFrom.Item("Remain") = YY(J)
                                mRowFrom.Item("Salecode") = Azsalecode(J)
                                mRowFrom.Item("Salename") = Azsalename(J)
                                mDataTable.Rows.Add(mRowFrom)
                            End If
                        End If
                    Next
                    ' This closes the last totals reader, which stayed open through the
                    ' row-building loop.
                    mySqldr.Close()

                Else
                    ' Non-admin users restrict the commissionable Amount sum with the
                    ' Policylevel/Quotationpolicy subquery. The rest of the flow matches the admin
                    ' branch.
                    mSQL = "Select Sum(Amount) As Amounts,Salecode,Salename "
                    mSQL &= " From View_quotation "
                    mSQL &= " Where (Policylevel='1' Or Docno in(Select Docno From Quotationpolicy Where Personcode='" & SqlText(myUserCode) & "' )) "
                    mSQL &= " And Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mSQL &= " And Presalestatus='3' "
                    mSQL &= " And Commission='Y' "
                    mSQL &= " Group by Salecode,Salename "
                    mSQL &= " Order By Salecode "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    ' Separate arrays with the same 0 to 500 bounds and index pairing as the admin
                    ' branch, named for Totalall, Amount and Remain.
                    Dim XTotal(500), Xamount(500), XRemain(500) As Decimal
                    Dim Xsalecode(500), Xsalename(500) As String
                    Dim I, J As Integer

                    I = 0
                    J = 0
                    While mySqldr.Read = True
                        Xamount(I) = mySqldr.Item("Amounts")

                        Xsalecode(I) = mySqldr.Item("Salecode")
                        Xsalename(I) = mySqldr.Item("Salename")
                        I = I + 1
                    End While

                    For J = 0 To I
                        mySqldr.Close()
                        ' As in the admin branch, the Totalall and Remain sums are not limited by
                        ' the user's policy rows or by commission status. Only date and
                        ' salesperson code apply.
                        mSQL = "Select Sum(Totalall) As Totalalls, Sum(Remain) As Remains From Quotationhead "
                        mSQL &= " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mSQL &= " And  Salecode='" & SqlText(Xsalecode(J)) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            mySqldr = .ExecuteReader()
                        End With
                        mySqldr.Read()

                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Totalalls")) = True Then
                                XTotal(J) = 0
                            Else
                                XTotal(J) = mySqldr.Item("Totalalls")
                            End If

                            If IsDBNull(mySqldr.Item("Remains")) = True Then
                                XRemain(J) = 0
                            Else
                                XRemain(J) = mySqldr.Item("Remains")
                            End If
                        End If
                    Next

                    ' Rows are assembled exactly as in the admin branch, skipping the empty code
                    ' at index I.
                    For J = 0 To I
                        If mySqldr.HasRows = True Then
                            If Trim(Xsalecode(J)).Length <> 0 Then
                                mRowFrom = mDataTable.NewRow
                                mRowFrom.Item("Totalall") = XTotal(J)
                                mRowFrom.Item("Amount") = Xamount(J)
                                mRowFrom.Item("Remain") = XRemain(J)
                                mRowFrom.Item("Salecode") = Xsalecode(J)
                                mRowFrom.Item("Salename") = Xsalename(J)
                                mDataTable.Rows.Add(mRowFrom)
                            End If
                        End If
                    Next
                    mySqldr.Close()
                End If

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_quotation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The summary template receives the per-salesperson rows under the View_quotation
                ' source name.
                mReportPath = myReportPath & "\Rep_quotationbysaleall.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' The caption carries only the date range and status text, because this report has
                ' no single code filter.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                            & Label3.Text & ": " & ComboPresalestatus.Text & " "

                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton13.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Customer list for a mailing printout: Arcode rows between the codes in TxtCode2 and
            ' TxtCode3. The date and status controls do not affect this query.
            If RadioButton14.Checked = True Then    ' by arcode  for sendmail
                mSQL = "Select * From Arcode"
                ' Between compares codes as strings and includes both ends. For example, A001 to
                ' A010 also includes A0015, because it sorts between them. If TxtCode2 sorts after
                ' TxtCode3, no rows match.
                mSQL &= " Where Arcode Between '" & SqlText(TxtCode2.Text) & "' And '" & SqlText(TxtCode3.Text) & "' "
                mSQL &= " Order By Arcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                mDataSet = New DataSet
                ' This option fills a table named Arcode, the source name its template expects.
                myAdapter.Fill(mDataSet, "Arcode")

                If mChkprintdata = "P" Then
                    If mDataSet.Tables("Arcode").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportPath = myReportPath & "\Rep_sendmail.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportPath)
                myReport.Compile()

                ' The caption still shows the date range and status text although neither filters
                ' the customer list.
                myReport("ShowCondition") = Label1.Text & ": " & Txtdaybegin.DateTime.Date & "  " & Label2.Text & ": " & Txtdayend.DateTime.Date & " " _
                                                           & Label3.Text & ": " & ComboPresalestatus.Text & " "
                myReport("Companyname") = myCompanyName
                ' Unlike the quotation reports, this template also receives both address lines,
                ' the telephone under the key CompanyTel and the company website.
                myReport("CompanyAddr1") = myCompanyAddr1
                myReport("CompanyAddr2") = myCompanyAddr2
                myReport("CompanyTel") = myCompanyTel
                myReport("CompanyWeb") = myCompanyWeb

                myReport("Printname") = myUserName

                myReport("Showtitle") = RadioButton14.Text

                myReport.RegData(mDataSet)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If

            End If

            ' The connection is closed once every checked block has finished. The Finally block
            ' closes it again, which has no further effect.
            myConn.Close()
        Catch ex As Exception
            ' Any exception from connecting, querying, loading or compiling a template stops the
            ' remaining blocks. The provider's or report engine's message is shown after the
            ' mErrorMsg prefix.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs after normal completion, after an error and after each early Exit Sub, so the
            ' cursor is always restored and the connection released.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
