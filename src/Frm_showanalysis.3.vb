' Reads the current user's permission row for this form, and builds a chart of this year's
' quotation counts by presale status. Both methods choose connection and command classes from
' myDatabasetype: 0 is OLE DB, 1 is SQL Server and 2 is MySQL. They share the form fields myConn,
' myCmd and mySqldr, and each opens and closes the connection itself. The chart method collects
' its rows in a DataTable first and then copies them into the first chart series.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the Permission row for myUserCode and this form's Name, and stores the Canopen,
    ''' Canprint and Candesign flags in form fields. A "N" print flag disables the print button.
    ''' </summary>
    Private Sub CleckPermission()
        '--------Cleck permission by Code 20080609(Begin)-----------------
        Select Case myDatabasetype
            ' The provider chosen here also decides the placeholder style used in the query below.
            Case 0  '0=MDB
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDbCommand
            Case 1  '1=Mssql
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2  '2=MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        '------------------------------------------------------

        Dim mScript, mFormName As String
        mScript = "" : mFormName = Me.Name

        Try
            With myConn
                ' The connection is closed first because ADO.NET connections refuse a new
                ' ConnectionString while they are open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mUserParam As String
            ' OLE DB binds "?" placeholders by position, so the parameter name is ignored there.
            ' SqlClient and MySQL bind by the name "@Personcode".
            If myDatabasetype = 0 Then mUserParam = "?" Else mUserParam = "@Personcode"
            mScript = "Select * From Permission Where Personcode=" & mUserParam & " "
            mScript += "And Formname='" & mFormName & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mScript
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string before it is bound.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                mySqldr = .ExecuteReader
            End With

            '-----------------------------------------------------
            mySqldr.Read()
            With mySqldr
                ' Read runs before HasRows is checked, and only the first matching row is used.
                ' With no matching row, the flag fields and the button keep their previous state.
                If (.HasRows = True) Then
                    ' ToUpper makes the later "N" tests ignore case.
                    mCanopen = .Item("Canopen").ToString.ToUpper
                    mCanprint = .Item("Canprint").ToString.ToUpper
                    mCandesign = .Item("Candesign").ToString.ToUpper

                    If mCanprint = "N" Then
                        ToolStripPrint.Enabled = False
                    End If

                    If mCandesign = "N" Then
                    End If

                    If mCanopen = "N" Then
                        myConn.Close()
                    End If
                End If
            End With
            '---------------------------------------------
            myConn.Close()
        Catch ex As Exception
            ' Errors are shown with the mErrorMsg prefix and are not rethrown, so the caller
            ' carries on.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Counts this year's quotations for each of presale statuses 1 to 4. It stores each label,
    ''' count and share of the year's total in a DataTable, then adds one chart point per row.
    ''' </summary>
    Private Sub GenChartQstatus()
        Select Case myDatabasetype
            Case 0  '0=MDB
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDbCommand
            Case 1  '1-Mssql
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2  '2=MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim MyDs As DataSet
        Dim LineStatus As Integer
        Dim TotelDoc As String
        Dim YearDoc As Integer
        Dim mScript As String
        Dim mTable As DataTable
        Dim mStatus, mYeartoshow, mRate As String
        Dim mpercent As Decimal
        Dim mRow, mNewRow As DataRow
        Dim mDate As DateTime

        mScript = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mDate = Now
            YearDoc = mDate.Year
            ' Years above 2500 are reduced by 543 before filtering, so 2567 becomes 2024.
            If YearDoc > 2500 Then YearDoc -= 543
            ' The aliases give the DataTable the columns Showstatus, Showquan and Showpercent,
            ' which the status rows below are added to.
            mScript = " Select Docno as Showstatus,Remain As Showquan,Remain As Showpercent "
            mScript &= " From Quotationhead  Where Docno='Blank'"


            Select Case myDatabasetype
                Case 0  'MDB
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mScript, myConn)
                Case 1  'mssql
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mScript, myConn)
                Case 2  '2=MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mScript, myConn)
            End Select
            MyDs = New DataSet
            myAdapter.Fill(MyDs, "QStatus")
            mTable = MyDs.Tables("QStatus")

            '-----------Select Total Document----------------
            mScript = "Select  Count(Docno) As Docnos  From Quotationhead "
            ' YearDoc is concatenated into the SQL as a bare number and matched against
            ' Year(Days).
            mScript &= " Where Year(Days) =" & YearDoc & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mScript
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            With mySqldr
                If (.HasRows = True) Then
                    ' A COUNT query returns one row even when nothing matches, so this branch
                    ' normally runs. TotelDoc is a String, and VB converts it back to a number in
                    ' the tests below.
                    TotelDoc = .Item("Docnos")
                Else
                    TotelDoc = 0
                End If
            End With
            '-------------------------------------------------
            mySqldr.Close()
            '-----------------------------------------------------
            mStatus = "" : mYeartoshow = ""
            ' Status codes 1 to 4 map to the labels mBid, mPending, mApproval and mNotapproval.
            ' mStatus holds the code as text and is compared numerically.
            For LineStatus = 1 To 4
                mStatus = LineStatus
                If mStatus = 1 Then
                    mYeartoshow = mBid
                ElseIf mStatus = 2 Then
                    mYeartoshow = mPending
                ElseIf mStatus = 3 Then
                    mYeartoshow = mApproval
                ElseIf mStatus = 4 Then
                    mYeartoshow = mNotapproval
                End If

                mScript = "Select Count(Docno) As Docnos  "
                ' The status is quoted, so Presalestatus is compared as text.
                mScript &= " From Quotationhead  Where Presalestatus= '" & mStatus & "' "
                mScript &= " And Year(Days) =" & YearDoc & "  "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mScript
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                With mySqldr
                    If (.HasRows = True) Then
                        mNewRow = mTable.NewRow
                        mNewRow("Showstatus") = mYeartoshow
                        mNewRow("Showquan") = .Item("Docnos")
                        If TotelDoc <> 0 Then
                            ' For example, 5 of 20 quotations gives 5*100/20 = 25.
                            mNewRow("Showpercent") = (.Item("Docnos") * 100) / TotelDoc
                        Else
                            ' When there are no quotations this year, the share is 0 instead of a
                            ' division by zero.
                            mNewRow("Showpercent") = 0.0
                        End If
                        mTable.Rows.Add(mNewRow)

                    End If
                End With
                ' The reader must be closed before myCmd executes again on the same connection.
                mySqldr.Close()
            Next

            With ChartQStatus
                .Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
                .Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical

                ' Each row becomes a point whose argument is column 0, the label, and whose value
                ' is column 1, Showquan.
                For LineStatus = 0 To mTable.Rows.Count - 1
                    mRow = mTable.Rows(LineStatus)
                    mRate = mRow.Item(0).ToString
                    mpercent = mRow.Item(1).ToString
                    .Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(mRate, Convert.ToDouble(mpercent)))
                Next

                ' The chart orders the points by ascending value, not by status code.
                .Series(0).SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.Ascending
                .Series(0).SeriesPointsSortingKey = DevExpress.XtraCharts.SeriesPointKey.Value_1

            End With
            '--------------------------------------------------------
            myConn.Close()
        Catch ex As Exception
            ' Errors go to a message box, and the connection is closed so the next call can reopen
            ' it.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
