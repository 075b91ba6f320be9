' A lookup form that searches the Problemcode table by description or by code, lists the matches
' in a grid and shows the chosen row's solution text and attached file. Load applies the
' translation file, resets the inputs and searches at once when mySeekauto is "Y". Each query
' opens a fresh connection in the shared field myConn, picked by myDatabasetype. A single click on
' a row runs a second query for that code to fill the detail boxes, while a double click returns
' the code through myFormParameterStrA and closes the form.
Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Public Class Frm_seekproblemcode
    ''' <summary>
    ''' Prefix for every error message box; SetLanguage replaces it when the language file has a MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekproblemcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)

        '-------------------------Check Language-------------------------
        Call SetLanguage()
        '-------------------------Check Language-------------------------

        Call ClearText()
        ' Emptied on load, so after the form closes a caller finds an empty string unless a row
        ' was double-clicked.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub
    Sub SetLanguage()
        ' Check Language
        Dim mStr1, mStrArr As String
        Dim mText() As String
        Dim mFileName As String

        ' The file is named after the form and sits in the Language folder beside the executable;
        ' when it is absent the form keeps its built-in texts.
        mFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If Not File.Exists(mFileName) Then Exit Sub

        Using sr As StreamReader = File.OpenText(mFileName)
            mStr1 = sr.ReadLine
            Do While Not mStr1 Is Nothing
                ' Each line is comma-separated and its first field is a tag that chooses the
                ' helper, e.g. a line starting with BTN goes to ShowLangText.
                mText = Split(mStr1, ",")
                mStrArr = Trim(mText(0))

                If mStrArr = "LAB" Or mStrArr = "BTN" Or mStrArr = "CKB" Or mStrArr = "TOT" Or mStrArr = "GRB" Or mStrArr = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mText)
                End If

                If mStrArr = "RBT" Then Call ShowLangRadio(Me, TabControl, mText)
                If mStrArr = "CMB" Then Call ShowLangCombo(Me, TabControl, mText)
                If mStrArr = "FRM" Then Call ShowLangForm(Me, mText)
                If mStrArr = "TST" Or mStrArr = "TSP" Then Call ShowLangToolStrip(Me, mText)
                If mStrArr = "GRD" Then Call ShowLangGrid(Me, GridView, mText)

                If mStrArr = "MSG" Then
                    If mText(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mText(1), mText)
                    End If
                End If

                mStr1 = sr.ReadLine
                ' Trim turns the Nothing returned at end of file into an empty string, so reading
                ' stops at end of file or at the first blank line, and lines after a blank one are
                ' ignored.
                If Trim(mStr1).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    Private Sub Frm_seekproblemcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim mFrm As Frm_language

        ' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab; F4
        ' clears, F7 searches and F9 closes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()

        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor for this form, passing the form's name through
            ' myFormParameterStrA, except when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                mFrm = New Frm_language
                mFrm.Location = New Point(129, 101)
                mFrm.ShowDialog()
            End If

        End If

    End Sub

    Private Sub Frm_seekproblemcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled once KeyDown has already turned the key into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub SeekData()
        ' myDatabasetype selects the provider: 0 is OLE DB, 1 is SQL Server and 2 is MySQL.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myDs As DataSet
        Dim myStr As String = ""
        Dim mParam As String = "@Seek"

        ' OLE DB takes positional ? placeholders, while the other providers use the named @Seek
        ' parameter.
        If myDatabasetype = 0 Then mParam = "?"
        ' RadioButton1 searches the description column and RadioButton2 the code column; either
        ' way rows come back ordered by code.
        If RadioButton1.Checked = True Then myStr = "Select * From Problemcode Where Problemdes Like " & mParam & " Order By Problemcode"
        If RadioButton2.Checked = True Then myStr = "Select * From Problemcode Where Problemcode Like " & mParam & " Order By Problemcode"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(myStr, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select
            ' The search text is wrapped in % so it matches anywhere in the column, e.g. "PRN"
            ' becomes "%PRN%"; an empty box becomes "%%" and matches every non-null value.
            myAdapter.SelectCommand.Parameters.AddWithValue(mParam, "%" & TxtSeek.Text & "%")

            myDs = New DataSet
            myAdapter.Fill(myDs, "Problemcode")
            ' A new DataSet is filled on each search, so binding it replaces the previous results
            ' in the grid.
            GridControl.DataSource = myDs.Tables("Problemcode")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' Resets to a description search and empties the search and detail boxes; the grid keeps
        ' its last results.
        RadioButton1.Checked = True
        TxtSeek.Text = ""
        TxtProblemsol.Text = ""
        TxtProblemfile.Text = ""
        TxtSeek.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With an empty grid nothing is returned, and the form closes with myFormParameterStrA as
        ' it was.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Problemcode")
        End If
        Me.Close()
    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        Dim mStr As String
        Dim mParam As String = "@Code"

        ' Without rows there is no focused code to look up, so no connection is opened.
        If GridView.RowCount = 0 Then Exit Sub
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
        If myDatabasetype = 0 Then mParam = "?"
        mStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = "Select * From Problemcode Where Problemcode=" & mParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                ' The focused row's code is the only parameter, so at most the rows with that
                ' exact code are read.
                .Parameters.AddWithValue(mParam, GridView.GetFocusedRowCellValue("Problemcode"))
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first matching row; HasRows then decides whether the detail boxes
            ' are filled or emptied.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The five solution columns are joined with CR LF, so each appears on its own line
                ' in the text box.
                TxtProblemsol.Text = mySqldr.Item("Problemsol1") & Chr(13) & Chr(10) & mySqldr.Item("Problemsol2") & Chr(13) & Chr(10) & mySqldr.Item("Problemsol3") & Chr(13) & Chr(10) & mySqldr.Item("Problemsol4") & Chr(13) & Chr(10) & mySqldr.Item("Problemsol5")
                ' ToString turns a database null in Problemfile into an empty string, which also
                ' keeps BtnOpenfile from launching anything.
                TxtProblemfile.Text = mySqldr.Item("Problemfile").ToString()
            Else
                TxtProblemsol.Text = ""
                TxtProblemfile.Text = ""
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnOpenfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenfile.Click
        Try
            ' Only a non-blank path is passed to Process.Start, which opens it with the associated
            ' program; a missing file or other failure ends in the message box.
            If Trim(TxtProblemfile.Text).Length > 0 Then
                System.Diagnostics.Process.Start(TxtProblemfile.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
