''' <summary>
''' A search dialog that looks up rows of the Callcenterinformation table either by a date range on
''' Days or by a substring of Infotopic, and shows the results in a grid. On load, the screen's
''' captions and the error-message prefix are replaced from a per-form language file, then the
''' inputs are reset, and a search runs at once if mySeekauto is "Y". SeekData builds the query and
''' picks an OleDb, SQL Server or MySQL connection and adapter from the shared myDatabasetype, using
''' myStrConn. Double-clicking a row puts its InfoID in the shared myFormParameterStrA and closes
''' the form, so the caller reads the choice after the dialog returns.
''' </summary>
Public Class Frm_seekcallcenterinformation

    ' ------------------------------------------------------------------------------
    ' Declaration Variable 
    ' ------------------------------------------------------------------------------
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ' ------------------------------------------------------------------------------
    ' Procedure : From_Load 
    ' Purpose   : Begining of Form 
    ' ------------------------------------------------------------------------------
    Private Sub Frm_seekcallcenterinformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        ' Language overrides are applied before ClearText and any auto-search, so the error prefix
        ' from the file is already set if that first search fails.
        SetLanguage()

        '-------------------------------------------------------
        '  Setting System
        '-------------------------------------------------------
        ' Load Clear data
        ClearText()

        ' Clear Parameter (Formname)
        myFormParameterStrA = ""

        ' Search auto (N:Initial search,Y:Search auto)
        If mySeekauto = "Y" Then
            ' Runs after ClearText, so an automatic search is always by date range, with both
            ' bounds set to the current date and time.
            SeekData()
        End If

    End Sub

    ' ------------------------------------------------------------------------------
    ' Procedure : SetLanguage
    ' Purpose   : Set Language Screen
    ' ------------------------------------------------------------------------------
    Public Sub SetLanguage()
        '-------------------------------------------------------
        '  Define file Language
        '-------------------------------------------------------
        Dim pFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' With no language file, the built-in captions and the Thai error prefix stay in effect.
        If System.IO.File.Exists(pFile) = False Then Return

        '-------------------------------------------------------
        '  Read File Language 
        '-------------------------------------------------------
        Using strFile As System.IO.StreamReader = _
                System.IO.File.OpenText(pFile)

            ' Read Point in File 
            Dim strLine As String = strFile.ReadLine
            Dim strWord() As String
            Dim strType As String

            Do While Not strLine Is Nothing
                ' Split Line 
                strWord = Split(strLine, ",")

                ' Check Class & Set Language in Class 
                strType = Trim(strWord(0))
                ' The first comma-separated field of each line picks the handler that receives the
                ' whole split line; lines with any other type are skipped.
                If strType = "LAB" Or strType = "BTN" Or strType = "CKB" Or strType = "TOT" Or strType = "GRB" Or strType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strWord)
                End If
                If strType = "RBT" Then
                    ShowLangRadio(Me, TabControl, strWord)
                End If
                If strType = "CMB" Then
                    ShowLangCombo(Me, TabControl, strWord)
                End If
                If strType = "FRM" Then
                    ShowLangForm(Me, strWord)
                End If
                If strType = "TST" Or strType = "TSP" Then
                    ShowLangToolStrip(Me, strWord)
                End If
                If strType = "GRD" Then
                    ShowLangGrid(Me, GridView, strWord)
                End If
                If strType = "MSG" Then
                    ' Only MSG lines whose second field is ERR are used, and they replace the
                    ' prefix that SeekData puts before exception messages.
                    If strWord(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strWord(1), strWord)
                    End If
                End If

                strLine = strFile.ReadLine
                ' VB's Trim turns Nothing into an empty string, so both end of file and the first
                ' blank line end the loop; lines after a blank line are never read.
                If Trim(strLine).Length = 0 Then Exit Do ' If read point ="" not read
            Loop
            ' Close FileHandle 
            strFile.Close()
        End Using
    End Sub

    ' ------------------------------------------------------------------------------
    ' Procedure : From_KeyDown
    ' Purpose   : Press Key Down 
    ' ------------------------------------------------------------------------------
    Private Sub Frm_seekcallcenterinformation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Check Press Key ? And Call Procedure
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus to the next control by simulating Tab; Up simulates
            ' Shift+Tab to move back.
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()

        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor opens only when myVersion is not "SS"; it receives this form's
            ' name through myFormParameterStrA, the same shared variable that later carries the
            ' chosen InfoID.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub
    ' ------------------------------------------------------------------------------
    ' Procedure : From_KeyPress
    ' Purpose   : Press Enter 
    ' ------------------------------------------------------------------------------

    Private Sub Frm_seekcallcenterinformation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, so after KeyDown has turned Enter into Tab the
        ' character itself doesn't reach the focused control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    ' ------------------------------------------------------------------------------
    ' Control : Button Seek
    ' Purpose : Find detail
    ' ------------------------------------------------------------------------------
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    ' ------------------------------------------------------------------------------
    ' Procedure : SeekData
    ' Purpose   : Find Data
    ' ------------------------------------------------------------------------------
    Private Sub SeekData()

        ' A fresh connection object for the configured provider is created on every search; values
        ' other than 0, 1 and 2 create none here.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        ' Connect Tables 
        '-------------------------------------------------------
        Dim StrSql As String = ""
        Dim pDataset As DataSet

        ' Condition
        If RadioButton1.Checked = True Then
            ' BETWEEN includes both ends; the text returned by SeekDate is inserted directly into
            ' the SQL for each bound.
            StrSql = "Select * From Callcenterinformation Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            StrSql = StrSql + " And " & SeekDate(TxtEndday.DateTime) & " Order By InfoID "
        End If
        ' OleDb binds parameters by position with "?", while the SQL Server and MySQL providers
        ' use the named "@Seek"; one parameter added later serves both forms.
        If RadioButton2.Checked = True Then StrSql = "Select * From Callcenterinformation Where Infotopic Like " & If(myDatabasetype = 0, "?", "@Seek") & " Order By InfoID"


        ' Find Data
        '-------------------------------------------------------
        Try
            ' Closes any open connection first, because the connection string can't be replaced
            ' while a connection is open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(StrSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(StrSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, myConn)
            End Select
            ' The search text is wrapped in wildcards, so "abc" becomes "%abc%" and matches any
            ' topic containing it; an empty box becomes "%%".
            If RadioButton2.Checked = True Then myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")

            pDataset = New DataSet
            ' The result table is named so that the grid can be bound to it by that name on the
            ' next step.
            myAdapter.Fill(pDataset, "Callcenterinformation")

            ' ลิ้งไปที่ Grid
            GridControl.DataSource = pDataset.Tables("Callcenterinformation")

            ' close connections
            myConn.Close()

        Catch ex As Exception
            ' Any failure in connecting, building or filling is reported with the
            ' language-specific prefix, and the connection is closed as well.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ' ------------------------------------------------------------------------------
    ' Control: Toolbar Clear 
    ' Purpose : Clear Data 
    ' ------------------------------------------------------------------------------
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' ClearText puts the screen back into date-range mode: the topic box is emptied and
        ' hidden, and both date pickers are set to now.
        TxtSeek.Text = ""

        TxtSeek.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now

        Label2.Visible = True
        Label3.Visible = True

        ' Checking RadioButton1 can raise the CheckedChanged handlers, which repeat the same
        ' layout changes; Focus then leaves the cursor on the mode choice.
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    ' ------------------------------------------------------------------------------
    ' Control: Toolbar Exit 
    ' Purpose : Quit 
    ' ------------------------------------------------------------------------------
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ' ------------------------------------------------------------------------------
    ' Procedure : Grid 
    ' Purpose   : Double Click Select Data 
    ' ------------------------------------------------------------------------------
    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' The focused row's InfoID is left in myFormParameterStrA for the code that opened
            ' this dialog; if reading it fails, the error is ignored and the form stays open.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("InfoID")
            Me.Close()
        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both radio handlers run on any change of checked state, checked or unchecked, and each one
    ''' resets both dates to now, so switching modes discards dates already entered.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        TxtSeek.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now

        Label2.Visible = True
        Label3.Visible = True
    End Sub

    ''' <summary>
    ''' Topic mode shows only the text box and hides the date pickers together with their labels.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now

        Label2.Visible = False
        Label3.Visible = False
    End Sub
End Class
