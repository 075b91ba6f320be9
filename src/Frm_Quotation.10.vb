' Fills the customer, salesperson and sales team fields of the quotation form by looking up a code
' in the database chosen by myDatabasetype. Each Show routine puts a new connection and command
' for the matching provider into the shared myConn and myCmd, opens it with myStrConn, runs one
' parameterized query built with SqlParam and copies the first row into text boxes. The seek
' buttons open a modal picker and read its choice from myFormParameterStrA, while leaving a code
' box runs the same lookup directly. Each lookup clears mChkLoop, which the grid's person-code
' handler checks first.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

#Region "Private methods"
    Private Function SqlParam(ParamName As String) As String
        If myDatabasetype = DbTypeEnum.ACCESS Then Return "?"
        Return "@" & ParamName
    End Function

    ''' <summary>
    ''' Looks up one customer by code and fills the customer text boxes; a code with no matching row
    ''' leaves the boxes as they were.
    ''' </summary>
    Private Sub ShowArcode(SeekCode As String)
        Dim StrSql As String
        Dim DrA As OleDb.OleDbDataReader
        Dim DrS As SqlClient.SqlDataReader
        Dim DrM As MySql.Data.MySqlClient.MySqlDataReader
        Dim MyEx As Exception
        Dim I As Integer

        ' An empty code returns at once, before any connection is made.
        If SeekCode.Length = 0 Then Exit Sub
        ' Clearing mChkLoop makes GridViewPolicy_CellValueChanged return early until other code
        ' sets the flag again.
        mChkLoop = False

        ' Connection and command must come from the same provider, because the command is later
        ' bound to myConn.
        Select Case myDatabasetype
            Case DbTypeEnum.ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DbTypeEnum.SQLSERVER
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DbTypeEnum.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        StrSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" may read any customer; other users go through View_arcodepolicy and see
            ' only rows tied to their own person code or with Policylevel '1'.
            If myUserLevel = "A" Then
                StrSql = "Select * From Arcode Where Arcode=" & SqlParam("SeekCode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    ' Under Access the "?" markers are bound by position, so the name given here
                    ' has no effect there.
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                ' HasRows is checked after Read, so no match simply skips the copy; a NULL column
                ' makes the string assignment throw, and the Catch reports it after earlier boxes
                ' have already been filled.
                If mySqldr.HasRows = True Then
                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2") & " " & mySqldr.Item("Arprovince") & " " & mySqldr.Item("Arpostcode")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
                End If
                mySqldr.Close()
            Else
                StrSql = "Select * From View_arcodepolicy Where (Personcode=" & SqlParam("Personcode") & " Or Policylevel='1') "
                StrSql = StrSql & " And Arcode=" & SqlParam("SeekCode") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    ' Parameters are added in the same order as their markers in StrSql, which the
                    ' positional "?" binding under Access depends on.
                    .Parameters.AddWithValue("@Personcode", myUserCode)
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
                End If
                mySqldr.Close()
            End If
            myConn.Close()

        Catch MyEx
            ' Errors are shown as a warning prefixed with mErrorMsg, and the connection is closed
            ' so the next lookup starts fresh.
            MessageBox.Show(mErrorMsg & MyEx.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up a salesperson by code and fills the code, name and team boxes from the Personcode
    ''' table.
    ''' </summary>
    Private Sub ShowPersoncode(SeekCode As String)
        Dim StrSql As String
        Dim DrA As OleDb.OleDbDataReader
        Dim DrS As SqlClient.SqlDataReader
        Dim DrM As MySql.Data.MySqlClient.MySqlDataReader
        Dim MyEx As Exception
        Dim I As Integer

        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False

        Select Case myDatabasetype
            Case DbTypeEnum.ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DbTypeEnum.SQLSERVER
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DbTypeEnum.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        StrSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            StrSql = "Select * From Personcode Where Personcode=" & SqlParam("SeekCode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtSalecode.Text = mySqldr.Item("Personcode")
                TxtSalename.Text = mySqldr.Item("Personname")
                ' The team box is overwritten with the person's team, so picking a salesperson
                ' also sets the team.
                TxtSaleteam.Text = mySqldr.Item("Saleteam")
            End If
            myConn.Close()

        Catch MyEx
            MessageBox.Show(mErrorMsg & MyEx.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Checks a sales team code against the Saleteam table and writes the stored value back into
    ''' TxtSaleteam when a row exists.
    ''' </summary>
    Private Sub ShowSaleteam(SeekCode As String)
        Dim StrSql As String
        Dim DrA As OleDb.OleDbDataReader
        Dim DrS As SqlClient.SqlDataReader
        Dim DrM As MySql.Data.MySqlClient.MySqlDataReader
        Dim MyEx As Exception
        Dim I As Integer

        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False

        Select Case myDatabasetype
            Case DbTypeEnum.ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DbTypeEnum.SQLSERVER
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DbTypeEnum.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        StrSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            StrSql = "Select * From Saleteam Where Saleteam=" & SqlParam("SeekCode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtSaleteam.Text = mySqldr.Item("Saleteam")
            End If
            myConn.Close()

        Catch MyEx
            MessageBox.Show(mErrorMsg & MyEx.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

#End Region

#Region "Control Events"

    '超连接销售代码
    Private Sub BtnSeekSalecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekSalecode.Click
        ' The picker returns its selection through the shared myFormParameterStrA rather than
        ' through a property of the dialog.
        Dim MyForm As Frm_seekpersoncode = New Frm_seekpersoncode
        MyForm.Location = New Point(129, 101)
        ' ShowDialog blocks until the picker closes, so the parameter is read only after a choice
        ' is made.
        MyForm.ShowDialog(Me)
        MyForm.Dispose()
        ' A blank or whitespace-only result means nothing was chosen, and the lookup is skipped.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowPersoncode(myFormParameterStrA)
        TxtSalecode.Focus()
    End Sub

    '输入销售代码
    Private Sub TxtSalecode_Leave(sender As Object, e As System.EventArgs) Handles TxtSalecode.Leave
        ' Runs the lookup when focus leaves the box, so a typed code fills the name and team the
        ' same way a picked one does.
        If TxtSalecode.Text.Length > 0 Then Call ShowPersoncode(TxtSalecode.Text)
    End Sub

    '超连接团队
    Private Sub BtnSeekSaleteam_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekSaleteam.Click
        Dim MyForm As Frm_seeksaleteam = New Frm_seeksaleteam
        MyForm.Location = New Point(129, 101)
        MyForm.ShowDialog(Me)
        MyForm.Dispose()
        ' Same pattern as the salesperson picker, with the chosen team code read back from
        ' myFormParameterStrA.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowSaleteam(myFormParameterStrA)
        TxtSaleteam.Focus()
    End Sub

    '输入销售团队
    Private Sub TxtSaleteam_Leave(sender As Object, e As System.EventArgs) Handles TxtSaleteam.Leave
        ' Any non-empty text is looked up on leaving the box; an unknown team leaves the typed
        ' text unchanged.
        If TxtSaleteam.Text.Length > 0 Then Call ShowSaleteam(TxtSaleteam.Text)
    End Sub


    '明细数据中, 选择人员代码
    Private Sub GridViewPolicy_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GridViewPolicy.CellValueChanged
        Dim Seekcode As String

        ' While mChkLoop is False, which every Show routine in this form sets, grid edits do not
        ' trigger ShowPerson.
        If Not mChkLoop Then Exit Sub
        ' This matches the column's Name, not its data field, so renaming the grid column stops
        ' the lookup.
        If e.Column.Name = "Personcode" Then
            Seekcode = e.Value.ToString
            ShowPerson(Seekcode)
        End If

    End Sub

#End Region

End Class
