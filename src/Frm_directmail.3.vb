' Part of the direct-mail form: it applies the signed-in user's permissions to the toolbar, resets
' the form to add mode, fills the province list and the empty detail grid, and sends saves to the
' add or edit path. Each data method builds a fresh connection for the database type in
' myDatabasetype, opens it with myStrConn, and closes it on both success and error. The methods
' share the form-level myConn, myCmd, mySqldr and myAdapter, so ShowProvince relies on myCmd
' already having been created by CleckPermission. The permission flags that CleckPermission stores
' are checked again by SaveData.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the Permission row that matches myUserCode and this form's Name. It stores the six
    ''' flags in upper case, so a stored "n" also counts as "N". If no row matches, the flags keep
    ''' their earlier values and no button is disabled.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case DataType.DB_TYPE_ACCESS
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case DataType.DB_TYPE_SQLSERV
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case DataType.DB_TYPE_MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSQL As String = ""
        Dim mSchemasCode As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Permission Where Personcode=@Personcode "
            mSQL = mSQL + "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' Clearing the parameters before and after the query means later reuse of myCmd,
                ' such as in ShowProvince, does not carry stale parameters.
                .Parameters.Clear()
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Personcode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mSchemasCode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With

            ' Only the first matching row is read, and HasRows tells whether the reader held any
            ' row at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled while either adding or editing is allowed; for example,
                ' Canadd "N" with Canedit "Y" keeps it on.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' mChkLoop is lowered while the fields are reset and raised again before the province list
    ''' reloads. SetTemp also sets it to False and then True inside this window.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDirectmailcode.Text = ""
        TxtDirectmaildes.Text = ""
        TxtBegin.Text = ""
        TxtEnd.Text = ""
        ComboArmailprovince.Text = ""
        CheckProvince.Checked = False

        ' ComboArtype must have at least one item, or setting index 0 throws here.
        ComboArtype.SelectedIndex = 0
        SetTemp()
        TxtDirectmailcode.Focus()
        mChkLoop = True
        ShowProvince()
    End Sub
    ''' <summary>
    ''' Creates only a new connection, not a new command, and reuses myCmd, so that command must
    ''' already exist.
    ''' </summary>
    Private Sub ShowProvince()

        Select Case myDatabasetype
            Case DataType.DB_TYPE_ACCESS
                myConn = New System.Data.OleDb.OleDbConnection
            Case DataType.DB_TYPE_SQLSERV
                myConn = New System.Data.SqlClient.SqlConnection
            Case DataType.DB_TYPE_MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mSQL As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Province Order by Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboArmailprovince.Items.Clear()
            While mySqldr.Read
                ComboArmailprovince.Items.Add(mySqldr.Item("Province"))
            End While

            ' If the Province table is empty, index 0 throws. The Catch block then shows the
            ' message and closes the connection.
            ComboArmailprovince.SelectedIndex = 0


            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Binds the detail grid to a DataSet table with the Directmaildetail columns. The query
    ''' filters on the literal code 'Blank', so rows appear only if that code exists.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Select Case myDatabasetype
            Case DataType.DB_TYPE_ACCESS
                myConn = New System.Data.OleDb.OleDbConnection
            Case DataType.DB_TYPE_SQLSERV
                myConn = New System.Data.SqlClient.SqlConnection
            Case DataType.DB_TYPE_MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSQL As String = ""
        Dim mDtset As DataSet
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Directmaildetail Where Directmailcode='Blank'"
            Select Case myDatabasetype
                Case DataType.DB_TYPE_ACCESS
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSQL, myConn)
                Case DataType.DB_TYPE_SQLSERV
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSQL, myConn)
                Case DataType.DB_TYPE_MYSQL
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
            End Select
            mDtset = New DataSet

            ' Fill creates the "Directmaildetail" table from the query's result shape, and the
            ' grid binds to that table by name.
            myAdapter.Fill(mDtset, "Directmaildetail")

            GridControlDetail.DataSource = mDtset.Tables("Directmaildetail")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub



    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Repeats the toolbar rule as a guard, so the save does nothing when both add and edit are
    ''' "N". A title that ChkMode reads as "A", which ClearText sets through SetMode with "Add",
    ''' goes to AddData, and any other mode goes to EditData.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
