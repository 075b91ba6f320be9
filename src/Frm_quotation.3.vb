' Sets up the quotation form's working data: it builds blank editing grids, proposes the next
' document number, decides whether the user may work on a quotation, and routes a save to adding
' or editing. Each routine picks the OleDb, SQL Server or MySQL provider from myDatabasetype, then
' opens myConn from myStrConn, runs its queries and closes the connection. The routines share the
' form-level myConn, myCmd, myAdapter and mySqldr, so each one replaces them rather than relying
' on a connection left open by another. Errors are shown in a message box prefixed with mErrorMsg,
' not rethrown.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the detail, policy and file grids to the column layouts of their tables, then pre-adds
    ''' empty rows (10 detail, 24 policy, 24 file) so the user can type straight into them.
    ''' </summary>
    Private Sub SetTemp()

        Dim i As Integer
        Dim jj As Integer
        Dim kk As Integer

        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value leaves myConn as it was, and
        ' the later calls would then use that earlier object.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mySQL As String = ""
        Dim mDs As DataSet

        Try

            With myConn
                ' Closing first lets the connection string be reassigned, since it cannot be
                ' changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'Detail
            mySQL = "Select * From Quotationdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            mDs = New DataSet
            ' A new DataSet per table means each grid gets its own DataTable, so the three grids
            ' never share one table.
            myAdapter.Fill(mDs, "Quotationdetail")
            GridControlDetail.DataSource = mDs.Tables("Quotationdetail")

            For i = 0 To 9
                With GridViewDetail
                    .AddNewRow()
                    ' Each new row's Item number is taken from the view's row count at the moment
                    ' the row is added, so rows are numbered in the order they are created.
                    .SetFocusedRowCellValue(.Columns("Item"), GridViewDetail.RowCount)
                    .SetFocusedRowCellValue(.Columns("Stcode"), "")
                    .SetFocusedRowCellValue(.Columns("Stdes"), "")
                    .SetFocusedRowCellValue(.Columns("Commission"), "1")
                    .SetFocusedRowCellValue(.Columns("Stcount"), "")
                    .SetFocusedRowCellValue(.Columns("SN"), "")
                    .SetFocusedRowCellValue(.Columns("Quan"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Price"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Sumprice"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Reduceitempercent"), 0.0)
                    .SetFocusedRowCellValue(.Columns("ReduceItem"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Amount"), 0.0)
                End With
            Next
            ' Moving to the first row after the adds leaves the focus at the top instead of on the
            ' last blank row.
            GridViewDetail.MoveFirst()

            mySQL = "Select * From Quotationpolicy Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            mDs = New DataSet
            myAdapter.Fill(mDs, "Quotationpolicy")
            GridControlPolicy.DataSource = mDs.Tables("Quotationpolicy")

            For jj = 0 To 23
                With GridViewPolicy
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Personcode"), "")
                    .SetFocusedRowCellValue(.Columns("Personname"), "")
                End With
            Next
            GridViewPolicy.MoveFirst()

            mySQL = "Select * From Quotationfile Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            mDs = New DataSet
            myAdapter.Fill(mDs, "Quotationfile")
            GridControlFile.DataSource = mDs.Tables("Quotationfile")

            For kk = 0 To 23
                With GridViewFile
                    .AddNewRow()
                    ' Qfileitem is numbered from the row count in the same way as the detail
                    ' grid's Item.
                    .SetFocusedRowCellValue(.Columns("Qfileitem"), GridViewFile.RowCount)
                    .SetFocusedRowCellValue(.Columns("Qfiledes"), "")
                    .SetFocusedRowCellValue(.Columns("Qfilepath"), "")
                End With
            Next
            GridViewFile.MoveFirst()

            ' The grids keep their DataTables after the connection closes, because Fill copies the
            ' rows into the DataSet.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' The flag is set before Rundoc runs, so whatever reads mChkrundoc later sees that the
        ' number was generated automatically.
        mChkrundoc = "Y"
        Rundoc()
        TxtDocno.Focus()
    End Sub

    ''' <summary>
    ''' Builds a proposed document number from the Docno settings table and writes it into TxtDocno.
    ''' Nothing is saved to the table here.
    ''' </summary>
    Private Sub Rundoc()


        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""
        Dim myDr As OleDbDataReader
        Dim mySqlReader As SqlClient.SqlDataReader
        Dim myMySqldr As MySql.Data.MySqlClient.MySqlDataReader

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first row of Docno is used. If the table is empty, TxtDocno keeps its
            ' current text.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Joins the Quotationdocref prefix with the RunDigit result for the stored run
                ' plus one. For example, a stored Quotationdocrun of 41 passes 42 to RunDigit.
                TxtDocno.Text = mySqldr.Item("Quotationdocref") & RunDigit(mySqldr.Item("Quotationdocrun") + 1)
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets mChkPolicy to say whether the current user may work on the quotation in TxtDocno. If a
    ''' query throws, mChkPolicy is False.
    ''' </summary>
    Private Sub ChkPolicy()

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

        Dim mySQL As String = ""
        Dim myDr As OleDb.OleDbDataReader
        Dim mySqlReader As SqlClient.SqlDataReader
        Dim myMysqldr As MySql.Data.MySqlClient.MySqlDataReader

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" users are allowed without any query, so the policy tables are not read for
            ' them.
            If myUserLevel = "A" Then
                mChkPolicy = True
            Else
                ' OleDb uses a positional "?" placeholder while the other providers use the named
                ' @Docno. The same AddWithValue call serves both.
                mySQL = "Select * From Quotationhead Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' If the quotation does not exist yet, the user is allowed, so a new document can
                ' always be created.
                If mySqldr.HasRows = True Then
                    mySqldr.Close()
                    ' Access is granted when some policy row for this Docno either names the
                    ' current user or has Policylevel '1'.
                    mySQL = "Select * From View_quotationpolicy Where (Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " Or Policylevel='1') "
                    mySQL = mySQL & " And Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        ' With OleDb the "?" markers are matched by position, so Personcode must
                        ' be added before Docno to follow their order in the SQL.
                        .Parameters.AddWithValue("@Personcode", myUserCode)
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = False Then
                        mChkPolicy = False
                    Else
                        mChkPolicy = True
                    End If
                    mySqldr.Close()
                Else
                    mChkPolicy = True
                End If
                mySqldr.Close()
            End If

        Catch ex As Exception
            mChkPolicy = False
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally closes the connection on both the success and error paths, unlike SetTemp
            ' and Rundoc, which close it in each branch.
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' A user who can neither add nor edit gets no save and no message. Because And evaluates
        ' both sides, both flags are always read.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub

        ' ChkMode reads the mode from the form caption: "A" routes to AddData and any other result
        ' to EditData. For example, a caption in add mode leads to an insert, not an update.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
