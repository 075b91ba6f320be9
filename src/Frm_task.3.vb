' Loads translated captions for the task form, checks the current user's permissions, resets the
' entry fields and refills two lookup lists. SetLanguage reads a comma-separated language file
' named after the form and hands each line, by its first field, to shared helper routines.
' CleckPermission and ShowCombo each create a connection and command for the provider chosen by
' myDatabasetype and open them with myStrConn. They share the myConn, myCmd and mySqldr fields, so
' one must finish before the other starts. ClearText returns the form to Add mode and calls
' ShowCombo to reload the province and department lists.
Imports System.IO
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    Public Sub SetLanguage()
        ' The language file is looked up as Language\<form Name>.ns under the application's
        ' startup folder.
        Dim myFile As String = Application.StartupPath & "\Language\" & Name & ".ns"
        ' The combos are emptied only after this check, so a form without a language file keeps
        ' its current items.
        If File.Exists(myFile) = False Then Exit Sub

        ComboArprovince.Items.Clear()
        ComboPolicylevel.Items.Clear()
        ComboUrgent.Items.Clear()
        ComboRefdoctype.Items.Clear()
        ComboTaskdepartment.Items.Clear()
        ComboTaskstatus.Items.Clear()

        Using objReader As StreamReader = File.OpenText(myFile)
            Dim line As String = objReader.ReadLine()
            Dim txtlang As String
            Dim arr() As String
            Do While Not line Is Nothing
                ' The first field is a tag that picks the handler, and the whole split array is
                ' passed on; for example "MSG,ADD,..." ends up in mAddMsg.
                arr = Split(line, ",")
                txtlang = Trim(arr(0))
                If txtlang = "LAB" Or txtlang = "BTN" Or txtlang = "CKB" Or txtlang = "TOT" Or txtlang = "GRB" Or txtlang = "TAB" Then ShowLangText(Me, TabControl, ToolTip, arr)
                If txtlang = "RBT" Then ShowLangRadio(Me, TabControl, arr)
                If txtlang = "CMB" Then ShowLangCombo(Me, TabControl, arr)
                If txtlang = "FRM" Then ShowLangForm(Me, arr)
                If txtlang = "TST" Or txtlang = "TSP" Then ShowLangToolStrip(Me, arr)
                ' MSG lines need a second field, whose code picks which message variable receives
                ' ShowLangMSG's result; an unknown code is ignored.
                If txtlang = "MSG" Then
                    If arr(1) = "ADD" Then mAddMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "EDT" Then mEditMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "WAN" Then mWarningMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "DUP" Then mDupMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "ERR" Then mErrorMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NPA" Then mNotPolicyaddMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NPE" Then mNotPolicyeditMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NPD" Then mNotPolicydelMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NPP" Then mNotPolicyprintMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NOP" Then mNotOpenMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NDNO" Then mNotDocnoMsg = ShowLangMSG(arr(1), arr)
                End If
                ' GRDD, GRDP and GRDF route the same line format to the detail, policy and file
                ' grids.
                If txtlang = "GRDD" Then ShowLangGrid(Me, GridViewDetail, arr)
                If txtlang = "GRDP" Then ShowLangGrid(Me, GridViewPolicy, arr)
                If txtlang = "GRDF" Then ShowLangGrid(Me, GridViewFile, arr)
                line = objReader.ReadLine()
                ' Reading stops at end of file, because Trim of Nothing gives an empty string, or
                ' at the first blank or whitespace-only line, so lines after a blank line are
                ' never applied.
                If Not Trim(line).Length > 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the Permission row for myUserCode and this form's Name, then turns its flags into the
    ''' enabled state of the toolbar buttons.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySql As String = ""
        Dim myForm As String = Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" by position, so the parameter name only matters for SqlClient and
            ' MySql, where "@Personcode" binds by name.
            mySql = "Select * From Permission Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " "
            mySql &= "And Formname='" & myForm & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' CreateParameter returns the provider's own parameter type, and holding it as
                ' Object lets the same late-bound code serve all three providers.
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Personcode"
                myParam.Value = myUserCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. With no row, the mCan fields keep their earlier
            ' values and the buttons are left unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' The flags are upper-cased, so "n" also counts. Any value other than "N",
                ' including empty, leaves a button enabled. Save is disabled only when both add
                ' and edit are "N".
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg is the prefix loaded from the language file's MSG,ERR line.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' The caption comes from SetMode applied to mFormtext in "Add" mode.
        Text = SetMode(mFormtext, "Add")
        ' mChkLoop stays False for the whole reset and becomes True only after ShowCombo and
        ' SetTemp have run.
        mChkLoop = False
        TxtDocno.Text = ""
        mChkrundoc = "N"
        TxtDays.DateTime = DateTime.Now
        TxtDateline.DateTime = DateTime.Now
        TxtDateupdate.DateTime = DateTime.Now
        ComboRefdoctype.SelectedIndex = -1
        TxtRefdoc.Text = ""
        TxtArsectorcode.Text = ""
        TxtArsectordes.Text = ""
        TxtArcode.Text = ""
        TxtArname.Text = ""
        TxtArtitle.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        ComboArprovince.Text = ""
        TxtArpostcode.Text = ""
        TxtArtel.Text = ""
        TxtArmobile.Text = ""
        TxtArfax.Text = ""
        TxtArmail.Text = ""
        TxtArweb.Text = ""
        TxtArcontacttitle.Text = ""
        TxtArcontactname.Text = ""
        TxtTaskcode.Text = ""
        TxtTaskdes.Text = ""
        ComboTaskdepartment.Text = ""
        TxtPercentcomplete.Value = 0
        ' Setting SelectedIndex to 0 requires each of these three combos to already hold at least
        ' one item; otherwise WinForms throws ArgumentOutOfRangeException.
        ComboTaskstatus.SelectedIndex = 0
        TxtTasksubject.Text = ""
        ComboUrgent.SelectedIndex = 0
        ComboPolicylevel.SelectedIndex = 0

        TxtDocno.Focus()
        ' The province and department texts were cleared above, and their item lists are rebuilt
        ' here from the database.
        ShowCombo()
        SetTemp()
        TabControl.SelectedTab = TabPage1
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Fills the province and department combos from the Province and Department tables in a single
    ''' connection, running the two queries one after the other.
    ''' </summary>
    Private Sub ShowCombo()
        Select myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySql As String = ""
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Items are cleared before each load, so calling this again does not duplicate
            ' entries; the column values are added as returned objects.
            ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    i = i + 1
                    ComboArprovince.Items.Add(mySqldr.Item("Province"))
                Loop
            End If
            ' The reader must be closed before the same connection and command run the second
            ' query, because an open data reader blocks another ExecuteReader on that connection.
            mySqldr.Close()

            mySql = "Select * From Department "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboTaskdepartment.Items.Clear()
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    i = i + 1
                    ComboTaskdepartment.Items.Add(mySqldr.Item("Department"))
                Loop
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
