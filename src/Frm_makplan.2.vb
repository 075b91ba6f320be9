' Sets up a plan entry form whose Load handler runs three steps in order: it applies the language
' file, reads the current user's permissions for this form, and resets the entry fields to a new
' blank record. The message strings loaded from the language file are reused later, for example in
' the permission error box. Keyboard shortcuts route to the save, delete, clear, print and close
' actions. The database provider is picked at run time from a shared type code, and the shared
' connection and command objects are rebuilt on each permission check.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_makplan
    Inherits System.Windows.Forms.Form

    Private Sub Frm_makplan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Language
        CreateLanguageFileNoGrid(Me, TabControl)
        ' SetLanguage must run before CleckPermission, because its error box shows mErrorMsg, and
        ' before ClearText, because it empties ComboPolicylevel and ClearText then selects index
        ' 0.
        SetLanguage()


        ' The caption is saved before any mode text is added, so SetMode and SwitchMode always
        ' start from the plain title.
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Reads the form's .ns file line by line, with the first comma-separated field as a type code
    ''' that picks the handler for that line. If the file is missing, the controls keep their
    ''' designer text and the message fields stay as they are.
    ''' </summary>
    Private Sub SetLanguage()
        Dim tFile As String
        Dim strRead As System.IO.StreamReader
        Dim tStr() As String
        Dim Objname, tObjtype As String

        tFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(tFile) Then Exit Sub
        strRead = System.IO.File.OpenText(tFile)
        Try
            ComboPolicylevel.Items.Clear()
            Objname = strRead.ReadLine()
            Do While Not (Objname Is Nothing)

                tStr = Split(Objname, ",")
                tObjtype = Trim(tStr(0))
                ' Labels, buttons, checkboxes, tooltips, group boxes and tabs all go through the
                ' same text handler, while each grid code maps to one of the three grids.
                If tObjtype = "LAB" Or tObjtype = "BTN" Or tObjtype = "CKB" Or _
                    tObjtype = "TOT" Or tObjtype = "GRB" Or tObjtype = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, tStr)
                End If
                If tObjtype = "RBT" Then
                    ShowLangRadio(Me, TabControl, tStr)
                End If
                If tObjtype = "CMB" Then
                    ShowLangCombo(Me, TabControl, tStr)
                End If
                If tObjtype = "FRM" Then
                    ShowLangForm(Me, tStr)
                End If
                If tObjtype = "GRD" Then
                    ShowLangGrid(Me, GridViewDetail, tStr)
                End If
                If tObjtype = "GRD2" Then
                    ShowLangGrid(Me, GridViewFile, tStr)
                End If
                If tObjtype = "GRD3" Then
                    ShowLangGrid(Me, GridViewPolicy, tStr)
                End If
                If tObjtype = "TST" Or tObjtype = "TSP" Then
                    ShowLangToolStrip(Me, tStr)
                End If
                ' For MSG lines the second field names which message variable gets the text, and
                ' codes that are not listed are ignored.
                If tObjtype = "MSG" Then
                    If tStr(1) = "ADD" Then mAddMsg = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "EDT" Then mEditMsg = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "WAN" Then mWarningMsg = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "WAN3" Then mWarningMsg3 = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "WAN4" Then mWarningMsg4 = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "DUP" Then mDupMsg = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(tStr(1), tStr)
                    If tStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(tStr(1), tStr)
                End If

                Objname = strRead.ReadLine()
                ' A blank line ends reading early, so any lines after a gap in the file are never
                ' applied. At end of file ReadLine gives Nothing, and Trim turns that into an
                ' empty string, which exits here as well.
                If Trim(Objname).Length = 0 Then Exit Do
            Loop
            strRead.Close()
        Finally
            If Not strRead Is Nothing Then
                CType(strRead, IDisposable).Dispose()
            End If
        End Try
    End Sub

    Private Sub Frm_makplan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then '#InsertCode20130816
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then '#InsertCode20130816
            ' In SendKeys, a plus sign means Shift, so the Up arrow moves focus back one control
            ' and the Down arrow moves it forward.
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language
            frm.Location = New Point(129, 101)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub Frm_makplan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True ' สั่งไม่ให้กระดิกทำงาน Sub KeyDown
    End Sub

    ''' <summary>
    ''' Only type codes 0, 1 and 2 create new objects, and any other value leaves the existing
    ''' connection and command in place. If no permission row matches, the m-permission fields keep
    ''' their earlier values and no toolbar button changes.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim tSql As String = ""
        Dim tFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim tPersonParam As String = "@Personcode"
            Dim tFormParam As String = "@Formname"
            ' OleDb binds parameters by position through "?" placeholders, so the person code must
            ' be added before the form name. The other providers match the @ names.
            If myDatabasetype = 0 Then
                tPersonParam = "?"
                tFormParam = "?"
            End If
            tSql = "Select * From Permission Where Personcode=" & tPersonParam & " "
            tSql &= "And Formname=" & tFormParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = tSql
                .Connection = myConn
                Dim tParam As Object = .CreateParameter()
                tParam.ParameterName = "@Personcode"
                tParam.Value = myUserCode
                .Parameters.Add(tParam)
                tParam = .CreateParameter()
                tParam.ParameterName = "@Formname"
                tParam.Value = tFormname
                .Parameters.Add(tParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read, and its values are upper-cased, so "n" also
            ' counts as denied.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr("Canopen").ToString.ToUpper
                mCanadd = mySqldr("Canadd").ToString.ToUpper
                mCanedit = mySqldr("Canedit").ToString.ToUpper
                mCandelete = mySqldr("Candelete").ToString.ToUpper
                mCanprint = mySqldr("Canprint").ToString.ToUpper
                mCandesign = mySqldr("Candesign").ToString.ToUpper

                ' Save stays enabled if either right is granted: with Canadd "Y" and Canedit "N",
                ' the button remains usable.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()


        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form into Add mode with today's date in all three date pickers, zero budget and
    ''' empty text, then moves focus to the document number on the first tab.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        ' The flag stays False for the whole reset and becomes True again only after the last
        ' field and the tab have been set.
        mChkLoop = False

        TxtDocno.Text = ""
        mChkrundoc = "N"
        TxtDays.DateTime = Date.Now
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtPlantopic.Text = ""
        TxtPlantaget1.Text = ""
        TxtPlantaget2.Text = ""
        TxtPlantaget3.Text = ""
        TxtPlantaget4.Text = ""
        TxtPlantaget5.Text = ""
        TxtPlanbudget.Value = 0
        ' This throws if the policy combo has no items, so the language step must have filled it
        ' first.
        ComboPolicylevel.SelectedIndex = 0
        TxtPlancomment.Text = ""
        Call SetTemp()
        TxtDocno.Focus()
        TabControl.SelectedTab = TabPage1
        mChkLoop = True

    End Sub

End Class
