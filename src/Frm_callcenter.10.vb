' Looks up reference codes (sector, level, media, contact, problem) and fills each code text box
' and its description box from the matching row. Each code has two entry paths into the same
' lookup routine: a seek button that opens a modal picker and reads the chosen code from
' myFormParameterStrA, and the text box's Leave handler, which passes whatever the user typed. All
' the lookup routines share the form-level myConn, myCmd and mySqldr fields, choose the provider
' from myDatabasetype and connect with myStrConn, so only one lookup can use them at a time.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtArsectorcode and TxtArsectordes from the Arsectorcode table row whose key equals
    ''' SeekCode; an empty code returns at once without touching the database.
    ''' </summary>
    Private Sub ShowArsectorcode(ByVal SeekCode As String)
        'Get data from database
        If SeekCode.Length = 0 Then Exit Sub
        ' Builds a fresh connection and command of the provider matching myDatabasetype, so the
        ' same query text runs against Access, SQL Server or MySQL.
        Select Case myDatabasetype
            Case DbType.Access : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case DbType.SqlServer : myConn = New SqlConnection : myCmd = New SqlCommand
            Case DbType.MySQL : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                ' The connection field is shared by every lookup, so it is closed first in case it
                ' was left open before the connection string is reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The value goes in as a parameter rather than being joined into the SQL text. OleDb
            ' binds parameters by position, but with a single parameter the name and position
            ' agree for all three providers.
            mySql = "Select * From Arsectorcode Where Arsectorcode=@SeekCode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' Clearing keeps the command to exactly one @SeekCode value.
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If the code is not found, HasRows is False and
            ' both text boxes keep their current text.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Writing the stored value back replaces the typed text with the code as it is
                ' held in the table.
                TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                TxtArsectordes.Text = mySqldr.Item("Arsectordes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including a failed connect or query, is shown to the user with the
            ' mErrorMsg prefix instead of being raised to the caller.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The reader is Nothing if no lookup has reached ExecuteReader yet, so it is closed
            ' only when it exists.
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the level-code picker as a modal dialog and, if it leaves a code behind, looks that
    ''' code up.
    ''' </summary>
    Private Sub BtnSeekArlevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekArlevel.Click
        Dim Frm_seekarlevelcode As New Frm_seekarlevelcode
        Frm_seekarlevelcode.Location = New Point(129, 101)
        ' ShowDialog blocks until the picker closes, so the picker must have set
        ' myFormParameterStrA by then for the check below to see the choice.
        Frm_seekarlevelcode.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        Frm_seekarlevelcode.Dispose()
        ' Trim means a value of only spaces counts as no choice. For example " " gives length 0
        ' and skips the lookup.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArlevelcode(myFormParameterStrA)
        End If
        ' Focus returns to the code box, so its Leave handler runs the lookup again when the user
        ' moves on.
        TxtArlevelcode.Focus()
    End Sub
    Private Sub TxtArlevelcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArlevelcode.Leave
        ' Looks up whatever the user typed. Setting Text inside ShowArlevelcode does not raise
        ' Leave, so the lookup does not repeat itself.
        ShowArlevelcode(TxtArlevelcode.Text)
    End Sub
    ''' <summary>
    ''' Same lookup as ShowArsectorcode, against the Arlevelcode table, filling TxtArlevelcode and
    ''' TxtArleveldes.
    ''' </summary>
    Private Sub ShowArlevelcode(ByVal SeekCode As String)
        'Get data from database
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DbType.Access : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case DbType.SqlServer : myConn = New SqlConnection : myCmd = New SqlCommand
            Case DbType.MySQL : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Arlevelcode Where Arlevelcode=@SeekCode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArlevelcode.Text = mySqldr.Item("Arlevelcode")
                TxtArleveldes.Text = mySqldr.Item("Arleveldes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Media-code picker; it follows the same modal pick, dispose, look up and refocus order as the
    ''' level-code button.
    ''' </summary>
    Private Sub BtnSeekMedia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekMedia.Click
        Dim Frm_seekmediacode As New Frm_seekmediacode
        Frm_seekmediacode.Location = New Point(129, 101)
        Frm_seekmediacode.ShowDialog(Me)
        Frm_seekmediacode.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowMediacode(myFormParameterStrA)
        End If
        TxtMediacode.Focus()
    End Sub
    Private Sub TxtMediacode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMediacode.Leave
        ShowMediacode(TxtMediacode.Text)
    End Sub
    ''' <summary>
    ''' Media-code lookup against the Mediacode table, filling TxtMediacode and TxtMediades with the
    ''' same shared fields and error handling.
    ''' </summary>
    Private Sub ShowMediacode(ByVal SeekCode As String)
        'Get data from database
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DbType.Access : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case DbType.SqlServer : myConn = New SqlConnection : myCmd = New SqlCommand
            Case DbType.MySQL : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Mediacode Where Mediacode=@SeekCode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtMediacode.Text = mySqldr.Item("Mediacode")
                TxtMediades.Text = mySqldr.Item("Mediades")
            End If
            myConn.Close()
            mySqldr.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Contact-code picker; the chosen code comes back through the same shared myFormParameterStrA
    ''' field as the other pickers.
    ''' </summary>
    Private Sub BtnSeekContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekContact.Click
        Dim Frm_seekcontactcode As New Frm_seekcontactcode
        Frm_seekcontactcode.Location = New Point(129, 101)
        Frm_seekcontactcode.ShowDialog(Me)
        Frm_seekcontactcode.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowContactcode(myFormParameterStrA)
        End If
        TxtContactcode.Focus()
    End Sub
    Private Sub TxtContactcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContactcode.Leave
        ShowContactcode(TxtContactcode.Text)
    End Sub
    ''' <summary>
    ''' Contact-code lookup against the Contactcode table, filling TxtContactcode and TxtContactdes.
    ''' </summary>
    Private Sub ShowContactcode(ByVal SeekCode As String)
        'Get data from database
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DbType.Access : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case DbType.SqlServer : myConn = New SqlConnection : myCmd = New SqlCommand
            Case DbType.MySQL : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Contactcode Where Contactcode=@SeekCode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtContactcode.Text = mySqldr.Item("Contactcode")
                TxtContactdes.Text = mySqldr.Item("Contactdes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Problem-code picker; it hands a non-blank choice to ShowProblemcode and then returns focus
    ''' to TxtProblemcode.
    ''' </summary>
    Private Sub BtnSeekProblem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekProblem.Click
        Dim Frm_seekproblemcode As New Frm_seekproblemcode
        Frm_seekproblemcode.Location = New Point(129, 101)
        Frm_seekproblemcode.ShowDialog(Me)
        Frm_seekproblemcode.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowProblemcode(myFormParameterStrA)
        End If
        TxtProblemcode.Focus()
    End Sub
    ''' <summary>
    ''' Runs the problem-code lookup on the typed text when the box loses focus, as the other Leave
    ''' handlers do.
    ''' </summary>
    Private Sub TxtProblemcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProblemcode.Leave
        ShowProblemcode(TxtProblemcode.Text)
    End Sub

End Class
