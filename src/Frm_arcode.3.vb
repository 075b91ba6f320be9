' Handles the keyboard shortcuts, screen-text loading, permission check and reset of a form that
' edits a record keyed by the code in TxtArcode. On load, control texts are generated and then
' read back from a per-form ".ns" file, and the translated title is kept as the base for mode
' text. Permissions then switch off toolbar buttons, and the form either shows the code already in
' TxtArcode or clears itself into Add mode. Database work goes through the shared myConn, myCmd
' and mySqldr, which are rebuilt for OleDb, SQL Server or MySQL according to myDatabasetype.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports System.IO
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

#Region "Shortcut Keys"
    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up sends Shift+Tab, so the
    ''' keyboard walks the fields in tab order. F2 to F6 map to save, delete, clear, print with "P"
    ''' and print with "D". F9 closes the form, and F12 swaps the title's mode text through
    ''' SwitchMode.
    ''' </summary>
    Private Sub Frm_arcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                myFormParameterStrA = Name
                Dim mLanguage As New Frm_language
                mLanguage.Location = New System.Drawing.Point(129, 101)
                mLanguage.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so marking the Return character as handled
    ''' stops it from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_arcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Language"
    Private Sub Frm_arcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Texts are generated before SetLanguage reads them. mFormtext is captured afterwards, so
        ' it holds the translated title that SetMode and SwitchMode later work from.
        CreateLanguageFileWithGrid(Me, TabControl, GridControlContact)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ' A value of 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL; any other value
        ' leaves both history connections unassigned.
        Select Case myDatabasetype
            Case 0
                mTempHistoryConn = New System.Data.OleDb.OleDbConnection
                mTempHistoryConnMain = New System.Data.OleDb.OleDbConnection
            Case 1
                mTempHistoryConn = New System.Data.SqlClient.SqlConnection
                mTempHistoryConnMain = New System.Data.SqlClient.SqlConnection
            Case 2
                mTempHistoryConn = New MySql.Data.MySqlClient.MySqlConnection
                mTempHistoryConnMain = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' A code placed in TxtArcode before loading opens that record; otherwise the form starts
        ' blank in Add mode.
        If Trim(TxtArcode.Text).Length > 0 Then
            ShowArcode(TxtArcode.Text)
        Else
            ClearText()
        End If
    End Sub

    Public Sub SetLanguage()
        Dim mFileName As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        ' With no file for this form, the method exits before clearing anything, so the combos
        ' keep whatever items they already hold.
        If Not File.Exists(mFileName) Then
            Exit Sub
        End If
        ComboArcontactprovince.Items.Clear()
        ComboArmailprovince.Items.Clear()
        ComboArprovince.Items.Clear()
        ComboArtype.Items.Clear()
        ComboPolicylevel.Items.Clear()
        Dim sr As StreamReader = File.OpenText(mFileName)
        Dim LineOfText As String
        Dim MyTxtLine As String
        Dim MyArrTxt() As String
        Dim MyStrLine As String
        Try
            LineOfText = sr.ReadLine()
            Do While Not LineOfText Is Nothing
                MyTxtLine = LineOfText
                ' Each line is comma-separated, with a tag in the first field that is trimmed
                ' before matching. For example, "MSG,ERR,..." stores its text in mErrorMsg, the
                ' prefix shown before exception messages, and "GRDA,..." applies to
                ' GridViewContact. Unknown tags are ignored.
                MyArrTxt = Split(MyTxtLine, ",")
                MyStrLine = Trim(MyArrTxt(0))
                If MyStrLine = "LAB" Or MyStrLine = "BTN" _
                    Or MyStrLine = "CKB" Or MyStrLine = "TOT" _
                    Or MyStrLine = "GRB" Or MyStrLine = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, MyArrTxt)
                End If
                If MyStrLine = "RBT" Then ShowLangRadio(Me, TabControl, MyArrTxt)
                If MyStrLine = "CMB" Then ShowLangCombo(Me, TabControl, MyArrTxt)
                If MyStrLine = "FRM" Then ShowLangForm(Me, MyArrTxt)
                If MyStrLine = "TST" Or MyStrLine = "TSP" Then ShowLangToolStrip(Me, MyArrTxt)
                If MyStrLine = "MSG" Then
                    If MyArrTxt(1) = "ADD" Then mAddMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                    If MyArrTxt(1) = "EDT" Then mEditMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                    If MyArrTxt(1) = "DEL" Then mDeleteMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                    If MyArrTxt(1) = "WAN" Then mWarningMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                    If MyArrTxt(1) = "DUP" Then mDupMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                    If MyArrTxt(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                    If MyArrTxt(1) = "ERR" Then mErrorMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                    If MyArrTxt(1) = "NDNO" Then mNotDocnoMsg = ShowLangMSG(MyArrTxt(1), MyArrTxt)
                End If
                If MyStrLine = "GRDA" Then ShowLangGrid(Me, GridViewContact, MyArrTxt)
                If MyStrLine = "GRDB" Then ShowLangGrid(Me, GridViewLike, MyArrTxt)
                If MyStrLine = "GRDC" Then ShowLangGrid(Me, GridViewUnlike, MyArrTxt)
                If MyStrLine = "GRDD" Then ShowLangGrid(Me, GridViewComments, MyArrTxt)
                If MyStrLine = "GRDE" Then ShowLangGrid(Me, GridViewCallcenter, MyArrTxt)
                If MyStrLine = "GRDF" Then ShowLangGrid(Me, GridViewCallcenterDetail, MyArrTxt)
                If MyStrLine = "GRDG" Then ShowLangGrid(Me, GridViewArappoint, MyArrTxt)
                If MyStrLine = "GRDH" Then ShowLangGrid(Me, GridViewArappointDetail, MyArrTxt)
                If MyStrLine = "GRDI" Then ShowLangGrid(Me, GridViewQuotation, MyArrTxt)
                If MyStrLine = "GRDJ" Then ShowLangGrid(Me, GridViewQuotationDetail, MyArrTxt)
                If MyStrLine = "GRDK" Then ShowLangGrid(Me, GridViewTask, MyArrTxt)
                If MyStrLine = "GRDL" Then ShowLangGrid(Me, GridViewTaskDetail, MyArrTxt)
                If MyStrLine = "GRDM" Then ShowLangGrid(Me, GridViewDoclink, MyArrTxt)
                If MyStrLine = "GRDN" Then ShowLangGrid(Me, GridViewPolicy, MyArrTxt)
                LineOfText = sr.ReadLine()
                ' Trim turns Nothing into an empty string, so both the end of the file and the
                ' first blank line end the loop; lines after a blank line are never read.
                If Trim(LineOfText).Length = 0 Then Exit Do
            Loop
            sr.Close()
        Finally
            If Not sr Is Nothing Then sr.Dispose()
        End Try
    End Sub
#End Region

#Region "Procedure"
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
        Dim mSql As String = ""
        Dim mFormname As String
        mFormname = Name
        Try
            With myConn
                ' ConnectionString can only be set on a closed connection.
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds "?" markers by position, so the parameters must be added in the order
            ' Personcode, then Formname. The names matter only for SQL Server and MySQL.
            If myDatabasetype = 0 Then
                mSql = "Select * From Permission Where Personcode=? "
                mSql = mSql + "And Formname=?"
            Else
                mSql = "Select * From Permission Where Personcode=@Personcode "
                mSql = mSql + "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. The flags are upper-cased before being compared
            ' with "N", so "n" also disables a button. With no row, the toolbar keeps its state
            ' and the m flags keep their earlier values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Saving stays enabled while either adding or editing is allowed; only "N" for
                ' both disables it.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' The title is rebuilt from the base title saved at load, not from the current Text.
        Text = SetMode(mFormtext, "Add")
        TxtArcode.Text = ""
        TxtArcode.Text = ""
        ComboArtype.SelectedIndex = 0
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtArnickname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArpostcode.Text = ""
        TxtArmailaddr1.Text = ""
        TxtArmailaddr2.Text = ""
        TxtArmailpostcode.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmobile.Text = ""
        TxtArmail.Text = ""
        TxtArweb.Text = ""
        TxtArlevelcode.Text = ""
        TxtArleveldes.Text = ""
        TxtArgroup.Text = ""
        TxtArgroupdes.Text = ""
        TxtArbirthday.Text = ""
        TxtBusinesscode.Text = ""
        TxtBusinessdes.Text = ""
        TxtArsectorcode.Text = ""
        TxtArsectordes.Text = ""
        TxtHistorylinkID.Value = 0
        ' Like ComboArtype above, this combo needs at least one item, or setting index 0 throws.
        ComboPolicylevel.SelectedIndex = 0
        mChkrundoc = "N"
        ' The province lists are refilled first, then ClearSub, SetTemp and SetTempData run before
        ' focus returns to the first tab and the code box.
        ShowProvince()
        ClearSub()
        SetTemp()
        SetTempData()
        TabControl.SelectedTab = TabPage1
        TxtArcode.Focus()
    End Sub

    ''' <summary>
    ''' Lists the Province table in the three province combos (address, delivery address,
    ''' contact). They stay editable, so ClearText leaves them blank.
    ''' </summary>
    Private Sub ShowProvince()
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
                .CommandText = "Select * From Province Order by Province "
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' The lists are emptied only after the query has succeeded, so a failed query leaves
            ' the previous items in place.
            ComboArprovince.Items.Clear()
            ComboArmailprovince.Items.Clear()
            ComboArcontactprovince.Items.Clear()
            ' Every row is added to all three combos in the same order, so a given index names the
            ' same province in each. The "Order by Province" clause sorts that order by the
            ' column's collation.
            While mySqldr.Read
                ComboArprovince.Items.Add(mySqldr.Item("Province"))
                ComboArmailprovince.Items.Add(mySqldr.Item("Province"))
                ComboArcontactprovince.Items.Add(mySqldr.Item("Province"))
            End While
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' On failure, mErrorMsg is shown followed by the exception text, and the connection is
            ' closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
