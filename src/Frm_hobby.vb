' Maintains a one-column Hobby table through a DevExpress grid, replacing the whole table on each
' save. On load the form applies its language file, reads the user's Permission row to set the Can
' flags and disable toolbar buttons, then ClearText switches the caption to Add mode and SetTemp
' loads every Hobby row into the grid. Saving (F2 or toolbar) deletes all rows and reinserts each
' non-blank grid row in one transaction, Delete empties the table and reloads, and Print/Design
' bind the same query to a Stimulsoft report. Each database method builds a fresh shared myConn
' (and myCmd or myAdapter as it needs) for the provider picked by myDatabasetype, and closes it
' before returning.
Imports DevExpress.Utils

Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_hobby

    ''' <summary>
    ''' Permission flags start as "Y", so when no Permission row matches or the lookup throws, every
    ''' action stays allowed; only a stored value that upper-cases to "N" blocks an action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the caption as it stands after SetLanguage, so SetMode can always build the mode
    ''' caption from this base text rather than from a caption that already carries a mode.
    ''' </summary>
    Dim mFormtext As String = ""

    ''' <summary>
    ''' Default Thai messages; SetLanguage may overwrite each one from MSG lines in the language
    ''' file, and mErrorMsg is prefixed to exception text in every error box.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, Up sends Shift+Tab, and each exits at once
    ''' so no function key is tested for them. The function keys call the same methods as the
    ''' toolbar, and those methods repeat the permission checks, so shortcuts obey the flags even
    ''' when the buttons are disabled.
    ''' </summary>
    Private Sub Frm_hobby_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}") : Exit Sub
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
        ' Ctrl+L opens the language dialog modally, passing this form's name through
        ' myFormParameterStrA, except when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myForm As New Frm_language
                myForm.Location = New Point(129, 101)
                myForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character after KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_hobby_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Order matters: language text is applied before the caption is saved to mFormtext, so the
    ''' mode suffix goes onto the translated caption, and permissions are read before ClearText
    ''' loads the data.
    ''' </summary>
    Private Sub Frm_hobby_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        mFormtext = Text
        Call CleckPermission()
        Call ClearText()
        Call CheckFocusGrid()
    End Sub

    ''' <summary>
    ''' With existing rows, focus goes to the last one with its editor open. With an empty table, a
    ''' row with a blank Hobby is added; the second AddNewRow followed by DeleteRow of the focused
    ''' handle removes the newer row, and the editor is then shown.
    ''' </summary>
    Private Sub CheckFocusGrid()
        GridView.MoveFirst()
        If GridView.RowCount > 0 Then
            GridView.MoveLast()
            GridView.ShowEditor()
        Else
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Hobby"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
        End If
    End Sub

    Public Sub SetLanguage()
        ' The file is StartupPath\Language\<form name>.ns; if it is absent all texts and messages
        ' keep their defaults.
        Dim mFilename As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFilename) Then Exit Sub
        Dim mTextline As String
        Dim mVar() As String
        Dim mTrimstr As String
        Using mReader As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            mTextline = mReader.ReadLine()
            Do While Not mTextline Is Nothing
                ' Each line is comma-separated; the trimmed first field is a type code that picks
                ' the helper to call, and for MSG lines the second field picks which message field
                ' is replaced.
                mVar = Split(mTextline, ",")
                mTrimstr = Trim$(mVar(0))
                If mTrimstr = "LAB" Or mTrimstr = "BTN" Or mTrimstr = "CKB" Or mTrimstr = "TOT" Or mTrimstr = "GRB" Or mTrimstr = "TAB" Then Call ShowLangText(Me, TabControl, ToolTip, mVar)
                If mTrimstr = "RBT" Then Call ShowLangRadio(Me, TabControl, mVar)
                If mTrimstr = "CMB" Then Call ShowLangCombo(Me, TabControl, mVar)
                If mTrimstr = "FRM" Then Call ShowLangForm(Me, mVar)
                If mTrimstr = "TST" Or mTrimstr = "TSP" Then Call ShowLangToolStrip(Me, mVar)
                If mTrimstr = "MSG" Then
                    If mVar(1) = "ADD" Then mAddMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "EDT" Then mEditMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "WAN" Then mWarningMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "DUP" Then mDupMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "ERR" Then mErrorMsg = ShowLangMSG(mVar(1), mVar)
                End If
                If mTrimstr = "GRD" Then Call ShowLangGrid(Me, GridView, mVar)
                mTextline = mReader.ReadLine()
                ' A blank line ends the loop, so any entries after it are never applied.
                If Trim$(mTextline).Length = 0 Then Exit Do
            Loop
            mReader.Close()
        End Using
    End Sub

    Private Function ParamMarker(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Builds provider-specific objects, looks up the Permission row for myUserCode and this form's
    ''' name, and stores the six Can flags.
    ''' </summary>
    Private Sub CleckPermission()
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
        Dim mSQL As String = ""
        Dim mFindFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Permission "
            mSQL = mSQL & "Where Personcode=" & ParamMarker("Personcode") & " "
            mSQL = mSQL & "And Formname=" & ParamMarker("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                ' The "@" names match the markers for SQL Server and MySQL; for OleDb only the
                ' order counts, and Personcode then Formname matches the two "?" in the WHERE
                ' clause.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFindFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read; with no match HasRows is False and the "Y"
            ' defaults are kept.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both adding and editing are denied, the same test
                ' SaveData makes before doing anything.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the full Hobby table into a new DataSet and binds it to the grid; grid edits change
    ''' only this in-memory table until AddData writes them.
    ''' </summary>
    Private Sub SetTemp()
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
        Dim mSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Hobby"
            ' The adapter must be of the same provider as myConn, so the type is chosen by the
            ' same switch.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Hobby")
            GridControl.DataSource = ds.Tables("Hobby")
            GridView.MoveFirst()
            myConn.Close()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The new row's Hobby starts as an empty string, so AddData skips it until something is typed
    ''' into it.
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Hobby"), "")
    End Sub

    ''' <summary>
    ''' Removes the row only from the bound table; the database changes on the next save.
    ''' </summary>
    Private Sub BtnRemoveItem_Click(sender As Object, e As EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Saving acts only when the caption's mode, as read by ChkMode, is "A"; in any other mode
    ''' nothing is written.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Text) = "A" Then Call AddData()
    End Sub

    ''' <summary>
    ''' Replaces the table with the grid's contents: count, delete all if any rows exist, then
    ''' insert each non-blank grid row, all inside one transaction.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' An empty grid shows the warning and leaves the table untouched, so clearing all grid
        ' rows does not empty the table; DeleteData does that.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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


        Dim mSQL As String = ""
        Dim dCount As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' One transaction covers the delete and all inserts, so an error partway rolls back
            ' and the old rows stay.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The count only decides whether the DELETE runs; an empty table goes straight to the
            ' inserts.
            mSQL = "Select Count(*) As mCount From  Hobby"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            dCount = 0

            mySqldr.Read()

            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then
                    dCount = CInt(mySqldr.Item("mCount"))
                Else
                    dCount = 0
                End If
            Else
                dCount = 0
            End If

            mySqldr.Close()

            If dCount > 0 Then
                mSQL = "Delete From Hobby"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If

            ' The loop walks by moving the focused row, reading GetFocusedRowCellValue on each
            ' pass, so it must start at the first row and take RowCount steps. For grid rows
            ' "Reading", "" and " Golf ", two inserts run, the second storing " Golf " untrimmed
            ' because the raw cell value is passed.
            GridView.MoveFirst()

            For i As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Hobby")).Length > 0 Then
                    mSQL = "Insert Into Hobby(Hobby)"
                    mSQL = mSQL & " Values (" & ParamMarker("Hobby") & ") "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Hobby", GridView.GetFocusedRowCellValue("Hobby"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next

            ' After commit the grid is not reloaded; it keeps the rows the user edited.
            myTr.Commit()
            GridView.MoveFirst()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own Try so a failure there is dropped and only the first error is
            ' shown; Finally closes the connection on every path, including both Exit Subs.
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try

    End Sub


    Private Sub ToolStripDel_Click(sender As Object, e As EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes every Hobby row, not just the focused one, after confirmation and only when
    ''' mCandelete is not "N".
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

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


        Dim mSQL As String = ""
        Dim dCount As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSQL = "Select Count(*) As mCount From  Hobby"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            dCount = 0

            mySqldr.Read()

            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("mCount")) Then
                    dCount = CInt(mySqldr.Item("mCount"))
                Else
                    dCount = 0
                End If
            Else
                dCount = 0
            End If

            mySqldr.Close()

            ' When the table is already empty the not-found message is shown and the transaction
            ' is left uncommitted when the connection closes.
            If dCount = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            mSQL = "Delete From Hobby"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            ' ClearText reloads the now-empty table into the grid and resets the caption to Add
            ' mode.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the caption to Add mode from the saved base caption and reloads from the database,
    ''' discarding unsaved grid edits.
    ''' </summary>
    Private Sub ClearText()
        Text = SetMode(mFormtext, "Add")
        Call SetTemp()
    End Sub

    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    ''' <summary>
    ''' "P" previews and needs print permission; any other value opens the designer and needs design
    ''' permission.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection

            Case 1
                myConn = New SqlClient.SqlConnection

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mReport As New Stimulsoft.Report.StiReport
        ' The report template Rep_hobby.mrt is read from myReportPath.
        Dim mReportfile As String = myReportPath & "\" & "Rep_hobby.mrt"
        Dim mSQL As String = ""
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Hobby"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
            End Select

            Dim ds As New DataSet
            myAdapter.Fill(ds, "Hobby")
            ' With no rows the report is never loaded; the cursor is reset first so the message
            ' box shows a normal pointer.
            If ds.Tables("Hobby").Rows.Count = 0 Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            ' The script language is set before loading and compiling; the two variables are set
            ' on the compiled report, then the filled DataSet, whose table is named Hobby, is
            ' registered as its data.
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mReportfile)
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(ds)
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on every path, so the wait cursor is cleared and the connection closed even
            ' after an error or the empty-table exit.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
