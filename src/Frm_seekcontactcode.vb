''' <summary>
''' Search form that looks up Contactcode rows by description or by code, shows the matches in a
''' grid, and returns the chosen code to the caller through myModule.myFormParameterStrA. On load it
''' applies captions from a comma-separated language file, resets the inputs, clears the shared
''' return value and searches at once when mySeekauto is "Y". SeekData picks connection, adapter and
''' command classes from myDatabasetype, opens the shared connection with myStrConn and fills the
''' grid. Double-clicking a row writes its Contactcode into the shared parameter and closes the
''' form, so the caller reads that parameter after the form closes.
''' </summary>
Public Class Frm_seekcontactcode
#Region "Central Resource Message"
    ''' <summary>
    ''' Prefix shown before the exception text in SeekData; SetLanguage replaces it when the
    ''' language file has a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
#End Region

#Region "Central Language"
    Private Sub Frm_seekcontactcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()

        ClearText()

        ' Clears the shared return value so a caller sees an empty string unless a row is later
        ' double-clicked.
        myModule.myFormParameterStrA = ""

        If mySeekauto = "Y" Then SeekData()
    End Sub
    Sub SetLanguage()
        ' The file is named after the form, so this form reads Language\Frm_seekcontactcode.ns
        ' under the startup folder; if the file is missing, the designer captions stay.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Name & ".ns"

        If Not System.IO.File.Exists(mFilename) Then
            Exit Sub
        End If

        Using fs As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim textLine As String = fs.ReadLine
            Dim Control() As String
            Dim ViewControl As String

            Do While Not (textLine Is Nothing)
                ' Each line is comma-separated; the first field is a control-type tag that picks
                ' which helper receives the whole split line.
                Control = Split(textLine, ",")
                ViewControl = Trim(Control(0))
                If ViewControl = "LAB" Or ViewControl = "BTN" Or ViewControl = "CKB" Or ViewControl = "TOT" Or ViewControl = "GRB" Or ViewControl = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, Control)
                End If
                If ViewControl = "RBT" Then
                    ShowLangRadio(Me, TabControl, Control)
                End If
                If ViewControl = "CMB" Then
                    ShowLangCombo(Me, TabControl, Control)
                End If
                If ViewControl = "FRM" Then
                    ShowLangForm(Me, Control)
                End If
                If ViewControl = "TST" Or ViewControl = "TSP" Then
                    ShowLangToolStrip(Me, Control)
                End If
                If ViewControl = "GRD" Then
                    ShowLangGrid(Me, GridView, Control)
                End If
                If ViewControl = "MSG" Then
                    ' Only ERR messages are taken; other MSG lines are ignored.
                    If Control(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(Control(1), Control)
                    End If
                End If
                textLine = fs.ReadLine
                ' A blank line stops reading, so entries after the first empty line are never
                ' applied; at end of file ReadLine gives Nothing, which VB's Trim turns into an
                ' empty string, so this check also ends the loop there.
                If Trim(textLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            fs.Close()
        End Using
    End Sub
#End Region

#Region "FirstLoad"
    Private Sub Frm_seekcontactcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        Else
            If e.KeyCode = Keys.Down Then
                System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Else
                If e.KeyCode = Keys.Up Then
                    System.Windows.Forms.SendKeys.SendWait("+{Tab}")
                Else
                    If e.KeyCode = Keys.F4 Then ClearText()
                    If e.KeyCode = Keys.F7 Then SeekData()
                    If e.KeyCode = Keys.F9 Then Me.Close()
                    ' Ctrl+L opens the language editor unless myVersion is "SS", passing this
                    ' form's name through the shared parameter.
                    If e.Control And e.KeyCode = Keys.L Then
                        If myVersion <> "SS" Then
                            myModule.myFormParameterStrA = Me.Name
                            Dim Fr As New AldeVio.Frm_language
                            Fr.Location = New Point(129, 101)
                            Fr.ShowDialog()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swallows the Enter character after KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_seekcontactcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' จะต้องเพิ่ม ตัวแปร KeyPreview  ที่ Property ของฟอร์มให้เป็น  True
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click, Button1.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        ' Any value other than 0, 1 or 2 leaves myConn holding whatever connection it already had.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection          '   0  connect db2003 office
            Case 1 : myConn = New SqlClient.SqlConnection        '   1  connect SqlServer
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection      '   2  connect  mysql
        End Select

        Dim mStrSql As String = ""
        Dim mParam As String = "@Seek"
        ' OleDb uses positional ? placeholders while the other providers take the named @Seek; the
        ' same string goes into both the SQL text and the parameter name.
        If myDatabasetype = 0 Then mParam = "?"

        ' ClearText sets RadioButton1, so a fresh search matches on description by default.
        If RadioButton1.Checked = True Then mStrSql = "Select * From Contactcode Where Contactdes Like " + mParam + " Order By Contactcode"
        If RadioButton2.Checked = True Then mStrSql = "Select * From Contactcode Where Contactcode Like " + mParam + " Order By Contactcode"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                    Dim mCmd As New OleDb.OleDbCommand(mStrSql, myConn)
                    ' Wrapping the text in % makes Like a contains match: typing AB finds any
                    ' value containing AB, and an empty box matches every non-null value.
                    mCmd.Parameters.AddWithValue(mParam, "%" + TxtSeek.Text + "%")
                    myAdapter.SelectCommand = mCmd
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                    Dim mCmd As New SqlClient.SqlCommand(mStrSql, myConn)
                    mCmd.Parameters.AddWithValue(mParam, "%" + TxtSeek.Text + "%")
                    myAdapter.SelectCommand = mCmd
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim mCmd As New MySql.Data.MySqlClient.MySqlCommand(mStrSql, myConn)
                    mCmd.Parameters.AddWithValue(mParam, "%" + TxtSeek.Text + "%")
                    myAdapter.SelectCommand = mCmd
            End Select

            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Contactcode")

            ' The grid shows every column of Contactcode; the double-click handler later reads the
            ' Contactcode column by name.
            GridControl.DataSource = myDs.Tables("Contactcode")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Closing here too keeps the shared connection from staying open after a failed open
            ' or fill.
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "ToolStrip"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        RadioButton1.Checked = True
        TxtSeek.Text = ""
        ' Focus goes to the search box so the user can type right away.
        TxtSeek.Focus()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region

#Region "View"
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick, GridView1.DoubleClick
        ' Only the focused row of GridView is read, even when the double-click comes from
        ' GridView1; with no rows the form closes and the parameter keeps its earlier value.
        If GridView.RowCount > 0 Then myModule.myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Contactcode"))
        Me.Close()
    End Sub
#End Region

End Class
