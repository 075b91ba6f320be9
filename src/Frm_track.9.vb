' Looks up customer records and person records by code in whichever database engine myDatabasetype
' selects (OleDb, SQL Server or MySQL), then copies the matching row into the form's boxes. Each
' lookup creates a new connection and command in the shared myConn and myCmd, opens it with
' myStrConn, binds values through AddParameter and reads the result through the shared reader
' mySqldr. The picker dialogs return their chosen code in myFormParameterStrA, and the click
' handlers pass it to a lookup before moving focus. Any failure is shown in a message box prefixed
' with mErrorMsg.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the parameter through whatever command myCmd currently holds, so it must run after
    ''' myCmd is created and before ExecuteReader. Late binding on Object lets one routine serve all
    ''' three providers. A Nothing value is stored as an empty string instead.
    ''' </summary>
    Private Sub AddParameter(ByVal ParamName As String, ByVal ParamValue As Object)
        Dim myParam As Object
        If ParamValue Is Nothing Then ParamValue = ""
        myParam = myCmd.CreateParameter
        myParam.ParameterName = ParamName
        myParam.Value = ParamValue
        myCmd.Parameters.Add(myParam)
    End Sub

    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim myJetConn As OleDbDataReader
        Dim mySqlConn As SqlDataReader
        Dim myMySqlConn As MySqlDataReader
        Dim mySQL As String
        ' An empty code returns before any connection is created, so the boxes keep their values.
        If SeekCode.Length = 0 Then Exit Sub
        ' If the type matches none of these cases, myConn and myCmd keep the objects left by the
        ' previous lookup.
        Select Case myDatabasetype
            Case DatabaseType.ACCESS
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.MSSQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Users at level "A" read the Arcode table with no restriction. Every other level goes
            ' through the policy view below.
            If myUserLevel = "A" Then
                mySQL = "Select * From Arcode Where Arcode=@SeekCode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    AddParameter("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row. HasRows then tells whether the query returned
                ' anything, so a code with no match leaves every box untouched.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' A database null in any of these columns cannot convert to String. That
                    ' exception goes to the Catch, and boxes already assigned keep their new
                    ' values.
                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    ComboArprovince.Text = mySqldr.Item("Arprovince")
                    TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArmobile.Text = mySqldr.Item("Armobile")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArweb.Text = mySqldr.Item("Arweb")
                    TxtTrackcode.Text = mySqldr.Item("Arlevelcode")
                    TxtTrackdes.Text = mySqldr.Item("Arleveldes")
                End If
                mySqldr.Close()
            Else
                ' The parentheses keep the Or inside the user filter. For example, user P01
                ' seeking C100 gets a row only when Arcode is C100 and either Personcode is P01 or
                ' Policylevel is '1'.
                mySQL = "Select * From  View_arcodepolicy  Where (Personcode=@UserCode Or Policylevel='1') "
                mySQL &= " And Arcode=@SeekCode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    ' Parameters are added in the order they appear in the SQL, which matters for
                    ' providers that bind by position rather than by name.
                    AddParameter("@UserCode", myUserCode)
                    AddParameter("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    ComboArprovince.Text = mySqldr.Item("Arprovince")
                    TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArmobile.Text = mySqldr.Item("Armobile")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArweb.Text = mySqldr.Item("Arweb")
                    TxtTrackcode.Text = mySqldr.Item("Arlevelcode")
                    TxtTrackdes.Text = mySqldr.Item("Arleveldes")
                End If
                mySqldr.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The connection is closed here as well as on the success path, because there is no
            ' Finally block.
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeekPerson_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim frmD As Frm_seekpersoncode
        frmD = New Frm_seekpersoncode
        frmD.Location = New Point(129, 101)
        frmD.ShowDialog(Me)
        frmD.Dispose()
        ' The dialog reports its choice through myFormParameterStrA after it closes. A blank or
        ' whitespace-only value skips the lookup.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If
        TxtUsercode.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the box reruns the lookup. A match overwrites TxtUsercode with the stored Personcode
    ''' value and fills the name.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtUsercode.Leave
        ShowPersoncode(TxtUsercode.Text)
    End Sub
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim myJetConn As OleDbDataReader
        Dim mySqlConn As SqlDataReader
        Dim myMySqlConn As MySqlDataReader
        Dim mySQL As String
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.ACCESS
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.MSSQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Personcode Where Personcode=@SeekCode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                AddParameter("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' The same first-row-then-HasRows check as the customer lookup, so an unknown person
            ' code changes nothing.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtUsercode.Text = mySqldr.Item("Personcode")
                TxtUsername.Text = mySqldr.Item("Personname")
            End If
            mySqldr.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally closes the connection whether the lookup succeeded or failed.
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnCallcenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCallcenter.Click

        Dim frmD As Frm_seekcallcenter
        frmD = New Frm_seekcallcenter

        frmD.Location = New Point(129, 101)
        frmD.ShowDialog(Me)
        frmD.Dispose()
        ' Follows the same hand-off as the person picker: a non-blank code from the dialog is
        ' looked up, then focus moves to TxtRefdoc.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCallcenter(myFormParameterStrA)
        End If
        TxtRefdoc.Focus()
    End Sub


End Class
