' Sets up and saves a task document form. SetTemp binds three grids (task items, policy persons,
' files) to tables read with a Docno 'Blank' filter and fills them with placeholder rows. Rundoc
' proposes the next document number, ChkPolicy sets the shared mChkPolicy flag to say whether the
' current user may act on the document, and SaveData sends a save to AddData or EditData. Each
' database routine builds a new connection of the kind chosen by myDatabasetype (0 OleDb, 1
' SqlClient, 2 MySql), opens it with myStrConn and closes it before returning. The shared fields
' myConn, myCmd, myAdapter and mySqldr are overwritten on every call, and errors go to a message
' box prefixed with mErrorMsg rather than being rethrown.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

#Region "SetTemp"
    ''' <summary>
    ''' Each grid gets the columns of its table from a select filtered on Docno 'Blank', and the
    ''' rows added below are typed into it.
    ''' </summary>
    Private Sub SetTemp()
        Dim objDs As DataSet
        Dim myStr As String = ""
        Dim coli As Integer
        Dim colp As Integer
        Dim colf As Integer
        ' There is no Case Else, so any other myDatabasetype value leaves myConn as whatever
        ' object it held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Try
            With myConn
                ' ConnectionString can only be assigned while the connection is closed, so a
                ' connection left open by an earlier call is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '----------------- Taskdetail --------------------------
            myStr = "Select * From Taskdetail Where Docno='Blank'"
            ' A new adapter of the same provider family as myConn is needed for each table,
            ' because a command cannot mix provider types.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(myStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select
            objDs = New DataSet
            myAdapter.Fill(objDs, "Taskdetail")
            GridControlDetail.DataSource = objDs.Tables("Taskdetail")

            ' Adds six rows. Taskitem takes the grid's RowCount at that moment, so item numbers
            ' follow the order in which the rows are added.
            For coli = 0 To 5
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Taskitem"), GridViewDetail.RowCount)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Taskdes"), "")
            Next
            ' After the loop the last added row has focus, so focus is moved back to the top.
            GridViewDetail.MoveFirst()

            '----------------- Taskpolicy --------------------------
            myStr = "Select * From Taskpolicy Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(myStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select
            objDs = New DataSet
            myAdapter.Fill(objDs, "Taskpolicy")
            GridControlPolicy.DataSource = objDs.Tables("Taskpolicy")

            ' Adds twenty-four empty person rows for the policy grid.
            For colp = 0 To 23
                GridViewPolicy.AddNewRow()
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
            Next
            GridViewPolicy.MoveFirst()

            '----------------- Taskfile --------------------------
            myStr = "Select * From Taskfile Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(myStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select
            objDs = New DataSet
            myAdapter.Fill(objDs, "Taskfile")
            GridControlFile.DataSource = objDs.Tables("Taskfile")

            ' Adds twenty-four file rows, numbered by RowCount in the same way as the task items,
            ' with an empty description and path.
            For colf = 0 To 23
                GridViewFile.AddNewRow()
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfileitem"), GridViewFile.RowCount)
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfiledes"), "")
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Taskfilepath"), "")
            Next
            GridViewFile.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            ' If a step fails, any grids already bound stay as they are, and the routine returns
            ' without binding the rest.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : myConn.Close() : Exit Sub
        End Try

    End Sub
#End Region

#Region "Rundoc"
    ''' <summary>
    ''' Builds the proposed number from the first row of the Docno table as Taskdocref joined to
    ''' RunDigit(Taskdocrun + 1). For example, a stored run of 41 passes 42 to RunDigit.
    ''' </summary>
    Private Sub Rundoc()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStr = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' The result of Read is ignored. HasRows decides, so an empty Docno table leaves
            ' TxtDocno unchanged.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr("Taskdocref") & RunDigit(mySqldr("Taskdocrun") + 1)

            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : myConn.Close() : Exit Sub
        End Try

    End Sub

#End Region

#Region "ChkPolicy"

    ''' <summary>
    ''' Grants access without a query when myUserLevel is "A". It also grants access when no
    ''' Taskhead row exists for TxtDocno, which is the case for a document not yet saved. Otherwise
    ''' the user needs a View_taskpolicy row for this document that matches their person code or has
    ''' Policylevel '1'.
    ''' </summary>
    Private Sub ChkPolicy()

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myStr As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If myUserLevel = "A" Then
                mChkPolicy = True
            Else
                ' OleDb takes positional "?" markers while SqlClient and MySql take named ones, so
                ' the text is built for each provider. With OleDb the parameters bind in the order
                ' they are added.
                myStr = "Select * From Taskhead Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStr
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mySqldr.Close()
                    ' The Or is in brackets so that the Docno condition appended next applies to
                    ' both alternatives.
                    myStr = "Select * From View_taskpolicy Where (Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " Or Policylevel='1') "
                    myStr = myStr & " And Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStr
                        .Connection = myConn
                        .Parameters.Clear()
                        ' Appending "" turns a Nothing user code into an empty string before it is
                        ' bound. Personcode must be added before Docno to match the order of the
                        ' markers for OleDb.
                        .Parameters.AddWithValue("@Personcode", myUserCode & "")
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
            ' Any failure denies access, so an error can never leave the flag granting it.
            mChkPolicy = False
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally closes the connection on every path, including after an error.
            myConn.Close()
        End Try

    End Sub

#End Region

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

#Region "SaveData"
    Private Sub SaveData()
        ' Saving is blocked only when both the add right and the edit right are "N".
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' ChkMode reads the mode from the form caption. "A" means add, and any other result goes
        ' to EditData.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub
#End Region

End Class
