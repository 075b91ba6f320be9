' Looks up code values in the database to fill the paired code and description text boxes on this
' form, and gives the grid views their keyboard shortcuts. A lookup starts when a search button
' closes its dialog or when a code text box loses focus, and then goes through a ShowXxx method.
' Those methods share the form-level myConn, myCmd and mySqldr fields, so each call rebuilds and
' reopens them before querying. The search dialogs return the chosen code through the shared
' myFormParameterStrA, which is read right after ShowDialog returns. The key handlers map the same
' function keys to save, delete, clear, print, close and mode switching.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtArsectorcode and TxtArsectordes from the Arsectorcode row that matches SeekCode; an
    ''' empty code returns at once without touching the database.
    ''' </summary>
    Private Sub ShowArsectorcode(ByVal SeekCode As String)
        Dim myCol As Integer

        If SeekCode.Length = 0 Then
            Return
        End If

        ' Picks the ADO.NET provider from myDatabasetype: 0, 1 or 2. With any other value, the
        ' Select matches nothing and the fields keep whatever objects an earlier call left in
        ' them.
        Select Case myDatabasetype
            Case 0 ' Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 ' SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySqlText As String = ""
        Try
            With myConn
                ' The connection field is shared, so it is closed first if still open; setting
                ' ConnectionString on an open connection would fail.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' SeekCode goes in as a parameter, not as text joined into the SQL string.
            mySqlText = "Select * From Arsectorcode Where Arsectorcode=@SeekCode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlText
                .Connection = myConn
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader()
            End With

            ' Only the first row is read. HasRows tells a match from no match, and with no match
            ' both text boxes keep their current text.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                Me.TxtArsectordes.Text = mySqldr.Item("Arsectordes")
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure, from opening the connection through reading the columns, is shown as
            ' mErrorMsg followed by the exception text, and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Opens the appointment-code search dialog modally and then loads the code it left in
    ''' myFormParameterStrA; an empty result makes ShowAppointcode return without a query.
    ''' </summary>
    Private Sub BtnSeekArlevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArlevel.Click
        Dim MyForm As New Frm_seekappointcode
        MyForm.Location = New Point(129, 101)
        MyForm.ShowDialog(Me)
        MyForm.Dispose()
        ShowAppointcode(myFormParameterStrA)
        Me.TxtAppointcode.Focus()
    End Sub

    ''' <summary>
    ''' Checks the typed code on leaving TxtAppointcode; on a match, the box is rewritten with the
    ''' stored code and the description is filled in.
    ''' </summary>
    Private Sub TxtArlevelcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAppointcode.Leave
        ShowAppointcode(Me.TxtAppointcode.Text)
    End Sub
    ''' <summary>
    ''' Same lookup pattern as ShowArsectorcode, against the Appointcode table, filling
    ''' TxtAppointcode and TxtAppointdes.
    ''' </summary>
    Private Sub ShowAppointcode(ByVal SeekCode As String)
        Dim myCol As Integer

        If SeekCode.Length = 0 Then
            Return
        End If

        Select Case myDatabasetype
            Case 0 ' Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 ' SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySqlText As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlText = "Select * From Appointcode Where Appointcode=@SeekCode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlText
                .Connection = myConn
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader()
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.TxtAppointcode.Text = mySqldr.Item("Appointcode")
                Me.TxtAppointdes.Text = mySqldr.Item("Appointdes")
            End If
            ' Closes the reader before the connection.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reacts only while mChkLoop is set, and only to edits in the Personcode column, passing the
    ''' new cell value as text to ShowPerson.
    ''' </summary>
    Private Sub GridViewPolicy_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPolicy.CellValueChanged
        If mChkLoop Then
            Dim myValue As String
            If e.Column.Name = "Personcode" Then
                myValue = e.Value.ToString()
                ShowPerson(myValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move to the next field by sending Tab, and Up moves back with Shift+Tab ("+"
    ''' is the SendKeys Shift prefix); SendWait blocks until the keystroke is processed.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' Function keys run the form actions: F2 save, F3 delete, F4 clear, F5 and F6 PrintData
        ' with "P" or "D", F9 close, F12 mode switch.
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' SwitchMode gets the current caption and returns the new one, so the mode shows in
            ' the window title.
            Me.Text = SwitchMode(Me.Text)
        End If
        ' Ctrl+L opens the language dialog for this form, passing its name through
        ' myFormParameterStrA, except when myVersion is "SS".
        If (e.Control And e.KeyCode = Keys.L) Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim REG As New Frm_language
            REG.Location = New Point(129, 101)
            REG.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same key map as GridViewDetail_KeyDown, for the file grid.
    ''' </summary>
    Private Sub GridViewFile_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        If (e.Control And e.KeyCode = Keys.L) Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim REG As New Frm_language
            REG.Location = New Point(129, 101)
            REG.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same key map again, for the policy grid.
    ''' </summary>
    Private Sub GridViewPolicy_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPolicy.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        If (e.Control And e.KeyCode = Keys.L) Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim REG As New Frm_language
            REG.Location = New Point(129, 101)
            REG.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the appointment search, this one skips the lookup when the returned code is blank or
    ''' only whitespace, and focus then goes back to TxtArcode.
    ''' </summary>
    Private Sub BtnArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArcode.Click
        Dim MyForm As New Frm_seekarcode
        MyForm.Location = New Point(129, 101)
        MyForm.ShowDialog(Me)
        MyForm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArcode(myFormParameterStrA)
        End If
        Me.TxtArcode.Focus()
    End Sub

    ''' <summary>
    ''' Checks the typed customer code through ShowArcode whenever TxtArcode loses focus.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        ShowArcode(Me.TxtArcode.Text)
    End Sub
End Class
