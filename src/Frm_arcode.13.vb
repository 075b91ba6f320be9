' Loads two header/detail grid pairs for one customer code: appointments and quotations. Each Show
' method opens a connection of the configured database kind and probes for header rows with a data
' reader. If rows exist, it runs the same query again through a data adapter into a new DataSet
' and binds the header grid. It then binds an empty detail table, so the detail grid has columns
' but no rows until a header row is clicked. Clicking a header row reloads the detail grid with
' that row's Docno. Connection, reader and adapter are shared form fields that each method
' replaces, and each method closes the connection in its Finally block.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the appointment headers for one customer into the upper grid and clears the detail
    ''' grid to an empty table with the detail columns. With no matching rows, both grids are
    ''' emptied.
    ''' </summary>
    Private Sub ShowArappoint(ByVal SeekCode As String)
        ' Provider classes follow myDatabasetype, so the same SQL text runs through OleDb,
        ' SqlClient or MySqlClient. A type outside these three cases leaves myConn and myCmd as
        ' they were.
        Select Case myDatabasetype
            Case enuDatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case enuDatabaseType.MSSQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case enuDatabaseType.MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySQL As String = ""
        Dim Adören As OleDb.OleDbDataReader
        Dim Msdrän As System.Data.SqlClient.SqlDataReader
        Dim DrÄn As MySql.Data.MySqlClient.MySqlDataReader
        Dim ds As DataSet
        Try
            With myConn
                ' ConnectionString can only be assigned while the connection is closed, so any
                ' open state is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Level "A" reads every header for the customer straight from the table. Any other
            ' level reads the policy view, limited to rows whose Personcode is the user's or whose
            ' Policylevel is '1'.
            If myUserLevel = "A" Then
                mySQL = "Select * From Arappointhead  Where Arcode=@SeekCode  Order by Docno"
            Else
                mySQL = "Select * From View_arappointpolicy Where (Personcode=@UserCode Or Policylevel='1') "
                mySQL &= " And Arcode=@SeekCode  Order by Docno"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' Concatenating with "" turns a Nothing user code into an empty string, so the
                ' parameter always gets a string value.
                If myUserLevel <> "A" Then .Parameters.AddWithValue("@UserCode", "" & myUserCode)
                .Parameters.AddWithValue("@SeekCode", "" & SeekCode)
                ' The reader is only a probe for rows. HasRows reports whether the result set has
                ' any row, whatever the single Read returned.
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' The reader must be closed before the adapter uses the same open connection,
                ' since these providers allow one open reader per connection by default.
                mySqldr.Close()
                ' The header query runs a second time through a new command. The parameters added
                ' to myCmd belong to that command, so they are added again below.
                Select Case myDatabasetype
                    Case enuDatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case enuDatabaseType.MSSQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case enuDatabaseType.MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@UserCode", "" & myUserCode)
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", "" & SeekCode)

                ds = New DataSet
                ' Because the connection is already open, Fill leaves it open for the detail fill
                ' that follows on the same connection.
                myAdapter.Fill(ds, "Arappointhead")
                GridControlArappoint.DataSource = ds.Tables("Arappointhead")

                ' This query is run for its columns only. It returns no rows as long as no detail
                ' row has this Docno, giving the detail grid an empty table with the right
                ' columns.
                mySQL = "Select * From Arappointdetail Where Docno='XXBLANKXX'"
                Select Case myDatabasetype
                    Case enuDatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case enuDatabaseType.MSSQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case enuDatabaseType.MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                ' The empty detail table is added to the same DataSet as the headers under its own
                ' table name.
                myAdapter.Fill(ds, "Arappointdetail")
                GridControlArappointDetail.DataSource = ds.Tables("Arappointdetail")
            Else
                mySqldr.Close()
                ' Both grids are cleared so rows from a previously shown customer do not stay on
                ' screen.
                GridControlArappoint.DataSource = Nothing
                GridControlArappointDetail.DataSource = Nothing
            End If
        Catch ex As Exception
            ' Any failure is shown as a warning prefixed with mErrorMsg. Grids bound before the
            ' failure keep their data.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on every path through the Try, including after an error.
            myConn.Close()
        End Try

    End Sub

    Private Sub GridViewArappoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewArappoint.Click
        ' With no header rows there is nothing focused, so the handler returns before opening a
        ' connection.
        If GridViewArappoint.RowCount = 0 Then Exit Sub
        Select Case myDatabasetype
            Case enuDatabaseType.Access
                myConn = New OleDb.OleDbConnection
            Case enuDatabaseType.MSSQL
                myConn = New SqlClient.SqlConnection
            Case enuDatabaseType.MySQL
                myConn = New MySqlConnection
        End Select

        Dim mySQL As String = ""
        Dim ds As DataSet
        Try
            ' Cursor.Current is not restored here; WinForms resets it after the handler returns
            ' and messages are processed again.
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            ' Detail rows of the clicked appointment come back in AppointItem order.
            mySQL = "Select * From Arappointdetail Where Docno=@Docno Order by AppointItem "
            Select Case myDatabasetype
                Case enuDatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case enuDatabaseType.MSSQL
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case enuDatabaseType.MySQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select
            ' The Docno comes from the focused header row. If that value is Nothing, concatenating
            ' with "" sends an empty string, which matches only detail rows with an empty Docno.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", "" & GridViewArappoint.GetFocusedRowCellValue("Docno"))

            ' A new DataSet per click replaces the detail grid's previous table instead of adding
            ' to it.
            ds = New DataSet
            myAdapter.Fill(ds, "Arappointdetail")
            GridControlArappointDetail.DataSource = ds.Tables("Arappointdetail")

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub TabPage8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage8.Enter
        ' The quotation grids are reloaded every time the tab is entered, using the current text
        ' of TxtArcode.
        ShowQuotation(TxtArcode.Text)
    End Sub

    Private Sub ShowQuotation(ByVal SeekCode As String)
        ' An empty code returns before any database work, leaving both quotation grids as they
        ' were.
        If SeekCode.Length = 0 Then Exit Sub

        Select Case myDatabasetype
            Case enuDatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case enuDatabaseType.MSSQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case enuDatabaseType.MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySQL As String = ""
        Dim Adören As OleDb.OleDbDataReader
        Dim Msdrän As System.Data.SqlClient.SqlDataReader
        Dim DrÄn As MySql.Data.MySqlClient.MySqlDataReader
        Dim ds As DataSet
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The access rule is the same as for appointments: level "A" sees all quotations for
            ' the customer, and other levels see only their own rows or rows with Policylevel '1'.
            If myUserLevel = "A" Then
                mySQL = "Select * From Quotationhead  Where Arcode=@SeekCode  Order by Docno"
            Else
                mySQL = "Select * From View_quotationpolicy Where (Personcode=@UserCode Or Policylevel='1') "
                mySQL &= " And Arcode=@SeekCode  Order by Docno"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                If myUserLevel <> "A" Then .Parameters.AddWithValue("@UserCode", "" & myUserCode)
                ' SeekCode is passed as is. The Length check above has already dereferenced it, so
                ' it cannot be Nothing here.
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' The probe reader is closed before the adapter reuses the connection, as in
                ' ShowArappoint.
                mySqldr.Close()

                Select Case myDatabasetype
                    Case enuDatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case enuDatabaseType.MSSQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case enuDatabaseType.MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue("@UserCode", "" & myUserCode)
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", SeekCode)

                ds = New DataSet
                myAdapter.Fill(ds, "Quotationhead")
                GridControlQuotation.DataSource = ds.Tables("Quotationhead")

                ' This returns the quotation detail columns with no rows, so the detail grid
                ' starts empty until a quotation is clicked.
                mySQL = "Select * From Quotationdetail Where Docno='XXBLANKXX'"
                Select Case myDatabasetype
                    Case enuDatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case enuDatabaseType.MSSQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case enuDatabaseType.MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.Fill(ds, "Quotationdetail")
                GridControlQuotationDetail.DataSource = ds.Tables("Quotationdetail")
            Else
                mySqldr.Close()
                ' With no quotations for this code, both grids are unbound rather than left
                ' showing an earlier customer.
                GridControlQuotation.DataSource = Nothing
                GridControlQuotationDetail.DataSource = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub GridViewQuotation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewQuotation.Click

        ' A click on an empty quotation grid returns early, because there is no focused Docno to
        ' look up.
        If GridViewQuotation.RowCount = 0 Then Exit Sub


        Select Case myDatabasetype
            Case enuDatabaseType.Access
                myConn = New OleDb.OleDbConnection
            Case enuDatabaseType.MSSQL
                myConn = New SqlClient.SqlConnection
            Case enuDatabaseType.MySQL
                myConn = New MySqlConnection
        End Select

        Dim mySQL As String = ""
        Dim ds As DataSet
        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            ' Detail lines of the focused quotation are returned in Item order.
            mySQL = "Select * From Quotationdetail Where Docno=@Docno Order by Item "
            Select Case myDatabasetype
                Case enuDatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case enuDatabaseType.MSSQL
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case enuDatabaseType.MySQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select
            ' The focused quotation's Docno selects the detail lines. A Nothing value becomes an
            ' empty string, as in the appointment handler.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", "" & GridViewQuotation.GetFocusedRowCellValue("Docno"))

            ds = New DataSet
            myAdapter.Fill(ds, "Quotationdetail")
            GridControlQuotationDetail.DataSource = ds.Tables("Quotationdetail")

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The connection is closed whether or not the fill succeeded.
            myConn.Close()
        End Try
    End Sub

End Class
