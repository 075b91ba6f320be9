' Checks the current user's rights on this appointment form, resets the entry screen, loads the
' province list and fills three grids with blank rows. Each database routine picks an OleDb, SQL
' Server or MySQL provider from myDatabasetype, opens a new connection from myStrConn, runs its
' query and closes it. Every routine overwrites the shared fields myConn, myCmd, mySqldr and
' myAdapter, so no two routines may run at the same time. ClearText drives the reset and calls
' ShowCombo and then SetTemp.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

#Region "CleckPermission"
    ''' <summary>
    ''' Reads the Permission row for myUserCode and this form's Name, stores its flags uppercased in
    ''' the mCan fields and disables toolbar buttons whose flag is "N". If no row matches, the flags
    ''' and buttons are left as they were.
    ''' </summary>
    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value keeps whatever myConn and
        ' myCmd already held.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select

        Dim mSqlstr As String = ""
        Dim vName As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb matches "?" placeholders by position, so the parameters must be added as
            ' Personcode and then Formname; the other providers match them by the @ names.
            If myDatabasetype = 0 Then
                mSqlstr = "Select * From Permission Where Personcode=? "
                mSqlstr = mSqlstr & "And Formname=?"
            Else
                mSqlstr = "Select * From Permission Where Personcode=@Personcode "
                mSqlstr = mSqlstr & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                ' CreateParameter returns the parameter type of the chosen provider; it is held as
                ' Object, so its properties are set through late binding.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Personcode"
                ' Appending "" turns a Nothing value into an empty string before it is bound.
                mParam.Value = myUserCode & ""
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = vName & ""
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first matching row, and only that row is used; HasRows is true
            ' whenever the query returned rows.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save is disabled only when both Add and Edit are "N"; for example Canadd "Y"
                ' with Canedit "N" keeps Save enabled. Because the flags are uppercased, a stored
                ' "n" counts the same as "N".
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure in opening, querying or reading is shown with the mErrorMsg prefix, and
            ' the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region


#Region "ToolStripClear_Click"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
#End Region

#Region "ClearText"
    ''' <summary>
    ''' Puts the form back into Add mode with empty or default fields. mChkLoop stays False while
    ''' the fields are reset and becomes True only at the end, so an exception thrown in between
    ''' leaves it False.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False

        TxtDocno.Text = ""
        mChkrundoc = "N"
        TxtDays.DateTime = System.DateTime.Now
        ComboTimes.SelectedIndex = 0

        TxtSubject.Text = ""
        TxtLocation.Text = ""

        TxtAppointcode.Text = ""
        TxtAppointdes.Text = ""
        ComboAppointstatus.SelectedIndex = 0

        TxtArsectorcode.Text = ""
        TxtArsectordes.Text = ""

        TxtArcode.Text = ""
        TxtArname.Text = ""
        TxtArtitle.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        ' Only the text is cleared here; ShowCombo below rebuilds the item list.
        ComboArprovince.Text = ""
        TxtArpostcode.Text = ""
        TxtArtel.Text = ""
        TxtArmobile.Text = ""
        TxtArfax.Text = ""
        TxtArmail.Text = ""
        TxtArweb.Text = ""
        TxtArcontacttitle.Text = ""
        TxtArcontactname.Text = ""

        ComboAppointlevel.SelectedIndex = 0
        ComboPolicylevel.SelectedIndex = 0

        TxtDocno.Focus()
        ' The province list is reloaded, then the grids are rebuilt, and then the first tab is
        ' shown.
        ShowCombo()
        SetTemp()
        TabControl.SelectedTab = TabPage1

        mChkLoop = True
    End Sub
#End Region

#Region "ShowCombo"
    ''' <summary>
    ''' Fills ComboArprovince with the Province column of every row in the Province table, in the
    ''' order the reader returns them.
    ''' </summary>
    Private Sub ShowCombo()
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select

        Dim mSqlstr As String = ""
        Dim mRowcount As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSqlstr = "Select * From Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' The old items are removed only after the query has run, so a failed query leaves the
            ' previous list in place.
            ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    mRowcount = mRowcount + 1
                    ComboArprovince.Items.Add(mySqldr.Item("Province"))
                Loop
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "SetTemp"
    ''' <summary>
    ''' Gives each of the three grids a table with its database columns, bound through a query on
    ''' Docno='Blank', and then adds a fixed number of empty rows. A stored row whose Docno is
    ''' literally 'Blank' would also be loaded.
    ''' </summary>
    Private Sub SetTemp()
        Select Case myDatabasetype
            ' Only the connection is made here; each adapter below gets its own command on this
            ' connection.
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select

        Dim mSqlstr As String
        mSqlstr = ""
        Dim mDs As DataSet
        Dim mRowcount, mRowPolicy, mRowFile As Integer

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '*** Arappointdetail
            mSqlstr = "Select * From Arappointdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(mSqlstr, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(mSqlstr, myConn)
            End Select
            mDs = New DataSet
            ' Fill runs on the connection that is already open, so all three loads share one open
            ' and one close.
            myAdapter.Fill(mDs, "Arappointdetail")
            GridControlDetail.DataSource = mDs.Tables("Arappointdetail")
            ' The counter starts at 0 and the loop runs while it is at most 9, so 10 rows are
            ' added. AppointItem takes the view's RowCount at that moment.
            mRowcount = 0
            Do
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("AppointItem"), GridViewDetail.RowCount)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Appointdetail"), "")
                mRowcount = mRowcount + 1
            Loop While mRowcount <= 9
            ' Focus goes back to the first row after all rows are added.
            GridViewDetail.MoveFirst()

            '*** Arappointpolicy
            mSqlstr = "Select * From Arappointpolicy Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(mSqlstr, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(mSqlstr, myConn)
            End Select
            mDs = New DataSet
            myAdapter.Fill(mDs, "Arappointpolicy")
            GridControlPolicy.DataSource = mDs.Tables("Arappointpolicy")
            ' The counter runs from 0 through 23, which adds 24 empty policy rows with a blank
            ' person code and name.
            mRowPolicy = 0
            Do
                GridViewPolicy.AddNewRow()
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
                mRowPolicy = mRowPolicy + 1
            Loop While mRowPolicy <= 23
            GridViewPolicy.MoveFirst()


            '*** Arappointfile
            mSqlstr = "Select * From Arappointfile Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(mSqlstr, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(mSqlstr, myConn)
            End Select
            mDs = New DataSet
            myAdapter.Fill(mDs, "Arappointfile")
            GridControlFile.DataSource = mDs.Tables("Arappointfile")
            ' Twenty-four file rows are added the same way; Attnfileitem takes the view's
            ' RowCount, and the description and path start empty.
            mRowFile = 0
            Do
                GridViewFile.AddNewRow()
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfileitem"), GridViewFile.RowCount)
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfiledes"), "")
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Attnfilepath"), "")
                mRowFile = mRowFile + 1
            Loop While mRowFile <= 23
            GridViewFile.MoveFirst()
            ' The connection is closed only after all three grids have been filled.
            myConn.Close()
        Catch ex As Exception
            ' If one load fails, the grids filled before it keep their new rows, and the grids
            ' after it keep their previous data source.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
