' Fills the task and note grids of this form from one of three providers, chosen by
' myDatabasetype: 0 for OLE DB, 1 for SQL Server and 2 for MySQL. Each query routine puts a new
' connection and adapter into the shared myConn, myCmd and myAdapter fields, opens the connection
' with myStrConn, fills a new DataSet and binds one table to a grid, then closes the connection.
' On error the routine shows mErrorMsg with the exception text and also closes. Clicking a header
' row loads its detail lines, and SeekNote lists notes by date range and status, limited by
' myUserLevel. Double-clicking a task row passes its Docno to Frm_main through shared fields and a
' timer.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quotes a value for use inside a single-quoted SQL literal by doubling each apostrophe, so
    ''' O'Brien becomes O''Brien. For MySQL (type 2) it also doubles backslashes, so a\b becomes
    ''' a\\b. Apostrophes are replaced first, and the second pass adds no new quotes. Every value
    ''' that these routines take from a grid or from user fields goes through here before it is
    ''' concatenated into a query.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim myText As String = Convert.ToString(value).Replace("'", "''")
        If myDatabasetype = 2 Then myText = myText.Replace("\", "\\")
        Return myText
    End Function

    ''' <summary>
    ''' Loads the detail lines of the focused task header into GridControlTaskdetail, ordered by
    ''' Taskitem.
    ''' </summary>
    Private Sub GridViewTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewTask.Click
        Dim myds As DataSet
        Dim mySearch As String
        Dim myReader As OleDbDataReader
        Dim myTransOleDb As OleDbTransaction
        Dim myReaderSQL As SqlDataReader
        Dim myTransSQL As SqlTransaction
        Dim myReade As MySqlDataReader
        Dim myTransMySQL As MySqlTransaction

        ' With no rows there is no focused Docno to read, so the routine stops before it opens a
        ' connection.
        If GridViewTask.RowCount = 0 Then
            Exit Sub
        End If


        ' A value other than 0, 1 or 2 creates nothing here, so myConn keeps whatever object it
        ' held before.
        Select Case myDatabasetype
            Case 0 'Ole DB       
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MysQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySearch = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySearch = "Select * From Taskdetail  " & _
             " Where Docno='" & SqlText(GridViewTask.GetFocusedRowCellValue("Docno")) & "' Order By Taskitem"
            ' The adapter type must match the connection type created above, because each
            ' provider's command accepts only its own connection class.
            Select Case myDatabasetype
                Case 0 'Ole DB
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySearch, myConn)
                Case 1 'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySearch, myConn)
                Case 2 'MysQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            myds = New DataSet
            ' Fill names the result table Taskdetail, and the grid binding below looks it up by
            ' that same name.
            myAdapter.Fill(myds, "Taskdetail")
            GridControlTaskdetail.DataSource = myds.Tables("Taskdetail")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds GridControlTaskdetail to Taskdetail rows whose Docno is the literal Blank. The grid
    ''' gets the table's columns and normally no rows, but a record actually numbered Blank would be
    ''' shown.
    ''' </summary>
    Private Sub SetTempTaskdetail()
        Select Case myDatabasetype
            Case 0 'Ole DB       
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MysQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myds As DataSet
        Dim mySearch As String = ""
        Dim myReader As OleDbDataReader
        Dim myTransOleDb As OleDbTransaction
        Dim myReaderSQL As SqlDataReader
        Dim myTransSQL As SqlTransaction
        Dim myReade As MySqlDataReader
        Dim myTransMySQL As MySqlTransaction
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySearch = "Select * From Taskdetail   Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 'Ole DB
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySearch, myConn)
                Case 1 'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySearch, myConn)
                Case 2 'MysQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            myds = New DataSet
            myAdapter.Fill(myds, "Taskdetail")
            GridControlTaskdetail.DataSource = myds.Tables("Taskdetail")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Any exception is swallowed, so a failed read leaves the shared fields and the timer
    ''' unchanged, or partly set.
    ''' </summary>
    Private Sub GridViewTask_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewTask.DoubleClick
        Try
            ' The Docno goes into the shared myFormParameterStrA and the target name into
            ' myFormDataShow. TimerShow is then armed to tick after 100 ms, so the follow-up runs
            ' from Frm_main's timer instead of inside this grid event.
            myFormParameterStrA = GridViewTask.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_task"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the task-header double-click, but reads Docno from the focused detail
    ''' row, so both grids lead to the same Frm_task target.
    ''' </summary>
    Private Sub GridViewTaskdetail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewTaskdetail.DoubleClick
        Try
            myFormParameterStrA = GridViewTaskdetail.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_task"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Turns the stored status codes 1 to 5 into the captions held in mNostart, mDoing, mWait,
    ''' mSuccess and mCancel. Any other value keeps the editor's default text.
    ''' </summary>
    Private Sub RepositoryItemTextEdit3_CustomDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs) Handles RepositoryItemTextEdit3.CustomDisplayText
        If e.Value = "1" Then e.DisplayText = mNostart
        If e.Value = "2" Then e.DisplayText = mDoing
        If e.Value = "3" Then e.DisplayText = mWait
        If e.Value = "4" Then e.DisplayText = mSuccess
        If e.Value = "5" Then e.DisplayText = mCancel
    End Sub


    ''' <summary>
    ''' Runs the search first and calls SetTempNotedetail afterwards, so that call comes after both
    ''' note grids are rebound.
    ''' </summary>
    Private Sub BtnSeekNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekNote.Click
        SeekNote(TxtNotebeginday.DateTime, TxtNoteendday.DateTime, ComboNoteactive.Text)
        SetTempNotedetail()
    End Sub
    ''' <summary>
    ''' Shows notes dated from mBeginday to mEndday whose Noteactive contains the status code. It
    ''' first clears the detail grid, then fills GridControlNote. Everything runs on one connection,
    ''' opened once.
    ''' </summary>
    Private Sub SeekNote(ByVal mBeginday As Date, ByVal mEndday As Date, ByVal mNotestatus As String)
        Dim myDataSet As DataSet
        Dim mySearch As String
        Dim myReader As OleDbDataReader
        Dim myTransOleDb As OleDbTransaction
        Dim myReaderSQL As SqlDataReader
        Dim myTransSQL As SqlTransaction
        Dim myReade As MySqlDataReader
        Dim myTransMySQL As MySqlTransaction

        Dim mySta As String

        Dim myCount As Integer
        mySta = ""
        ' Only the first character of the combo text is used as the status code. For example, a
        ' text of 2 Doing gives 2.
        mySta = Mid(mNotestatus, 1, 1)
        Select Case myDatabasetype
            Case 0 'Ole DB       
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MysQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySearch = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Binding to Notedetail rows with Docno XXBLANKXX empties the detail grid but keeps
            ' its columns, so details shown for an earlier note disappear when the note list
            ' changes.
            mySearch = "Select * From Notedetail Where Docno='XXBLANKXX' "
            Select Case myDatabasetype
                Case 0 'Ole DB
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySearch, myConn)
                Case 1 'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySearch, myConn)
                Case 2 'MysQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "Notedetail")
            GridControlNoteDetail.DataSource = myDataSet.Tables("Notedetail")

            ' Level A users see every Notehead row in range. All other levels go through
            ' View_notepolicy and see only notes linked to their own Personcode, or notes whose
            ' Policylevel is 1.
            If myUserLevel = "A" Then
                ' SeekDate's result is inserted without added quotes. Between includes both ends,
                ' so a note dated exactly mEndday is listed.
                mySearch = "Select * From Notehead Where Days Between " & _
                 SeekDate(mBeginday) & " "
                mySearch = mySearch & _
                " And " & SeekDate(mEndday) & " "
                mySearch = mySearch & _
                " And Noteactive Like'%" & SqlText(mySta) & "%' "
                mySearch = mySearch & _
                " Order By Docno"
            Else
                mySearch = "Select Docno,Days,Notesubject,Noteactive,Policylevel From View_notepolicy" & _
             " Where (Personcode='" & SqlText(myUserCode) & "' Or  Policylevel='1') "
                mySearch = mySearch & _
                " And Noteactive Like'%" & SqlText(mySta) & "%' "
                mySearch = mySearch & _
                " And Days Between " & SeekDate(mBeginday) & " "
                mySearch = mySearch & _
                " And " & SeekDate(mEndday) & " "
                ' The view can return the same note more than once. Grouping by all five selected
                ' columns collapses rows with identical values into one.
                mySearch = mySearch & _
                " Group By Docno,Days,Notesubject,Noteactive,Policylevel Order By Docno"
            End If

            Select Case myDatabasetype
                Case 0 'Ole DB
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySearch, myConn)
                Case 1 'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySearch, myConn)
                Case 2 'MysQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "Notehead")
            GridControlNote.DataSource = myDataSet.Tables("Notehead")


            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the detail lines of the focused note header into GridControlNoteDetail, ordered by
    ''' Noteitem. It replaces the blank table that SeekNote bound.
    ''' </summary>
    Private Sub GridViewNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewNote.Click
        Dim myds As DataSet
        Dim mySearch As String
        Dim myReader As OleDbDataReader
        Dim myTransOleDb As OleDbTransaction
        Dim myReaderSQL As SqlDataReader
        Dim myTransSQL As SqlTransaction
        Dim myReade As MySqlDataReader
        Dim myTransMySQL As MySqlTransaction

        ' An empty note grid has no focused Docno, so the routine stops before it connects.
        If GridViewNote.RowCount = 0 Then
            Exit Sub
        End If


        Select Case myDatabasetype
            Case 0 'Ole DB       
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MysQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySearch = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySearch = "Select * From Notedetail  " & _
             " Where Docno='" & SqlText(GridViewNote.GetFocusedRowCellValue("Docno")) & "' Order By Noteitem"
            Select Case myDatabasetype
                Case 0 'Ole DB
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySearch, myConn)
                Case 1 'SQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySearch, myConn)
                Case 2 'MysQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            myds = New DataSet
            myAdapter.Fill(myds, "Notedetail")
            GridControlNoteDetail.DataSource = myds.Tables("Notedetail")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
