' Fills the call-center form's lookup lists, empty entry grids and proposed document number from a
' database whose provider is picked by myDatabasetype: 0 uses OleDb, 1 uses SQL Server and 2 uses
' MySQL. Each routine puts a new connection (and command, where needed) into the shared form
' fields myConn, myCmd, mySqldr and myAdapter, opens it with myStrConn and closes it before
' returning. On an exception each routine shows mNotFoundMsg followed by the error text, then
' closes the connection. ShowCombo loads the province and department drop-downs, SetTemp binds
' three grids and pads them with blank rows, and Rundoc writes the next document number into
' TxtDocno. Because all three share those fields, they have to run one after another.
Imports System
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.CrossTab
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs two queries in turn through the same command object and reader field on one open
    ''' connection.
    ''' </summary>
    Private Sub ShowCombo()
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

        Dim mySql As String = ""
        Dim myTrans As OleDbTransaction
        Dim myTran As SqlTransaction
        Dim myTrn As MySql.Data.MySqlClient.MySqlTransaction
        Dim i As Integer

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'Bind data to combo item from database 
            mySql = "Select * From Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Clearing first makes a repeated call replace the list rather than append to it, and
            ' an empty table leaves the combo empty.
            ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read()
                    ' Only the Province column is added, in whatever order the database returns
                    ' it, because the query has no ORDER BY.
                    ComboArprovince.Items.Add(mySqldr.Item("Province"))
                End While
            End If
            ' The first reader is closed before the second ExecuteReader, so only one reader is
            ' open on the connection at a time, as SqlClient requires by default.
            mySqldr.Close()

            'Bind data to combo item from database 
            mySql = "Select * From Department "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboContactdepartment.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read()
                    ComboContactdepartment.Items.Add(mySqldr.Item("Department"))
                End While
            End If
            mySqldr.Close()

            myConn.Close()

        Catch ms As Exception
            ' Any failure, whether opening, querying or reading a missing column, ends here. The
            ' message box tells the user, and the combos may be left partly filled.
            MessageBox.Show(mNotFoundMsg & ms.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds each of the three grids to its table's columns using a Docno='Blank' query, then
    ''' appends blank rows so the user has lines to type into.
    ''' </summary>
    Private Sub SetTemp()

        'Show blank grid detail
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mySql As String = ""
        Dim i As Integer
        'Set type of database and connection
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Callcenterdetail Where Docno='Blank'"

            'Fill database to Gird
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            ' A new DataSet for each grid gives every grid its own DataTable as its DataSource.
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Callcenterdetail")
            GridControlDetail.DataSource = myDs.Tables("Callcenterdetail")
            ' Adds ten rows. AddNewRow focuses the new row, so the following
            ' SetFocusedRowCellValue calls write into it. CallItem takes RowCount at that moment,
            ' so the numbers rise by one for each row added.
            For i = 0 To 9
                Me.GridViewDetail.AddNewRow()
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("CallItem"), Me.GridViewDetail.RowCount)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Calldes"), "")
            Next
            ' Focus returns to the top row after padding, so editing starts at the first line.
            Me.GridViewDetail.MoveFirst()

            'Show blank grid policy
            mySql = "Select * From Callcenterpolicy Where Docno='Blank'"
            'Fill database to Gird
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Callcenterpolicy")

            GridControlPolicy.DataSource = myDs.Tables("Callcenterpolicy")
            ' The policy grid gets 24 rows whose person code and name start as empty strings, not
            ' nulls.
            For i = 0 To 23
                Me.GridViewPolicy.AddNewRow()
                Me.GridViewPolicy.SetFocusedRowCellValue(Me.GridViewPolicy.Columns("Personcode"), "")
                Me.GridViewPolicy.SetFocusedRowCellValue(Me.GridViewPolicy.Columns("Personname"), "")
            Next
            Me.GridViewPolicy.MoveFirst()

            'Show blank grid file
            mySql = "Select * From Callcenterfile Where Docno='Blank'"
            'Fill database to Gird
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Callcenterfile")

            GridControlFile.DataSource = myDs.Tables("Callcenterfile")
            For i = 0 To 23
                Me.GridViewFile.AddNewRow()
                ' File rows are numbered the same way as the detail rows, with RowCount read after
                ' each AddNewRow.
                Me.GridViewFile.SetFocusedRowCellValue(Me.GridViewFile.Columns("Attnfileitem"), Me.GridViewFile.RowCount)
                Me.GridViewFile.SetFocusedRowCellValue(Me.GridViewFile.Columns("Attnfiledes"), "")
                Me.GridViewFile.SetFocusedRowCellValue(Me.GridViewFile.Columns("Attnfilepath"), "")
            Next
            Me.GridViewFile.MoveFirst()

            ' Fill leaves the connection open because it was already open before Fill ran, so it
            ' is closed here explicitly.
            myConn.Close()
        Catch ms As Exception
            MessageBox.Show(mNotFoundMsg & ms.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the next document number from the Callcenterdocref prefix followed by RunDigit
    ''' applied to Callcenterdocrun plus one. For example, a stored run of 41 passes 42 to RunDigit,
    ''' and its result is appended to the prefix. Only the first row of Docno is read. The counter
    ''' is not written back here, so calling this again shows the same number.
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
        Dim mySql As String = ""
        Dim myOleReader As OleDbDataReader
        Dim mySqlReader As SqlDataReader
        Dim myMyReader As MySql.Data.MySqlClient.MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Docno"
            'Read the next document number from database 
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row, so the Item lookups below read that row. If the table
            ' has no rows, TxtDocno keeps its previous text.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.TxtDocno.Text = mySqldr.Item("Callcenterdocref") & RunDigit(mySqldr.Item("Callcenterdocrun") + 1)
            End If
            myConn.Close()

        Catch ms As Exception
            MessageBox.Show(mNotFoundMsg & ms.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

End Class
