' Lets a user search call-center information records by text, list the matches in a grid, and open
' the file path stored on a chosen row through the shell. On load it builds and applies the
' language file for this form, keeps the translated caption, reads this user's permission flags
' for the form, and resets the fields. The permission lookup and the search each build a new
' connection and command for the provider chosen by myDatabasetype, open the connection, run the
' query and close it again. A grid click copies the row's file path into TxtInfofilepath, and
' GoOpen (F2 or the toolbar) then launches it.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Public Class Frm_showcallcenter
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed unless CleckPermission finds
    ''' a Permission row for this user and form; values are upper-cased there, so an "n" in the
    ''' table also reads as "N".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    'ตัวแปรมาตรฐาน
    Private mFormtext As String = ""
    ''' <summary>
    ''' Message prefixes that SetLanguage may replace from MSG lines in the language file; the
    ''' error, not-found and not-open texts are shown with the exception message appended.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    'ตัวแปรคำเตือน
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mNotOpenMsg As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, Up moves back with Shift+Tab, F2
    ''' opens the chosen file, F4 clears, F7 searches, F9 closes and F12 switches the mode text in
    ''' the caption.
    ''' </summary>
    Private Sub Frm_showcallcenter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call GoOpen()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub
   
    Private Sub Frm_showcallcenter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so that the Tab sent by KeyDown is the only effect of
        ' pressing Enter.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
   
    Private Sub Frm_showcallcenter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the language file is created before SetLanguage reads it, and mFormtext
        ' is captured after translation so that ClearText rebuilds the caption from the translated
        ' title.
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    Sub SetLanguage()
        ' The file is Language\<form name>.ns under the startup folder; when it is missing,
        ' controls keep their designer text and the messages keep their defaults.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFilename) Then
        Else
            Dim LangStr As String
            Dim InStr As String
            Dim strarray() As String
            Dim Controlname As String
            'Open TextFile
            Dim sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Try
                InStr = sr.ReadLine()
                Do While Not InStr Is Nothing
                    ' Each line is comma separated with a control kind in the first field; for MSG
                    ' lines the second field picks which message variable is replaced, for example
                    ' a line starting "MSG,DEL" replaces mDeleteMsg.
                    strarray = Split(InStr, ",")
                    Controlname = Trim(strarray(0))
                    If Controlname = "LAB" Or Controlname = "BTN" Or Controlname = "CKB" _
                     Or Controlname = "TOT" Or Controlname = "GRB" Or Controlname = "TAB" Then
                        Call ShowLangText(Me, TabControl, ToolTip, strarray)
                    End If
                    If Controlname = "RBT" Then Call ShowLangRadio(Me, TabControl, strarray)
                    If Controlname = "CMB" Then Call ShowLangCombo(Me, TabControl, strarray)
                    If Controlname = "FRM" Then Call ShowLangForm(Me, strarray)
                    If Controlname = "TST" Or Controlname = "TSP" Then Call ShowLangToolStrip(Me, strarray)
                    If Controlname = "MSG" Then
                        If strarray(1) = "ADD" Then mAddMsg = ShowLangMSG(strarray(1), strarray)
                        If strarray(1) = "EDT" Then mEditMsg = ShowLangMSG(strarray(1), strarray)
                        If strarray(1) = "DEL" Then mDeleteMsg = ShowLangMSG(strarray(1), strarray)
                        If strarray(1) = "WAN" Then mWarningMsg = ShowLangMSG(strarray(1), strarray)
                        If strarray(1) = "DUP" Then mDupMsg = ShowLangMSG(strarray(1), strarray)
                        If strarray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(strarray(1), strarray)
                        If strarray(1) = "ERR" Then mErrorMsg = ShowLangMSG(strarray(1), strarray)
                        If strarray(1) = "NOP" Then mNotOpenMsg = ShowLangMSG(strarray(1), strarray)
                    End If
                    If Controlname = "GRD" Then Call ShowLangGrid(Me, GridView, strarray)
                    ' ชื่อฟอร์ม,ชนิดภาษา,ภาษาที่
                    InStr = sr.ReadLine()
                    ' Reading stops at the first blank line; at end of file ReadLine returns
                    ' Nothing, which the VB Trim function turns into an empty string, so the loop
                    ' also ends there.
                    If Trim(InStr).Length = 0 Then Exit Do
                Loop
                sr.Close()
            Finally
                If Not (sr Is Nothing) Then CType(sr, IDisposable).Dispose()
            End Try
        End If
    End Sub
    Private Sub CleckPermission()
        ' myDatabasetype selects the provider: 0 for OleDb, 1 for SQL Server, 2 for MySQL; the
        ' connection and command variables get new objects of that provider on each call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSqlStr As String = ""
        Dim mFormName As String = Me.Name
        Dim mUserParam As String = "@Personcode"
        Dim mFormParam As String = "@Formname"
        ' OleDb uses positional "?" markers, so its parameters bind in the order they are added
        ' below; the other providers match the "@" names.
        If myDatabasetype = 0 Then
            mUserParam = "?"
            mFormParam = "?"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSqlStr = "Select * From Permission Where Personcode=" & mUserParam & " "
            mSqlStr = mSqlStr & "And Formname=" & mFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Parameters.AddWithValue(mUserParam, myUserCode & "")
                .Parameters.AddWithValue(mFormParam, mFormName)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read; when no row matches, all flags keep their "Y"
            ' defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSqlStr As String = ""
        Dim mTopicParam As String = "@Infotopic"
        Dim mDesParam As String = "@Infodes"
        If myDatabasetype = 0 Then
            mTopicParam = "?"
            mDesParam = "?"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Matches rows whose topic or description contains the search text anywhere, sorted by
            ' Days; an empty search box gives the pattern "%%", which matches every non-null
            ' value.
            mSqlStr = "Select * From Callcenterinformation "
            mSqlStr = mSqlStr & "Where Infotopic Like " & mTopicParam & " "
            mSqlStr = mSqlStr & " Or Infodes Like " & mDesParam & " Order By Days"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSqlStr, myConn)
            End Select
            ' Both parameters carry the same pattern, so searching "abc" sends "%abc%" for the
            ' topic and for the description.
            myAdapter.SelectCommand.Parameters.AddWithValue(mTopicParam, "%" & TxtSeek.Text & "%")
            myAdapter.SelectCommand.Parameters.AddWithValue(mDesParam, "%" & TxtSeek.Text & "%")
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Callcenterinformation")
            ' Each search binds the grid to a new DataSet table, replacing earlier results, and
            ' focuses the first row.
            GridControl.DataSource = ds.Tables("Callcenterinformation")
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' The caption is derived from the title saved at load, not from the current caption, which
        ' F12 may have changed.
        Me.Text = SetMode(mFormtext, "Add")
        TxtInfofilepath.Text = ""
        TxtSeek.Text = ""
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripGo.Click
        Call GoOpen()
    End Sub
    Private Sub GoOpen()
        Try
            ' A blank or whitespace-only path does nothing; otherwise Process.Start hands the text
            ' to the shell, so a document opens in its associated program, and any failure shows
            ' the not-open message with the exception text.
            If Trim(TxtInfofilepath.Text).Length > 0 Then
                Process.Start(TxtInfofilepath.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        ' With no rows there is no focused row to read, so the click is ignored.
        If GridView.RowCount = 0 Then Exit Sub
        Try
            ' Copies the focused row's Infofilepath into the path box, where GoOpen picks it up; a
            ' failure shows the not-found message with the exception text.
            TxtInfofilepath.Text = GridView.GetFocusedRowCellValue("Infofilepath")
        Catch ex As Exception
            MessageBox.Show(mNotFoundMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
