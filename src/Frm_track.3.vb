' Sets up the Frm_track form's tracking-detail grid, its province combo and its save action. Every
' database method first picks its provider objects from myDatabasetype (0 OleDb, 1 SQL Server, 2
' MySQL) and stores them in the shared myConn, myAdapter, myCmd and mySqldr. Each method then
' opens myConn with myStrConn and closes it on both success and error. SetTemp and ShowCombo fill
' the form, and SaveData sends the save to AddData or EditData based on the mode read from the
' form caption.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraNavBar

Imports System.Drawing.Imaging

Imports System
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Registrator
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Math
Imports Stimulsoft.Report

Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    Private Sub SetTemp()

        Dim MyDataSet As DataSet
        Dim MySql As String
        Dim i As Integer
        Dim MyError As Exception

        ' Any myDatabasetype outside 0 to 2 leaves myConn as it was, so the later Open runs on
        ' whatever connection object is already there.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        MySql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The Refdoc filter gives the Trackdetail columns and, unless a row has exactly that
            ' Refdoc, no rows. The grid therefore starts empty but keeps the table's schema.
            MySql = "Select * From Trackdetail Where Refdoc='XXXXBlankXXXXX'"

            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(MySql, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(MySql, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(MySql, myConn)
            End Select

            MyDataSet = New DataSet
            myAdapter.Fill(MyDataSet, "Trackdetail")
            Me.GridControlDetail.DataSource = MyDataSet.Tables("Trackdetail")

            ' The loop runs once and adds one starter row to the grid.
            For i = 1 To 1
                Me.GridViewDetail.AddNewRow()
                ' Item is set to the view's RowCount right after the new row is added.
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), Me.GridViewDetail.RowCount)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Trackday"), Now)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Tracktime"), Timenow)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "")
                ' Nextday is set two days after the current moment; a row created at 09:00 on the
                ' 10th gets 09:00 on the 12th.
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Nextday"), DateAdd(DateInterval.Day, 2, Now))
            Next

            ' Moves focus back to the top row after the starter row is added.
            Me.GridViewDetail.MoveFirst()

            myConn.Close()

        Catch MyError
            MessageBox.Show(mErrorMsg & MyError.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    

    ''' <summary>
    ''' Loads every Province value into ComboArprovince through a data reader on the shared
    ''' connection.
    ''' </summary>
    Private Sub ShowCombo()

        ' myCmd is created with the same provider as myConn, because a command can only use a
        ' connection of its own provider.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim MySql As String = ""
        Dim MyOleTransaction As OleDb.OleDbTransaction
        Dim MySqlTransaction As SqlClient.SqlTransaction
        Dim MySqlTransaction2 As MySql.Data.MySqlClient.MySqlTransaction
        Dim MyOleReader As OleDb.OleDbDataReader
        Dim MySqlReader As SqlClient.SqlDataReader
        Dim MySqlReader2 As MySql.Data.MySqlClient.MySqlDataReader

        Dim MyError As Exception

        Try


            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            MySql = "Select * From Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = MySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With


            ' The combo is cleared first, so calling this again replaces the list instead of
            ' adding duplicate entries.
            Me.ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    Me.ComboArprovince.Items.Add(mySqldr.Item("Province"))

                End While
            End If

            ' The reader is closed before the connection.
            mySqldr.Close()
            myConn.Close()
           
        Catch MyError
            MessageBox.Show(mErrorMsg & MyError.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click

        SaveData()

    End Sub

    Private Sub SaveData()

        ' If the user can neither add nor edit, nothing is saved and no message is shown.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If


        ' A mode of "A" adds a record, and any other mode value edits the current one.
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If


    End Sub
End Class
