' Partial code of the quotation entry form that handles its keyboard shortcuts, start-up, language
' text, permission check and field reset. On load it builds and applies the language file, stores
' the translated caption, reads the user's permissions, clears the fields, and then may show a
' quotation or pre-fill customer fields from a parameter string left by the calling form. The
' parts share module-level state: myFormDataShow and myFormParameterStrA from the caller, myConn,
' myCmd and mySqldr for the database, the message strings filled by SetLanguage, and the
' permission flags. SetLanguage empties five combo boxes before reading the file, and ClearText
' then selects fixed indexes in them, so Load calls them in that order.
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.VisualBasic
Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keys are handled at form level. Enter and Down move focus forward with a simulated Tab, and
    ''' Up moves back with Shift+Tab. F2–F6 save, delete, clear, print with "P" and print with "D".
    ''' F9 closes the form, and F12 replaces the caption with the result of SwitchMode.
    ''' </summary>
    Private Sub Frm_quotation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then

            Else
                myFormParameterStrA = Me.Name
                Dim oForm = New Frm_language
                oForm.Location = New System.Drawing.Point(129, 101)
                oForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter is marked handled here so that its character goes no further after KeyDown has already
    ''' turned it into a Tab.
    ''' </summary>
    Private Sub Frm_quotation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_quotation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        SetLanguage()
        ' The caption is saved only after SetLanguage has run, so ClearText rebuilds the mode
        ' caption from the translated text.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()

        Dim tmpS() As String
        Dim tmpA() As String

        ' When opened as "Frm_quotation", the shared parameter holds a quotation key, and
        ' ShowQuotation runs only if that key is not blank after trimming.
        If myFormDataShow = "Frm_quotation" Then
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowQuotation(myFormParameterStrA)
            End If
        End If
        If myFormDataShow = "Frm_quotationlink" Then
            If myFormParameterStrA.Length > 20 Then
                tmpS = Split(myFormParameterStrA, ";")
                TxtArcode.Text = tmpS(0)
                TxtArtitle.Text = tmpS(1)
                TxtArname.Text = tmpS(2)
                TxtAraddr1.Text = tmpS(3)
                TxtAraddr2.Text = tmpS(4) & " " & tmpS(5) & " " & tmpS(6)
                TxtArtel.Text = tmpS(7)
                TxtArfax.Text = tmpS(8)
                TxtArmail.Text = tmpS(9)
                TxtArsectorcode.Text = tmpS(10)
                TxtArsectordes.Text = tmpS(11)
            End If
        End If

    End Sub
    Sub SetLanguage()

        Dim mFileName As String
        Dim tmp As String
        Dim textstr As String
        Dim tmpS() As String
        Dim oReader As StreamReader

        ' The file sits in the Language folder under the startup path and is named after the form
        ' with ".ns". If it is missing, the method returns before the combos are cleared, so
        ' default texts stay.
        mFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFileName) Then
            Exit Sub
        End If

        ComboPolicylevel.Items.Clear()
        ComboPaystatus.Items.Clear()
        ComboPresalestatus.Items.Clear()
        ComboSaletype.Items.Clear()
        ComboTaxtype.Items.Clear()

        oReader = File.OpenText(mFileName)

        Try
            ' Each line is comma-separated, and its first field is a tag choosing which helper
            ' applies the rest of the line to controls.
            tmp = oReader.ReadLine()
            Do Until tmp Is Nothing
                tmpS = Split(tmp, ",")
                textstr = Trim(tmpS(0))
                If textstr = "LAB" Or textstr = "BTN" Or textstr = "CKB" Or textstr = "TOT" Or textstr = "GRB" Or textstr = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, tmpS)
                End If
                If textstr = "RBT" Then
                    ShowLangRadio(Me, TabControl, tmpS)
                End If
                If textstr = "CMB" Then
                    ShowLangCombo(Me, TabControl, tmpS)
                End If
                If textstr = "FRM" Then
                    ShowLangForm(Me, tmpS)
                End If
                If textstr = "TST" Or textstr = "TSP" Then
                    ShowLangToolStrip(Me, tmpS)
                End If
                ' For MSG lines, the second field selects which message variable receives the text
                ' returned by ShowLangMSG.
                If textstr = "MSG" Then
                    If tmpS(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "NPA" Then
                        mNotPolicyaddMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "NPE" Then
                        mNotPolicyeditMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "NPD" Then
                        mNotPolicydelMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "NPP" Then
                        mNotPolicyprintMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "NOP" Then
                        mNotOpenMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If
                    If tmpS(1) = "NDNO" Then
                        mNotDocnoMsg = ShowLangMSG(tmpS(1), tmpS)
                    End If

                End If
                If textstr = "GRDD" Then
                    ShowLangGrid(Me, GridViewDetail, tmpS)
                End If
                If textstr = "GRDP" Then
                    ShowLangGrid(Me, GridViewPolicy, tmpS)
                End If
                If textstr = "GRDF" Then
                    ShowLangGrid(Me, GridViewFile, tmpS)
                End If
                ' Reading stops at the first blank line. At end of file ReadLine returns Nothing,
                ' and VB Trim turns that into "", so this check also ends the loop.
                tmp = oReader.ReadLine()
                If Trim(tmp).Length = 0 Then
                    Exit Do
                End If
            Loop
            oReader.Close()
        Finally
            If Not oReader Is Nothing Then
                CType(oReader, IDisposable).Dispose()
            End If
        End Try

    End Sub
    Private Sub CleckPermission()

        ' 0 selects OleDb, 1 SqlClient and 2 MySql. Any other value leaves whatever myConn and
        ' myCmd already hold.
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

        Dim mStrCmd = ""
        Dim tmpFormname = Me.Name
        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' OleDb binds "?" placeholders by position, so Personcode must be added before
            ' Formname. The other providers match parameters by the "@" names.
            mStrCmd = "Select * From Permission Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " "
            mStrCmd = mStrCmd & "And Formname=" & If(myDatabasetype = 0, "?", "@Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrCmd
                .Connection = myConn
                .Parameters.Clear()
                Dim pPersoncode As Object = .CreateParameter()
                pPersoncode.ParameterName = "@Personcode"
                pPersoncode.Value = myUserCode
                .Parameters.Add(pPersoncode)
                Dim pFormname As Object = .CreateParameter()
                pFormname.ParameterName = "@Formname"
                pFormname.Value = tmpFormname
                .Parameters.Add(pFormname)
                mySqldr = .ExecuteReader
            End With
            ' If no permission row matches, the flags keep their previous values and every toolbar
            ' button stays enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays available if either adding or editing is allowed, and is disabled
                ' only when both flags are "N".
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
            ' The localized error prefix comes from SetLanguage, which Load runs before this
            ' method.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' ClearText puts the form back into Add mode, using the caption saved at load as its base.
        Me.Text = SetMode(mFormtext, "Add")
        ' mChkLoop is held False for the whole reset and set back to True as the last step.
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = Now
        TxtTimes.Text = Timenow()
        TxtArsectorcode.Text = ""
        TxtArsectordes.Text = ""
        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmail.Text = ""
        ComboSaletype.SelectedIndex = 0
        TxtDateline.DateTime = Now
        TxtSendday.DateTime = Now
        ' mySetTax is a 1-based setting, so a value of "2" selects combo index 1.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        TxtTaxrate.Value = myTaxrate
        TxtTotalamount.Value = 0
        TxtReducepercent.Value = 0
        TxtTotalreduce.Value = 0
        TxtTotalall.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtComments.Text = ""
        TxtCondition1.Text = ""
        TxtCondition2.Text = ""
        TxtCondition3.Text = ""
        TxtSalecode.Text = ""
        TxtSalename.Text = ""
        TxtSaleteam.Text = ""
        ComboPresalestatus.SelectedIndex = 0
        ' Pay status defaults to the second item, while the other combos default to the first.
        ComboPaystatus.SelectedIndex = 1
        TxtRemain.Value = 0
        ComboPolicylevel.SelectedIndex = 0
        SetTemp()
        mChkrundoc = "N"
        ' The form returns to the first tab and focuses the document number, so entry restarts
        ' from the top.
        TabControl.SelectedTab = TabPage1
        TxtDocno.Focus()
        mChkLoop = True
    End Sub


End Class
