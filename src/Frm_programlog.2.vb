' Prepares the program-log form when it opens: it translates the controls from a per-form language
' file, checks the current user's permissions for this form, and resets the filter fields.
' SetLanguage also fills the delete, not-found and error message texts used by the rest of the
' class. CleckPermission opens the shared connection chosen by myDatabasetype, reads the
' Permission row for this user and form, and disables toolbar buttons. ClearText resets the date
' range and both combo filters, and the Clear button reuses it.
Imports System.IO
Partial Public Class Frm_programlog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mFormtext is captured after SetLanguage has applied its lines, and ClearText runs last,
    ''' after the permission check.
    ''' </summary>
    Private Sub Frm_programlog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder. Each line is comma-separated
    ''' and its first field picks the helper that applies it. If the file is missing, the controls
    ''' keep their designer text.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFileLanguage As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(mFileLanguage) = False Then Return
        Dim mReadFileLanguage As StreamReader = File.OpenText(mFileLanguage)
        Dim mLine As String
        Dim mWord() As String
        Dim mId As String
        Try
            mLine = mReadFileLanguage.ReadLine
            Do Until mLine Is Nothing
                mWord = Split(mLine, ",")
                mId = Trim(mWord(0))
                If mId = "LAB" Or mId = "BTN" Or mId = "CHB" Or mId = "TOT" Or mId = "GRB" Or mId = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mWord)
                End If
                If mId = "RBT" Then ShowLangRadio(Me, TabControl, mWord)
                If mId = "CMB" Then ShowLangCombo(Me, TabControl, mWord)
                If mId = "FRM" Then ShowLangForm(Me, mWord)
                If mId = "TST" Or mId = "TSP" Then ShowLangToolStrip(Me, mWord)
                If mId = "GRD" Then ShowLangGrid(Me, GridView, mWord)
                ' For example, a line "MSG,ERR,..." sets mErrorMsg, which prefixes the error box
                ' in CleckPermission.
                If mId = "MSG" Then
                    If mWord(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mWord(1), mWord)
                    If mWord(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mWord(1), mWord)
                    If mWord(1) = "ERR" Then mErrorMsg = ShowLangMSG(mWord(1), mWord)
                End If
                mLine = mReadFileLanguage.ReadLine
                ' Reading stops at the first blank line or at end of file, since Trim of Nothing
                ' gives an empty string. Lines after a blank line are ignored.
                If Trim(mLine).Length = 0 Then Exit Do
            Loop
            mReadFileLanguage.Close()
        Finally
            If Not mReadFileLanguage Is Nothing Then
                CType(mReadFileLanguage, IDisposable).Dispose()
            End If
        End Try
    End Sub
    Private Sub CleckPermission()
        ' Only values 0, 1 and 2 create a new connection and command pair.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1 'Sqlserver
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSqlstr As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb uses positional ? markers, so the parameters must be added in the same order
            ' as in the SQL text.
            If myDatabasetype = 0 Then
                mSqlstr = "Select * From Permission Where Personcode=? "
                mSqlstr = mSqlstr & "And Formname=?"
            Else
                mSqlstr = "Select * From Permission Where Personcode=@Personcode "
                mSqlstr = mSqlstr & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. With no row, the permission fields are not set
            ' here and all toolbar buttons stay enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Values are upper-cased, so "n" also disables a button. mCanadd and mCanedit are
                ' only stored here.
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        SetEvent()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        ' SelectedIndex = 0 throws if a combo has no items.
        ComboSystemevent.SelectedIndex = 0
        ComboEventdata.SelectedIndex = 0
    End Sub

End Class
