' Prepares the customer-record form for a new entry and routes the Save button to add or edit.
' SetTemp opens a database connection of the configured kind and pulls the column layout of the
' contact, history, like, unlike, comments, document-link and policy tables using a filter on the
' literal Arcode 'Blank'. The five detail grids then get 24 blank rows each. The two history
' tables go into datasets kept for later use instead of a grid. SaveData checks the add and edit
' permission flags, then calls AddData or EditData depending on the mode that myModule.ChkMode
' reports for the form caption.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared As Object so the field can hold an OleDb, SqlClient or MySql connection. Its
    ''' members are then resolved at run time, like those of myConn.
    ''' </summary>
    Dim mTempHistoryConn As Object
    Dim mTempHistoryConnMain As Object
    ''' <summary>
    ''' Kept at form level, unlike the reused myAdapter, so the history adapters stay tied to
    ''' dsHistory and dsHistoryMain after SetTemp returns.
    ''' </summary>
    Dim daHistory As Object
    Dim daHistoryMain As Object

    ''' <summary>
    ''' Each table is loaded the same way: build the provider-specific adapter, fill a fresh
    ''' DataSet, and bind the table to its grid. Steps run in a fixed order on the shared myConn,
    ''' which is closed at the end or in the Catch.
    ''' </summary>
    Private Sub SetTemp()
        Dim myData As DataSet
        Dim mySQL As String

        Dim DtlRowNo As Integer
        Dim DtlRowNo2 As Integer
        Dim DtlRowNo3 As Integer
        Dim DtlRowNo4 As Integer
        Dim DtlRowNo5 As Integer

        ' The provider is picked from myDatabasetype: 0 is OleDb, 1 is SQL Server, 2 is MySQL.
        ' There is no Case Else, so any other value leaves myConn as it already was.
        Select Case myDatabasetype
            Case 0  'Ole DB connection
                myConn = New OleDb.OleDbConnection
            Case 1  'SQL
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        mySQL = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                ' All three connections use the same myStrConn, so they reach the same database.
                .ConnectionString = myStrConn

                .Open()
            End With

            ' The filter on the literal 'Blank' is used to get the table's columns for an empty
            ' entry form. Any rows that do match are loaded too.
            mySQL = "Select * From Arcontact " & _
                    " Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1  'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            myData = New DataSet

            ' The table name given to Fill must match the name used to read it back on the next
            ' line, or the grid is bound to Nothing.
            myAdapter.Fill(myData, "Arcontact")
            GridControlContact.DataSource = myData.Tables("Arcontact")


            ' Before SetTemp runs, this field must already hold a connection object of the same
            ' provider type as myConn, because the With block calls State, Close and Open on it.
            With mTempHistoryConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn

                .Open()
            End With

            mySQL = "Select * From Arhistory " & _
                    "Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    daHistory = New OleDbDataAdapter
                    daHistory.SelectCommand = New OleDbCommand(mySQL, mTempHistoryConn)
                Case 1  'SQL
                    daHistory = New SqlDataAdapter
                    daHistory.SelectCommand = New SqlCommand(mySQL, mTempHistoryConn)
                Case 2
                    daHistory = New MySql.Data.MySqlClient.MySqlDataAdapter
                    daHistory.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, mTempHistoryConn)
            End Select

            ' dsHistory is not bound to a grid here. Its table is filled only so code elsewhere in
            ' the form can use the Arhistory columns.
            dsHistory = New DataSet

            daHistory.Fill(dsHistory, "Arhistory")

            ' A second, separate connection and adapter load the same Arhistory layout into
            ' dsHistoryMain. This keeps two independent copies of the history table.
            With mTempHistoryConnMain
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn

                .Open()
            End With

            mySQL = "Select * From Arhistory " & _
                  "Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    daHistoryMain = New OleDbDataAdapter
                    daHistoryMain.SelectCommand = New OleDbCommand(mySQL, mTempHistoryConnMain)
                Case 1  'SQL
                    daHistoryMain = New SqlDataAdapter
                    daHistoryMain.SelectCommand = New SqlCommand(mySQL, mTempHistoryConnMain)
                Case 2
                    daHistoryMain = New MySql.Data.MySqlClient.MySqlDataAdapter
                    daHistoryMain.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, mTempHistoryConnMain)
            End Select

            dsHistoryMain = New DataSet

            daHistoryMain.Fill(dsHistoryMain, "Arhistory")

            ' myAdapter and myData are overwritten for each table from here on. Each grid keeps
            ' its own DataTable, and myAdapter ends up pointing at the Arpolicy adapter.
            mySQL = "Select * From Arlike " & _
                    " Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1  'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            myData = New DataSet

            myAdapter.Fill(myData, "Arlike")
            GridControlLike.DataSource = myData.Tables("Arlike")
            ' The loop runs 24 times (0 to 23). Each AddNewRow focuses the new row, so the
            ' SetFocusedRowCellValue calls fill that row with empty strings.
            For DtlRowNo = 0 To 23
                GridViewLike.AddNewRow()
                GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likecode"), "")
                GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likedes"), "")
                GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likecomments"), "")
            Next
            ' Moves focus back to the top row after the last added row, so editing starts at row
            ' 1.
            GridViewLike.MoveFirst()

            mySQL = "Select * From Arunlike " & _
                    " Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1  'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            myData = New DataSet

            myAdapter.Fill(myData, "Arunlike")
            GridControlUnlike.DataSource = myData.Tables("Arunlike")
            For DtlRowNo2 = 0 To 23
                GridViewUnlike.AddNewRow()
                GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikecode"), "")
                GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikedes"), "")
                GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikecomments"), "")
            Next
            GridViewUnlike.MoveFirst()

            mySQL = "Select * From Arcomments " & _
                    " Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1  'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            myData = New DataSet

            myAdapter.Fill(myData, "Arcomments")
            GridControlComments.DataSource = myData.Tables("Arcomments")
            For DtlRowNo3 = 0 To 23
                GridViewComments.AddNewRow()
                ' Numbers the comment rows from 1: DtlRowNo3 = 0 gives item 1, and DtlRowNo3 = 23
                ' gives item 24.
                GridViewComments.SetFocusedRowCellValue(GridViewComments.Columns("Arcommentsitem"), DtlRowNo3 + 1)
                GridViewComments.SetFocusedRowCellValue(GridViewComments.Columns("Arcomments"), "")
            Next
            GridViewComments.MoveFirst()

            mySQL = "Select * From Ardoclink " & _
                " Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1  'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            myData = New DataSet

            myAdapter.Fill(myData, "Ardoclink")
            GridControlDoclink.DataSource = myData.Tables("Ardoclink")
            For DtlRowNo4 = 0 To 23
                GridViewDoclink.AddNewRow()
                ' Document-link rows are numbered 1 to 24 in the same way as the comment rows.
                GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Ardoclinkitem"), DtlRowNo4 + 1)
                GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Doclinkdes"), "")
                GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Doclinkfilepath"), "")
            Next
            GridViewDoclink.MoveFirst()

            mySQL = "Select * From Arpolicy " & _
                   "Where Arcode='Blank'"
            Select Case myDatabasetype
                Case 0  'Ole DB connection
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1  'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            myData = New DataSet

            myAdapter.Fill(myData, "Arpolicy")
            GridControlPolicy.DataSource = myData.Tables("Arpolicy")
            ' Policy rows get only Personcode and Personname set to empty. Other Arpolicy columns
            ' keep their defaults.
            For DtlRowNo5 = 0 To 23
                GridViewPolicy.AddNewRow()
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
            Next
            GridViewPolicy.MoveFirst()
            ' Only myConn is closed here. The two history connections opened above stay open after
            ' SetTemp returns.
            myConn.Close()

        Catch myException As Exception
            ' The message is mErrorMsg followed by the exception text. A failure at any step skips
            ' the remaining tables, so later grids stay unbound or without their blank rows.
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' The guard blocks saving only when both flags are "N". For example, with mCanadd = "N",
    ''' mCanedit = "Y" and mode "A", AddData still runs.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then

        Else
            ' The mode is looked up by the form's caption, so changing Me.Text changes which
            ' branch runs. Any mode other than "A" goes to EditData.
            If myModule.ChkMode(Me.Text) = "A" Then
                AddData()
            Else
                EditData()
            End If
        End If
    End Sub
End Class
