''' <summary>
''' Search dialog that lists rows of the Appointcode table and hands one chosen code back to its
''' caller through the shared myFormParameterStrA. On load it applies the language file, resets the
''' search to descriptions and clears myFormParameterStrA; when mySeekauto is "Y" it also searches
''' at once. SeekData runs a parameterised LIKE query on either the description or the code, using
''' the shared myConn and myAdapter, and binds the result to the grid. Double-clicking a row stores
''' that row's Appointcode and closes the form, so the caller reads the value after ShowDialog
''' returns.
''' </summary>
Public Class Frm_seekappointcode
    ''' <summary>
    ''' Prefix for error messages. An MSG line with ERR in the language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekappointcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CreateLanguageFileWithGrid, which also receives the grid, runs before SetLanguage reads
        ' the file.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()

        ClearText()

        ' Cleared so that closing without a double-click hands back an empty code.
        myFormParameterStrA = ""

        ' The default search is on descriptions with an empty box, so an automatic search lists
        ' every row whose Appointdes is not null.
        If mySeekauto = "Y" Then SeekData()
    End Sub
    Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Name & ".ns"

        If Not System.IO.File.Exists(mFilename) Then Exit Sub

        Using fs As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim textLine As String = fs.ReadLine
            Dim Control() As String
            Dim ViewControl As String

            Do While Not (textLine Is Nothing)
                Control = Split(textLine, ",")
                ViewControl = Trim(Control(0))
                ' Besides the tags handled on other screens, RBT, CMB and GRD lines translate
                ' radio buttons, combo boxes and grid columns. Only the ERR message is taken from
                ' MSG lines.
                If ViewControl = "LAB" Or ViewControl = "BTN" Or ViewControl = "CKB" Or ViewControl = "TOT" Or ViewControl = "GRB" Or ViewControl = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, Control)
                End If
                If ViewControl = "RBT" Then ShowLangRadio(Me, TabControl, Control)
                If ViewControl = "CMB" Then ShowLangCombo(Me, TabControl, Control)
                If ViewControl = "FRM" Then ShowLangForm(Me, Control)
                If ViewControl = "TST" Or ViewControl = "TSP" Then ShowLangToolStrip(Me, Control)
                If ViewControl = "GRD" Then ShowLangGrid(Me, GridView, Control)
                If ViewControl = "MSG" Then
                    If Control(1) = "ERR" Then mErrorMsg = ShowLangMSG(Control(1), Control)
                End If
                textLine = fs.ReadLine
                ' Reading stops at the first blank line or at the end of the file.
                If Trim(textLine).Length = 0 Then Exit Do
            Loop
            fs.Close()
        End Using
    End Sub

    Private Sub Frm_seekappointcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter, Down and Up are handled first, so the function keys are checked only for other
        ' keys. F4 clears, F7 searches and F9 closes.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F7 Then SeekData()
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    ' Ctrl+L opens the language dialog with this form's name in
                    ' myFormParameterStrA, unless myVersion is "SS".
                    myFormParameterStrA = Me.Name
                    Dim Fr As New Frm_language
                    Fr.Location = New Point(129, 101)
                    Fr.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub Frm_seekappointcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown already turns Enter into Tab, so the Enter character is swallowed here.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Select Case myDatabasetype
            ' Only the connection is created here. The command is built below for the same
            ' database type, when the adapter is set up.
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mStrSql As String = ""
        Dim mParam As String = "@Seek"
        ' OleDb uses positional "?" placeholders, so the "@Seek" name added below is matched by
        ' name only on SQL Server and MySQL.
        If myDatabasetype = 0 Then mParam = "?"

        ' RadioButton1 searches descriptions and RadioButton2 searches codes; both sort by code.
        If RadioButton1.Checked = True Then mStrSql = "Select * From Appointcode Where Appointdes Like " + mParam + " Order By Appointcode"
        If RadioButton2.Checked = True Then mStrSql = "Select * From Appointcode Where Appointcode Like " + mParam + " Order By Appointcode"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrSql, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrSql, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStrSql, myConn)
            End Select
            ' The text is wrapped in % for a contains match. For example, "AB" becomes "%AB%",
            ' which finds "XABY" as well as "AB".
            myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" + TxtSeek.Text + "%")

            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Appointcode")
            ' The grid shows the filled table; no match gives an empty grid.
            GridControl.DataSource = myDs.Tables("Appointcode")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' There is no Finally, so the connection is closed explicitly on both the success and
            ' the error path.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ClearText()
        ' Clearing also switches the search back to descriptions.
        RadioButton1.Checked = True
        TxtSeek.Text = ""
        TxtSeek.Focus()
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The focused row's code becomes the result the calling screen reads. With an empty grid
        ' the dialog closes and leaves the result as it was cleared at load.
        If GridView.RowCount > 0 Then myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Appointcode"))
        Me.Close()
    End Sub
End Class
