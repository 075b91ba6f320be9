' Loads the task records for the code typed in TxtArcode into two DevExpress grids, and turns
' numeric status codes into display text. Entering TabPage9 calls ShowTask, which fills the task
' header grid and binds the detail grid to the Taskdetail table. Clicking a task row then reloads
' the detail grid for that row's Docno. Both loaders choose OleDb, SqlClient or MySQL classes from
' myDatabasetype and build their SQL through ParamMark. They share the form-level myConn and
' myAdapter, opening the connection for each call and closing it in Finally.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports Infragistics.Win
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each check runs on its own, so at most one of them matches. A value other than "1" to "4"
    ''' keeps the grid's default text.
    ''' </summary>
    Private Sub RepositoryItemTextEdit1_CustomDisplayText(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs) Handles RepositoryItemTextEdit1.CustomDisplayText
        If e.Value = "1" Then e.DisplayText = mBid
        If e.Value = "2" Then e.DisplayText = mPending
        If e.Value = "3" Then e.DisplayText = mApproval
        If e.Value = "4" Then e.DisplayText = mNotApproval
    End Sub


    ''' <summary>
    ''' Maps codes "1" to "3" to the text held in the three fields; any other value keeps the
    ''' default text.
    ''' </summary>
    Private Sub RepositoryItemTextEdit2_CustomDisplayText(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs) Handles RepositoryItemTextEdit2.CustomDisplayText
        If e.Value = "1" Then e.DisplayText = mFullyPaid
        If e.Value = "2" Then e.DisplayText = mUnfunded
        If e.Value = "3" Then e.DisplayText = mSomePaid
    End Sub


    ''' <summary>
    ''' Reloads each time the tab is entered, so the grids follow the current TxtArcode text.
    ''' </summary>
    Private Sub TabPage9_Enter(sender As Object, e As System.EventArgs) Handles TabPage9.Enter
        ShowTask(TxtArcode.Text)
    End Sub


    Private Function ParamMark(ByVal Name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & Name
    End Function


    Private Sub ShowTask(ByVal SeekCode As String)
        ' An empty code returns before the grids are touched, so they keep whatever they last
        ' showed.
        If SeekCode.Length = 0 Then Exit Sub

        ' A new connection and command are created on every call, so parameters added by an
        ' earlier call do not build up on the command.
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

        Dim mSQLString As String = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" reads every Taskhead row for the code. Other users read View_taskpolicy,
            ' limited to rows with their own Personcode or with Policylevel '1'.
            If myUserLevel = "A" Then
                mSQLString = "Select * From Taskhead  Where Arcode=" & ParamMark("Arcode") & "  Order by Docno"
            Else
                mSQLString = "Select * From View_taskpolicy Where (Personcode=" & ParamMark("Personcode") & " Or Policylevel='1') "
                mSQLString = mSQLString & " And Arcode=" & ParamMark("Arcode") & "  Order by Docno"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQLString
                .Connection = myConn
                ' Personcode is added before Arcode to match the order of the markers in the SQL,
                ' which OleDb's positional "?" requires.
                If myUserLevel <> "A" Then .Parameters.AddWithValue("@Personcode", "" & myUserCode)
                .Parameters.AddWithValue("@Arcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' This Read only tests whether any row exists. The reader must be closed before Fill,
            ' because the adapter runs the same command again on the same connection.
            mySqldr.Read()

            ' When no task matches, both grids are cleared.
            If mySqldr.HasRows = True Then
                mySqldr.Close()

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        ' The adapter reuses myCmd together with its parameters, so the same
                        ' filtered query runs a second time to fill the DataSet.
                        myAdapter.SelectCommand = myCmd
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = myCmd
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = myCmd
                End Select
                Dim myDataSetp As New DataSet
                myAdapter.Fill(myDataSetp, "Taskhead")
                GridControlTask.DataSource = myDataSetp.Tables("Taskhead")


                ' Binds the detail grid to Taskdetail rows whose Docno equals a fixed literal;
                ' GridViewTask_Click replaces this table when a task row is clicked.
                mSQLString = "Select * From Taskdetail Where Docno='XXBLANKXX'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQLString, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQLString, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQLString, myConn)
                End Select

                myAdapter.Fill(myDataSetp, "Taskdetail")
                GridControlTaskDetail.DataSource = myDataSetp.Tables("Taskdetail")
            Else
                mySqldr.Close()
                GridControlTask.DataSource = Nothing
                GridControlTaskDetail.DataSource = Nothing
            End If

        Catch ex As Exception
            ' On any error the message is shown and the grids keep their previous sources; Finally
            ' still closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub


    Private Sub GridViewTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewTask.Click
        Dim mSQLString As String

        ' With no rows there is no focused Docno to read, so the handler exits.
        If GridViewTask.RowCount = 0 Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select


        mSQLString = ""
        Try
            ' Shows the wait cursor while the detail query runs.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mSQLString = "Select * From Taskdetail Where Docno=" & ParamMark("Docno") & " Order by Taskitem "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQLString, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQLString, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQLString, myConn)
            End Select
            ' Prefixing "" turns a Nothing or DBNull cell value into an empty string, so the
            ' parameter always receives a String.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", "" & GridViewTask.GetFocusedRowCellValue("Docno"))

            Dim myDataSetp As New DataSet
            myAdapter.Fill(myDataSetp, "Taskdetail")
            GridControlTaskDetail.DataSource = myDataSetp.Tables("Taskdetail")


        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Maps the codes "1" to "5" to the five status texts in the same way; unmatched values keep
    ''' the default text.
    ''' </summary>
    Private Sub RepositoryItemTextEdit3_CustomDisplayText(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs) Handles RepositoryItemTextEdit3.CustomDisplayText
        If e.Value = "1" Then e.DisplayText = mNostart
        If e.Value = "2" Then e.DisplayText = mDoing
        If e.Value = "3" Then e.DisplayText = mWait
        If e.Value = "4" Then e.DisplayText = mSuccess
        If e.Value = "5" Then e.DisplayText = mCancel
    End Sub
End Class
