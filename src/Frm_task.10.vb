' Looks up sector and task codes and shows them on the task form, and handles the form's lookup
' buttons, text-box exits and grid keys. The lookups build a connection and command for whichever
' of three providers myModule.myDatabasetype selects, then query by code. The results land in the
' paired code and description text boxes. Search buttons open a modal dialog and then look up
' whatever code is left in the shared myFormParameterStrA. The grid key handlers turn Enter and
' the arrow keys into Tab moves and send function keys to save, delete, clear, print, close and
' mode switching.
Imports System
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Imports System.Drawing


Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

#Region "   Variables Declaration"
 
#End Region

#Region " Defined Function"
 
    
    ''' <summary>
    ''' Fills TxtArsectorcode and TxtArsectordes from the first Arsectorcode row matching SeekCode.
    ''' If nothing matches, both boxes keep their old text.
    ''' </summary>
    Private Sub ShowArsectorcode(ByVal SeekCode As String)
        Dim mSql As String
        Dim mySqlOleDr As System.Data.OleDb.OleDbDataReader
        Dim mySqlSsDr As System.Data.SqlClient.SqlDataReader
        Dim mySqlMyDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim i As Integer
        Dim myParam As Object

        ' An empty code skips the database round trip entirely, so callers can pass an unset
        ' dialog result without checks.
        If SeekCode.Length = 0 Then Exit Sub

        ' Type 0 uses OleDb, 1 uses SqlClient and 2 uses MySQL; the shared myConn and myCmd are
        ' replaced with fresh objects on every call.
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                ' Closing first lets ConnectionString be reassigned, because it cannot be changed
                ' while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb matches parameters by position with a bare question mark, while the other two
            ' providers bind by the @SeekCode name, so the same parameter object fits both forms.
            If myModule.myDatabasetype = 0 Then
                mSql = "Select * From Arsectorcode Where Arsectorcode=?"
            Else
                mSql = "Select * From Arsectorcode Where Arsectorcode=@SeekCode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' CreateParameter returns the provider's own parameter type, so one late-bound
                ' block serves all three providers.
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is checked; HasRows is true whenever the query
            ' returned any row, so only the first matching row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A null column here would fail the conversion to text and fall into the Catch,
                ' which shows the message box.
                TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                TxtArsectordes.Text = mySqldr.Item("Arsectordes")
            End If
            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as ShowArsectorcode, but against the Taskcode table, filling TxtTaskcode and
    ''' TxtTaskdes.
    ''' </summary>
    Private Sub ShowTaskcode(ByVal SeekCode As String)
        Dim mSql As String
        Dim mySqlOleDr As System.Data.OleDb.OleDbDataReader
        Dim mySqlSsDr As System.Data.SqlClient.SqlDataReader
        Dim mySqlMyDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim i As Integer
        Dim myParam As Object

        If SeekCode.Length = 0 Then Exit Sub

        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If myModule.myDatabasetype = 0 Then
                mSql = "Select * From Taskcode Where Taskcode=?"
            Else
                mSql = "Select * From Taskcode Where Taskcode=@SeekCode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtTaskcode.Text = mySqldr.Item("Taskcode")
                TxtTaskdes.Text = mySqldr.Item("Taskdes")
            End If
            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "   Other Function"
    ''' <summary>
    ''' Shows the task-code search modally, then looks up the code left in myFormParameterStrA. When
    ''' that is empty, ShowTaskcode returns without touching the boxes.
    ''' </summary>
    Private Sub BtnSeekArlevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArlevel.Click
        Dim dForm As New Frm_seektaskcode
        dForm.Location = New Point(129, 101)
        dForm.ShowDialog(Me)
        dForm.Dispose()
        ShowTaskcode(myFormParameterStrA)
        ' Focus goes back to the code box, so leaving it later runs the Leave lookup again on the
        ' same text.
        TxtTaskcode.Focus()
    End Sub
	
    ''' <summary>
    ''' Checks typed codes on exit; an unknown code leaves the description as it was, and no message
    ''' is shown.
    ''' </summary>
    Private Sub TxtTaskcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaskcode.Leave
        ShowTaskcode(TxtTaskcode.Text)
    End Sub

    Private Sub GridViewPolicy_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPolicy.CellValueChanged
        Dim myCode As String
        ' mChkLoop acts as a gate: while it is False, edits to the Personcode column trigger no
        ' person lookup.
        If (mChkLoop = False) Then Exit Sub
        If (e.Column.Name = "Personcode") Then
            myCode = e.Value.ToString
            ShowPerson(myCode)
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down both advance with Tab and Up goes back with Shift+Tab, so the arrow keys move
    ''' between cells instead of rows. Any other key goes to the function-key shortcuts.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData("P")
            If e.KeyCode = Keys.F6 Then PrintData("D")
            If e.KeyCode = Keys.F9 Then Close()
            ' F12 passes the current caption to SwitchMode and shows the text it returns as the
            ' new caption.
            If e.KeyCode = Keys.F12 Then Me.Text = myModule.SwitchMode(Me.Text)
            ' Ctrl+L opens the language form modally after storing this form's name in
            ' myFormParameterStrA. When myVersion is "SS" it returns early and nothing opens.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion = "SS" Then Exit Sub
                myFormParameterStrA = Me.Name
                Dim dForm As New Frm_language
                dForm.Location = New Point(129, 101)
                dForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same keyboard mapping as GridViewDetail_KeyDown, applied to the file grid.
    ''' </summary>
    Private Sub GridViewFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData("P")
            If e.KeyCode = Keys.F6 Then PrintData("D")
            If e.KeyCode = Keys.F9 Then Close()
            If e.KeyCode = Keys.F12 Then Me.Text = myModule.SwitchMode(Me.Text)
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion = "SS" Then Exit Sub
                myFormParameterStrA = Me.Name
                Dim dForm As New Frm_language
                dForm.Location = New Point(129, 101)
                dForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same keyboard mapping as GridViewDetail_KeyDown, applied to the policy grid.
    ''' </summary>
    Private Sub GridViewPolicy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPolicy.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData("P")
            If e.KeyCode = Keys.F6 Then PrintData("D")
            If e.KeyCode = Keys.F9 Then Close()
            If e.KeyCode = Keys.F12 Then Me.Text = myModule.SwitchMode(Me.Text)
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion = "SS" Then Exit Sub
                myFormParameterStrA = Me.Name
                Dim dForm As New Frm_language
                dForm.Location = New Point(129, 101)
                dForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the search dialog from the first character of the reference-document type. For
    ''' example, text starting "1" opens the call-center search, and any other first character opens
    ''' the appointment search.
    ''' </summary>
    Private Sub BtnSeekRefdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRefdoc.Click
        ' No type chosen means no way to know which search to open, so the click does nothing.
        If ComboRefdoctype.Text.Length = 0 Then Exit Sub
        If Mid((ComboRefdoctype.Text), 1, 1) = "1" Then
            Dim dForm As New Frm_seekcallcenter
            dForm.Location = New Point(129, 101)
            dForm.ShowDialog(Me)
            dForm.Dispose()
            ShowCallcenter(myFormParameterStrA)
        Else
            Dim dForm As New Frm_seekarappoint
            dForm.Location = New Point(129, 101)
            dForm.ShowDialog(Me)
            dForm.Dispose()
            ShowArappoint(myFormParameterStrA)
        End If
        ' Returns focus to TxtRefdoc after either branch, so its Leave handler fires when the user
        ' moves on.
        TxtRefdoc.Focus()
    End Sub

    ''' <summary>
    ''' On exit from TxtRefdoc, the combo's selection decides the lookup. Index 0 looks the text up
    ''' as a call-center reference, and any other selection as an appointment.
    ''' </summary>
    Private Sub TxtRefdoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefdoc.Leave
        If ComboRefdoctype.Text.Length = 0 Then Exit Sub
        If ComboRefdoctype.SelectedIndex = 0 Then
            ShowCallcenter(TxtRefdoc.Text)
        Else
            ShowArappoint(TxtRefdoc.Text)
        End If

    End Sub

#End Region
End Class
