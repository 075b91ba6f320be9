Imports System.IO

''' <summary>
''' Backs up the database for Access (a copy of the .mdb file) and SQL Server (BACKUP DATABASE,
''' written by the server). Frm_main opens it for those two types only; for MySQL it starts
''' Backup\MySqlBackup.exe instead. The database is read from myStrConn, built at login from
''' DatabaseOption.txt.
''' </summary>
Public Class Frm_backup
    ''' <summary>
    ''' Rights default to "Y". CleckPermission overwrites them only when a Permission row exists,
    ''' and only mCanadd decides whether a backup may run.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' For Access this holds the full path of the .mdb file, and for SQL Server the database name.
    ''' ShowDatabase sets it, and BackupData uses it as the copy source or the BACKUP target.
    ''' </summary>
    Private mDatabase As String = ""
    ''' <summary>
    ''' These are built-in texts; a matching MSG line in the language file replaces each one.
    ''' mErrorMsg is a prefix that is always followed by the exception message.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการสำรองข้อมูลหรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนชื่อแฟ้ม โปรดตรวจสอบ !"

    ''' <summary>
    ''' The language file is applied before Me.Text is saved into mFormtext, so the stored title is
    ''' the translated one. The permission check runs before the backup name is proposed.
    ''' </summary>
    Private Sub Frm_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, Me.TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ShowDatabase()
    End Sub

    Private Sub SetLanguage()
        ' The file is Language\<form name>.ns under the program folder, with comma-separated lines
        ' whose first field names the control kind. A missing file keeps the built-in texts.
        Dim sFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(sFile) Then Exit Sub
        Using objReader As StreamReader = File.OpenText(sFile)
            Dim sInput As String = objReader.ReadLine
            Dim sPart() As String, sLang As String
            Do While Not sInput Is Nothing
                sPart = Split(sInput, ",")
                sLang = Trim(sPart(0))
                If sLang = "LAB" Or sLang = "BTN" Or sLang = "CKB" Or sLang = "TOT" Or sLang = "GRB" Or sLang = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, sPart)
                End If
                If sLang = "FRM" Then Call ShowLangForm(Me, sPart)
                If sLang = "TST" Or sLang = "TSP" Then Call ShowLangToolStrip(Me, sPart)
                ' On MSG lines the second field picks the message: ADD, WAN or ERR replace the
                ' confirm question, the empty-name warning and the error prefix.
                If sLang = "MSG" Then
                    If sPart(1) = "ADD" Then mAddMsg = ShowLangMSG(sPart(1), sPart)
                    If sPart(1) = "WAN" Then mWarningMsg = ShowLangMSG(sPart(1), sPart)
                    If sPart(1) = "ERR" Then mErrorMsg = ShowLangMSG(sPart(1), sPart)
                End If
                sInput = objReader.ReadLine
                ' VB's Trim turns Nothing into an empty string, so this test also ends the loop at
                ' end of file. Any blank line stops reading early.
                If Trim(sInput).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub Frm_backup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back, by sending Tab or Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then BackupData()
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' Ctrl+L opens the language editor for this form, passing the form name through the shared
        ' myFormParameterStrA. It is skipped when myVersion is "SS".
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim Frm As New Frm_language
                Frm.Location = New Point(129, 101)
                Frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_backup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking Enter as handled keeps the character from reaching the focused control after
        ' KeyDown has already turned it into Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Function ParamMarker(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    Private Sub CleckPermission()
        ' Builds new shared myConn and myCmd objects for the current database type, replacing
        ' whatever another form left in them.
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
                .CommandText = "Select * From Permission Where Personcode=" & ParamMarker("Personcode") & " And Formname=" & ParamMarker("Formname")
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With no row for this user and form, all rights stay "Y". A Canadd of "N" disables
            ' Save, and BackupData checks it again for F2.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                If mCanadd = "N" Then ToolStripSave.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the database from the connection string and proposes a dated backup name: beside the
    ''' .mdb for Access; for SQL Server a bare name, which the server puts in its backup folder.
    ''' </summary>
    Private Sub ShowDatabase()
        ' The generic builder only splits key=value pairs, so the exact key must be present. A
        ' missing key throws, the error message is shown, and mDatabase stays empty.
        Dim mBuilder As New System.Data.Common.DbConnectionStringBuilder
        ' InvariantCulture keeps the year Gregorian and the digits ASCII, even under a culture
        ' such as Thai that uses its own calendar.
        Dim mToday As String = Date.Now.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        Try
            mBuilder.ConnectionString = myStrConn
            Select Case myDatabasetype
                Case 0
                    mDatabase = mBuilder.Item("Data Source")
                    ' Example: Data Source=D:\Db\Stock.mdb gives D:\Db\Stock_ plus the eight-digit
                    ' date and .mdb, in the same folder as the database.
                    TxtFilename.Text = Path.Combine(Path.GetDirectoryName(mDatabase), Path.GetFileNameWithoutExtension(mDatabase) & "_" & mToday & ".mdb")
                Case 1
                    mDatabase = mBuilder.Item("Initial Catalog")
                    ' Example: Initial Catalog=Stock gives Stock_ plus the eight-digit date and
                    ' .bak, with no folder part.
                    TxtFilename.Text = mDatabase & "_" & mToday & ".bak"
            End Select
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The dialog opens on the proposed name; Cancel keeps the current text.
        SaveFileDialog.FileName = TxtFilename.Text
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then TxtFilename.Text = SaveFileDialog.FileName
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        BackupData()
    End Sub

    ''' <summary>
    ''' The form closes after a backup that succeeded and stays open with the message otherwise.
    ''' </summary>
    Private Sub BackupData()
        ' The right is checked again here because F2 reaches this method even when the Save button
        ' is disabled.
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtFilename.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            Select Case myDatabasetype
                ' The third argument True lets the copy replace an existing file of the same name.
                Case 0
                    ' Every screen closes its connection after each step, so the file is free.
                    File.Copy(mDatabase, TxtFilename.Text, True)
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        ' The server writes the file, so the path refers to the server's file
                        ' system. WITH INIT overwrites any backup sets already in that file
                        ' instead of appending to them.
                        .CommandText = "Backup Database @Database To Disk=@Filename With Init"
                        ' Zero means no time limit, so a long backup is not cut off by the default
                        ' 30-second command timeout.
                        .CommandTimeout = 0
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Database", mDatabase)
                        .Parameters.AddWithValue("@Filename", TxtFilename.Text)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    myConn.Close()
            End Select
            ' This line is reached only when the copy or backup did not throw; Finally still runs
            ' after the form closes.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Closes the SQL Server connection on the error path too. The Access branch opens no
            ' connection here.
            If myDatabasetype = 1 Then myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
