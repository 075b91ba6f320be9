Imports System.IO

''' <summary>
''' Log-in dialog, opened modally by Frm_main at start and to switch users. A Personcode row with
''' Prguser "Y" and the same Passwords logs in: myUserCode, myUserName and myUserLevel are set,
''' and the name shown in the status strip is handed back in myFormParameterStrA. Closing without
''' a log-in hands back "", and Frm_main then closes.
''' </summary>
Public Class Frm_login
    Dim mLoginname As String = ""
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสผู้ใช้ โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "รหัสผู้ใช้หรือรหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ !"

    Private Sub Frm_login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' No tab control is passed. SetLanguage below reads only label, button and form lines,
        ' plus the WAN, NFD and ERR message lines.
        CreateLanguageFileNoGrid(Me, Nothing)
        SetLanguage()
    End Sub

    Private Sub SetLanguage()
        Dim sFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(sFile) Then Exit Sub
        Using objReader As StreamReader = File.OpenText(sFile)
            Dim sInput As String = objReader.ReadLine
            Dim sPart() As String, sLang As String
            Do While Not sInput Is Nothing
                sPart = Split(sInput, ",")
                sLang = Trim(sPart(0))
                If sLang = "LAB" Or sLang = "BTN" Then Call ShowLangText(Me, Nothing, Nothing, sPart)
                If sLang = "FRM" Then Call ShowLangForm(Me, sPart)
                If sLang = "MSG" Then
                    If sPart(1) = "WAN" Then mWarningMsg = ShowLangMSG(sPart(1), sPart)
                    If sPart(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(sPart(1), sPart)
                    If sPart(1) = "ERR" Then mErrorMsg = ShowLangMSG(sPart(1), sPart)
                End If
                sInput = objReader.ReadLine
                ' Reading stops at the first blank line. At end of file ReadLine gives Nothing,
                ' which Trim turns into "", so the loop ends there too.
                If Trim(sInput).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub Frm_login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move to the next control and Up to the previous one. F2 logs in like the
        ' OK button, and F9 closes without a log-in.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then LoginData()
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim Frm As New Frm_language
                Frm.Location = New Point(129, 101)
                Frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_login_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Function ParamMarker(ByVal mName As String) As String
        ' Type 0 (OleDb) takes positional "?" markers, while the other providers take named "@"
        ' markers. OleDb ignores the parameter names added in LoginData, so Personcode must be
        ' added before Prguser to match the marker order.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        LoginData()
    End Sub

    ''' <summary>
    ''' The password is compared here rather than in the SQL, so letter case counts whatever the
    ''' database's collation.
    ''' </summary>
    Private Sub LoginData()
        ' Only the code is trimmed, both for this check and for the query. The password is
        ' compared exactly as typed, so a trailing space makes the log-in fail.
        If Trim(TxtPersoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                ' Only rows flagged Prguser "Y" are looked up, so a known code without that flag
                ' fails the same way a wrong code does.
                .CommandText = "Select * From Personcode Where Personcode=" & ParamMarker("Personcode") & " And Prguser=" & ParamMarker("Prguser")
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", Trim(TxtPersoncode.Text))
                .Parameters.AddWithValue("@Prguser", "Y")
                mySqldr = .ExecuteReader
            End With
            ' The result of Read is not used. AndAlso after HasRows keeps the password column from
            ' being read when no row came back.
            mySqldr.Read()
            If mySqldr.HasRows = True AndAlso mySqldr.Item("Passwords").ToString = TxtPasswords.Text Then
                myUserCode = mySqldr.Item("Personcode").ToString
                myUserName = mySqldr.Item("Personname").ToString
                myUserLevel = mySqldr.Item("Personlevel").ToString
                ' The status-strip name falls back to the code when Personname is empty. For
                ' example, a blank Personname with code 001 hands back "001".
                mLoginname = IIf(myUserName.Length > 0, myUserName, myUserCode)
                myConn.Close()
                Me.Close()
                Exit Sub
            End If
            ' After a wrong code or password the connection is closed and the password box is
            ' emptied and focused, while the code stays for another try.
            myConn.Close()
            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TxtPasswords.Text = ""
            TxtPasswords.Focus()
        Catch ex As Exception
            ' A connection or query error only shows the message. The dialog stays open and no
            ' user variables are set.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands back the logged-in name, or "" however the dialog was closed without a log-in (a
    ''' Ctrl+L on this dialog leaves the form's Name in the slot).
    ''' </summary>
    Private Sub Frm_login_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myFormParameterStrA = mLoginname
    End Sub
End Class
