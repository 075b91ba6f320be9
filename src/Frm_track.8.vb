' Handles the track form's lookups, grid keys and link opening. Seek dialogs hand back a chosen
' code through the shared myFormParameterStrA. ShowTrackcode and ShowContactcode then look that
' code up and fill the matching text fields. Both lookups build a connection and command for the
' provider picked by myDatabasetype and store them in the shared myConn, myCmd and mySqldr, so
' each lookup replaces the previous one's objects. While the detail grid has focus, form-level key
' preview is switched off and the grid's own KeyDown maps keys to navigation and to the save,
' delete, clear, print and close actions.
Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    Private Sub BtmAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmAdj.Click
        ' Renumbers the Item column to 1..RowCount in display order by walking the focused row
        ' down the grid; with three rows the values become 1, 2 and 3, and focus then returns to
        ' the first row.
        GridViewDetail.MoveFirst()
        For i As Integer = 1 To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), i)
            GridViewDetail.MoveNext()
        Next i
        GridViewDetail.MoveFirst()
    End Sub
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        ' Turns off KeyPreview so keys reach the grid's KeyDown without the form handling them
        ' first; LostFocus turns it back on.
        KeyPreview = False
    End Sub
    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        KeyPreview = True
    End Sub
    Private Sub BtnSeekArlevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekTrackcode.Click
        Dim mFrm As New Frm_seektrackcode
        mFrm.Location = New Point(129, 101)
        mFrm.ShowDialog(Me)
        mFrm.Dispose()
        ' The seek dialog leaves its chosen code in myFormParameterStrA, and only a value that is
        ' not blank after trimming triggers a lookup.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowTrackcode(myFormParameterStrA)
        End If
        TxtTrackcode.Focus()
    End Sub

    Private Sub TxtArlevelcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTrackcode.Leave
        ' The trim check keeps whitespace-only text from reaching ShowTrackcode, which itself
        ' rejects only a zero-length string.
        If Trim(TxtTrackcode.Text).Length > 0 Then
            ShowTrackcode(TxtTrackcode.Text)
        End If
    End Sub
    Private Sub ShowTrackcode(ByVal SeekCode As String)

        Dim myStr As String
        Dim rsTmp As OleDb.OleDbDataReader
        Dim rsTmpSQL As SqlClient.SqlDataReader
        Dim rsTmpMYSQL As MySql.Data.MySqlClient.MySqlDataReader

        Dim e As Exception
        Dim i As Integer
        Dim paramName As String
        ' An empty code returns before any connection is made, but a code of only spaces still
        ' goes to the query.
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False
        ' Values 0, 1 and 2 select OLE DB, SQL Server and MySQL; any other value leaves myConn and
        ' myCmd as they were.
        Select Case myDatabasetype
            Case 0
                myConn = (New OleDb.OleDbConnection)
                myCmd = (New OleDb.OleDbCommand)
            Case 1
                myConn = (New SqlClient.SqlConnection)
                myCmd = (New SqlClient.SqlCommand)
            Case 2
                myConn = (New MySql.Data.MySqlClient.MySqlConnection)
                myCmd = (New MySql.Data.MySqlClient.MySqlCommand)
        End Select
        myStr = ""
        Try
            With myConn
                ' ADO.NET does not allow ConnectionString to be changed on an open connection, so
                ' an open one is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = (myStrConn)
                .Open()
            End With

            ' OLE DB binds parameters by position through "?", so the name given below is ignored
            ' there, while SqlClient and MySQL match it against "@SeekCode" in the text.
            If myDatabasetype = 0 Then paramName = "?" Else paramName = "@SeekCode"
            myStr = "Select * From Trackcode Where Trackcode=" & paramName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = (myStr)
                .Connection = (myConn)
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = (.ExecuteReader)
            End With
            ' Read moves to the first row. HasRows then decides whether to fill the fields, so
            ' only the first match is used and a missing code leaves the fields unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                'Find at least one record.
                TxtTrackcode.Text = (mySqldr.Item("Trackcode"))
                TxtTrackdes.Text = (mySqldr.Item("Trackdes"))
                TxtOpportunities.Value = (mySqldr.Item("Opportunities"))
            End If
            myConn.Close()
        Catch e
            ' Any failure in opening, querying or reading is shown with the mErrorMsg prefix, and
            ' the connection is closed on this path as well as on success.
            MessageBox.Show(mErrorMsg & e.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub BtnSeekQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekQuotation.Click
        Dim mFrm As New Frm_seekquotation

        mFrm.Location = New Point(129, 101)
        mFrm.ShowDialog(Me)
        mFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ' The quotation code is copied as returned, with no table lookup.
            TxtQuotationdoc.Text = myFormParameterStrA
        End If
        TxtQuotationdoc.Focus()
    End Sub

    Private Sub BtnSeekContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekContact.Click
        Dim mFrm As New Frm_seekcontactcode

        mFrm.Location = New Point(129, 101)
        mFrm.ShowDialog(Me)
        mFrm.Dispose()
        ' Unlike the other seek buttons, this calls the lookup without a trim check and relies on
        ' ShowContactcode's zero-length exit.
        ShowContactcode(myFormParameterStrA)
        TxtContactcode.Focus()
    End Sub
    Private Sub TxtContactcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContactcode.Leave

        ShowContactcode(TxtContactcode.Text)

    End Sub
    Private Sub ShowContactcode(ByVal SeekCode As String)

        Dim myStr As String
        Dim rsTmp As OleDb.OleDbDataReader
        Dim rsTmpSQL As SqlClient.SqlDataReader
        Dim rsTmpMYSQL As MySql.Data.MySqlClient.MySqlDataReader

        Dim e As Exception
        Dim i As Integer
        Dim paramName As String
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = (New OleDb.OleDbConnection)
                myCmd = (New OleDb.OleDbCommand)
            Case 1
                myConn = (New SqlClient.SqlConnection)
                myCmd = (New SqlClient.SqlCommand)
            Case 2
                myConn = (New MySql.Data.MySqlClient.MySqlConnection)
                myCmd = (New MySql.Data.MySqlClient.MySqlCommand)
        End Select
        myStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = (myStrConn)
                .Open()
            End With

            If myDatabasetype = 0 Then paramName = "?" Else paramName = "@SeekCode"
            myStr = "Select * From Contactcode Where Contactcode=" & paramName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = (myStr)
                .Connection = (myConn)
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = (.ExecuteReader())
            End With
            mySqldr.Read()
            ' Only the code and its description are filled for a contact.
            If mySqldr.HasRows = True Then
                'Find at least one record.
                TxtContactcode.Text = (mySqldr.Item("Contactcode"))
                TxtContactdes.Text = (mySqldr.Item("Contactdes"))

            End If
            myConn.Close()
        Catch e
            MessageBox.Show(mErrorMsg & e.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub GridViewDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        Dim mFrm As Frm_language
        ' Enter and Down both send Tab to move to the next cell, and Up sends Shift+Tab to move
        ' back; SendWait blocks until the keystroke has been processed.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            'Preview
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 replaces the form caption with whatever SwitchMode returns for the current
            ' caption.
            Text = SwitchMode(Text)
        ElseIf (e.Control = True And e.KeyCode = Keys.L) Then
            ' Ctrl+L does nothing when myVersion is "SS". Otherwise it passes this form's Name to
            ' the language dialog through the shared parameter.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Name
            mFrm = New Frm_language
            mFrm.Location = New Point(129, 101)
            mFrm.ShowDialog()
        End If
    End Sub

    Private Sub BtnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLink.Click
        Try
            ' The web text is passed straight to Process.Start, and any failure to open it is
            ' reported with the mNotOpenMsg prefix.
            If Len(TxtArweb.Text) > 0 Then
                System.Diagnostics.Process.Start(TxtArweb.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub BtnArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArcode.Click
        Dim mFrm As New Frm_seekarcode

        mFrm.Location = New Point(129, 101)
        mFrm.ShowDialog(Me)
        mFrm.Dispose()
        ' As with the track seek, a blank result from the dialog skips the lookup.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArcode(myFormParameterStrA)
        End If
        TxtArcode.Focus()
    End Sub
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave

        ' The AR code is looked up on every Leave, with no blank check here.
        ShowArcode(TxtArcode.Text)

    End Sub
End Class
