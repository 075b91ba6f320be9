' Drives the call-center entry form's keyboard shortcuts, its startup and its reset. On load it
' builds and reads a per-form language file, keeps the base caption, and reads this user's
' permission row to switch off toolbar buttons. It then does one of three things: shows an
' existing record, prefills a new one from a semicolon-separated string passed on by the phone
' form, or starts blank. SetLanguage must run before CleckPermission so the translated error
' prefix is in place, and mFormtext must be set before ClearText builds the caption from it.
' ClearText resets the fields and mIDs, so callers that need an ID must set it again afterwards.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab. F2 to F6
    ''' save, delete, clear and print with "P" or "D", F9 closes, and F12 replaces the caption with
    ''' whatever SwitchMode returns.
    ''' </summary>
    Private Sub Frm_callcenter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                Dim mFrm As Frm_language
                myFormParameterStrA = Me.Name
                mFrm = New Frm_language
                mFrm.Location = New System.Drawing.Point(129, 101)
                mFrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_callcenter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into Tab, so its character is marked handled here and
        ' does not reach the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub Frm_callcenter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        SetLanguage()
        ' The caption is read after SetLanguage has run, and it is kept as the base text that
        ' ClearText passes to SetMode.
        mFormtext = Me.Text
        CleckPermission()
        mIDs = 0

        ' myFormDataShow names the form that opened this one. Only "Frm_callcenter" and
        ' "Frm_callcenterphone" get special handling; any other value starts a blank entry.
        If myFormDataShow = "Frm_callcenter" Then
            If Trim(TxtDocno.Text).Length > 0 Then
                ShowCallcenter(TxtDocno.Text)
            Else
                ClearText()
            End If
        ElseIf myFormDataShow = "Frm_callcenterphone" Then
            ShowCombo()
            Dim mStr, mContactstatus As String
            Dim mSplit() As String
            Dim mCancel As String
            ' myFormParameterStrB holds name;sector code;sector description;ID;cancel
            ' flag;document number, so it needs at least five fields, and a sixth when the flag is
            ' "Y". For example, "Name;;;15;N" gives an empty sector code, an mIDs taken from "15"
            ' and no cancel.
            mSplit = Split(myFormParameterStrB, ";")
            mStr = mSplit(1)
            mContactstatus = "N"
            mIDs = mSplit(3)
            mCancel = mSplit(4)

            ' The status becomes "Y" only when myFormParameterStrA holds no customer code and the
            ' sector code field is empty. With the example above and an empty StrA it is "Y"; any
            ' sector code keeps it "N".
            If Trim(myFormParameterStrA).Length = 0 Then
                If Trim(mStr).Length = 0 Then
                    mContactstatus = "Y"
                End If
            End If
            ComboCallstatus.Text = mContactstatus

            'ข้อความกรอกตัวแปร
            If Trim(myFormParameterStrA).Length > 0 Then
                'ตัวแปรไม่เป็นว่าง
                If mCancel = "Y" Then

                    'ถ้ามีการยกเลิกใหมา
                    ShowCallcenter(mSplit(5))
                Else
                    ' ClearText sets mIDs back to 0, so the ID from the passed string is assigned
                    ' again after it, before the customer is looked up by the code in
                    ' myFormParameterStrA.
                    ClearText()
                    mIDs = mSplit(3)
                    ShowArcode(myFormParameterStrA)
                    TxtArtel.Text = myFormParameterStrC
                End If
            Else
                'ตัวแปรเป็นว่าง
                If mCancel = "Y" Then

                    'ถ้ามีการยกเลิกใหมา
                    ShowCallcenter(mSplit(5))
                Else
                    ClearText()
                    ' ClearText blanked the status combo, so the computed status is put back
                    ' before the fields are filled from the split string.
                    ComboCallstatus.Text = mContactstatus
                    mIDs = mSplit(3)
                    TxtArname.Text = mSplit(0)
                    TxtArsectorcode.Text = mSplit(1)
                    TxtArsectordes.Text = mSplit(2)
                    TxtArtel.Text = myFormParameterStrC
                    TxtArname.Focus()
                End If
            End If
        Else
            ClearText()
        End If

    End Sub

#Region "MySet Language"
    Sub SetLanguage()
        ' The file sits in the Language folder next to the executable and holds one
        ' comma-separated entry per line. The first field of each entry picks the helper that
        ' applies it, and lines whose first field matches none of the codes below are skipped.
        Dim mFileName As String = Application.StartupPath _
                                  & "\Language\" & Me.Name & ".ns"

        If Not IO.File.Exists(mFileName) Then
            Exit Sub
        End If

        ' The combos are emptied first so that reloading the file, for example after the language
        ' form closes, does not add duplicate items. If the file is missing, the designer items
        ' stay and every message keeps its Thai default from Frm_callcenter.vb.
        ComboArprovince.Items.Clear()
        ComboCallstatus.Items.Clear()
        ComboContactdepartment.Items.Clear()
        ComboPolicylevel.Items.Clear()
        ComboRemote.Items.Clear()
        ComboUrgent.Items.Clear()

        'load language file
        Using myFile As IO.StreamReader = IO.File.OpenText(mFileName)
            Dim mStr As String
            Dim mSplit() As String
            Dim mValue As String

            mStr = myFile.ReadLine
            Do Until mStr Is Nothing
                'split , 
                mSplit = Split(mStr, ",")

                'mSplit(0)='Language control name'
                'mSplit(1)='character keyword'
                'mSplit(2)='Language character'
                '3 Last is language name
                mValue = Trim(mSplit(0))
                ' All six of these control codes share one text helper, which also receives the
                ' tooltip component.
                If mValue = "LAB" Or mValue = "BTN" Or _
                    mValue = "CKB" Or mValue = "TOT" Or _
                    mValue = "GRB" Or mValue = "TAB" Then
                    'show text on label, Button, CheckedListBox, ToolStripTextBox, GroupBox, TabPage
                    ShowLangText(Me, TabControl, ToolTip, mSplit)

                ElseIf mValue = "RBT" Then
                    'show radiobutton
                    ShowLangRadio(Me, TabControl, mSplit)

                ElseIf mValue = "CMB" Then
                    ShowLangCombo(Me, TabControl, mSplit)

                ElseIf mValue = "FRM" Then
                    ShowLangForm(Me, mSplit)

                ElseIf mValue = "TST" Or mValue = "TSP" Then
                    ShowLangToolStrip(Me, mSplit)

                ElseIf mValue = "MSG" Then
                    ' The second field picks which message variable gets the translated text.
                    ' Codes not listed here are ignored, and when a code appears twice the later
                    ' line wins.
                    If mSplit(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NSM" Then
                        mNotStatusMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NRM" Then
                        mNotRemoteMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NPA" Then
                        mNotPolicyaddMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NPE" Then
                        mNotPolicyeditMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NPD" Then
                        mNotPolicydelMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NPP" Then
                        mNotPolicyprintMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NOP" Then
                        mNotOpenMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NNM" Then
                        mNotnameMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NNP" Then
                        mNotnamepresentMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NCM" Then
                        mNotcontactMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If
                    If mSplit(1) = "NDNO" Then
                        mNotDocnoMsg = ShowLangMSG(mSplit(1), mSplit)
                    End If

                ElseIf mValue = "GRDD" Then
                    ' GRDD, GRDP and GRDF point at the detail, policy and file grid views
                    ' respectively.
                    ShowLangGrid(Me, GridViewDetail, mSplit)
                ElseIf mValue = "GRDP" Then
                    ShowLangGrid(Me, GridViewPolicy, mSplit)
                ElseIf mValue = "GRDF" Then
                    ShowLangGrid(Me, GridViewFile, mSplit)
                End If

                'read new line
                mStr = myFile.ReadLine
                ' Trim turns Nothing into an empty string, so this test also holds at end of file.
                ' Reading stops at the first blank line, so no entry after one is applied.
                If Trim(mStr).Length = 0 Then Exit Do
            Loop

            myFile.Close()
        End Using

    End Sub
#End Region

#Region "Clear Permission"
    Private Sub CleckPermission()
        ' The provider comes from myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any
        ' other value keeps whatever connection and command objects already exist.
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

        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mP1 As String = "@Personcode"
            Dim mP2 As String = "@Formname"
            ' OleDb binds parameters by position rather than by name, so it gets ? placeholders,
            ' and the two parameters must stay added in Personcode, Formname order.
            If myDatabasetype = 0 Then
                mP1 = "?"
                mP2 = "?"
            End If
            mSql = "Select * From Permission Where Personcode=" & mP1 & " "
            mSql = mSql & "And Formname=" & mP2
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Personcode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormname
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When there is none, the permission fields are
            ' not assigned here and the toolbar buttons keep their current state.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' The flags are upper-cased first, so a stored "n" also denies. Save is switched
                ' off only when both adding and editing are denied, because it serves both.
                If mCanadd = "N" And mCanedit = "N" Then Me.ToolStripSave.Enabled = False
                If mCandelete = "N" Then Me.ToolStripDel.Enabled = False
                If mCanprint = "N" Then Me.ToolStripPrint.Enabled = False
                If mCandesign = "N" Then Me.ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg already holds the ERR text from the language file, because Load calls
            ' SetLanguage before this method.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

#End Region

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' The caption is built from the mFormtext saved in Load, not from the current caption.
        Text = SetMode(mFormtext, "Add")
        ' mChkLoop stays False for the whole reset and becomes True again only after the last
        ' step.
        mChkLoop = False
        ' HEADER
        ComboCallstatus.Text = ""
        ComboRemote.Text = ""
        TxtDocno.Text = ""
        mChkrundoc = "N"
        ' A new entry is stamped with the current date and with the time from Timenow.
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        '-----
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
        TxtArlevelcode.Text = ""
        TxtArleveldes.Text = ""
        TxtMediacode.Text = ""
        TxtMediades.Text = ""
        TxtContactcode.Text = ""
        TxtContactdes.Text = ""
        ComboContactdepartment.Text = ""
        TxtProblemcode.Text = ""
        TxtProblemdes.Text = ""
        TxtPersoncodecontact.Text = ""
        TxtPersonnamecontact.Text = ""
        ' Setting SelectedIndex to 0 needs each of these combos to hold at least one item.
        ' SetLanguage empties them, so this depends on items being added back after that.
        ComboUrgent.SelectedIndex = 0
        ComboPolicylevel.SelectedIndex = 0
        '----Detail--------
        TxtDocno.Focus()
        ShowCombo()
        SetTemp()
        TabControl.SelectedTab = TabPage1
        ' The record ID goes back to 0 here, which is why Load assigns it again from the passed
        ' string after calling this method.
        mIDs = 0
        ' The track button goes back to regular black text.
        BtnTrack.Font = New System.Drawing.Font(BtnTrack.Font, Drawing.FontStyle.Regular)
        BtnTrack.ForeColor = Color.Black
        mChkLoop = True
    End Sub
End Class
