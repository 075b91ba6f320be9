' The code below belongs to the service card form and covers its keyboard shortcuts, its startup
' sequence, loading translated text, reading the user's permissions and resetting the entry
' fields. On load it builds the language file, applies text from a comma-separated .ns file, saves
' the resulting caption in mFormtext, reads the Permission row for the current user and form, and
' clears the fields into Add mode. The message strings mAddMsg, mErrorMsg and the others are
' filled by SetLanguage and used later, so SetLanguage must run before anything that shows a
' message. Database work goes through the shared myConn, myCmd and mySqldr objects, which are
' rebuilt for the configured provider each time CleckPermission runs.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic


Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down both move focus forward by sending a Tab keystroke, and Up sends Shift+Tab to
    ''' move back. SendWait blocks until the keystroke has been processed.
    ''' </summary>
    Private Sub Frm_servicecard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

            '------------- Add F2 For Save Data ------------------

        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()

            '------------- Add F3 For Delete Data ------------------

        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()

            '------------- Add F4 For Clear Text ------------------

        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()

            '------------- Add F5 For Print Data ------------------

        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")

            '------------- Add F6 For Design Print -----------------

        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")

            '------------- Add F9 For Close -------------

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

            '------------- Add F12 For Change Mode --------------------

        ElseIf e.KeyCode = Keys.F12 Then
            ' SwitchMode receives the current caption and returns the new one, so the mode is
            ' carried only in the form's title text.
            Me.Text = SwitchMode(Me.Text)

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' The form's name is handed to Frm_language through the shared myFormParameterStrA
                ' rather than as a constructor argument.
                myFormParameterStrA = Me.Name
                Dim frm = New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_servicecard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter was already turned into a Tab in KeyDown, so marking the character as handled
        ' stops the focused control from processing it a second time.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_servicecard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is created first so that SetLanguage has a file to read. mFormtext is
        ' captured only after SetLanguage, because an FRM line may change the caption. ClearText
        ' rebuilds the title from mFormtext.
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
        mIDs = 0
    End Sub

    Sub SetLanguage()
        ' For this form the path resolves to Language\Frm_servicecard.ns under the startup folder.
        ' If that file is missing, the method returns before the province list is touched.
        Dim sFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If Not IO.File.Exists(sFile) Then
            Exit Sub
        End If

        ComboArprovince.Items.Clear()

        Using sr As System.IO.StreamReader = System.IO.File.OpenText(sFile)
            Dim s As String = sr.ReadLine
            Do Until s Is Nothing
                Dim buf() As String
                Dim KeyCheck As String
                ' Each line is split on commas, and the first field selects the handler. MSG lines
                ' need at least a second field, because buf(1) is read without a length check.
                buf = Split(s, ",")
                KeyCheck = Trim(buf(0))


                If KeyCheck = "LAB" Or KeyCheck = "BTN" Or KeyCheck = "CKB" Or KeyCheck = "TOT" Or KeyCheck = "GRB" Or KeyCheck = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, buf)
                End If

                If KeyCheck = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, buf)
                End If

                If KeyCheck = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, buf)
                End If

                If KeyCheck = "FRM" Then
                    Call ShowLangForm(Me, buf)
                End If

                If KeyCheck = "TST" Or KeyCheck = "TSP" Then
                    Call ShowLangToolStrip(Me, buf)
                End If

                If KeyCheck = "MSG" Then
                    ' The sub-code in the second field picks which message variable is set.
                    ' Unknown sub-codes are ignored, and if a sub-code appears twice, the later
                    ' line wins.
                    If buf(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(buf(1), buf)
                    End If
                    If buf(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(buf(1), buf)
                    End If
                    If buf(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(buf(1), buf)
                    End If
                    If buf(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(buf(1), buf)
                    End If
                    If buf(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(buf(1), buf)
                    End If
                    If buf(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(buf(1), buf)
                    End If
                    If buf(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NSM" Then
                        mNotStatusMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NRM" Then
                        mNotRemoteMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NPA" Then
                        mNotPolicyaddMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NPE" Then
                        mNotPolicyeditMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NPD" Then
                        mNotPolicydelMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NPP" Then
                        mNotPolicyprintMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NOP" Then
                        mNotOpenMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NNM" Then
                        mNotnameMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NNP" Then
                        mNotnamepresentMsg = ShowLangMSG(buf(1), buf)
                    End If

                    If buf(1) = "NCM" Then
                        mNotcontactMsg = ShowLangMSG(buf(1), buf)
                    End If
                    If buf(1) = "NDNO" Then
                        mNotDocnoMsg = ShowLangMSG(buf(1), buf)
                    End If
                End If

                If KeyCheck = "GRD" Then
                    Call ShowLangGrid(Me, GridViewDetail, buf)
                End If

                s = sr.ReadLine
                ' At end of file ReadLine returns Nothing, and VB's Trim turns that into an empty
                ' string, so the loop ends there. A blank line also ends the loop, which means any
                ' lines after the first blank one are never applied.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL. Any other value leaves myConn
        ' and myCmd as they were before this call.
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
        Dim mySql As String = ""
        Dim myForms As String = Me.Name

        Try
            With myConn
                ' The connection is closed first because its ConnectionString cannot be changed
                ' while it is open.
                If myConn.State = ConnectionState.Open Then myConn.Close()
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With
            mySql = "Select * From Permission Where Personcode=@Personcode "
            mySql = mySql & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                ' Parameters are made through CreateParameter and handled as Object, so the same
                ' code works for all three providers. OleDb matches parameters by position, so
                ' they must be added in the same order as their placeholders appear in the SQL.
                Dim pCode As Object = .CreateParameter()
                pCode.ParameterName = "@Personcode"
                pCode.Value = myUserCode
                .Parameters.Add(pCode)
                Dim pForm As Object = .CreateParameter()
                pForm.ParameterName = "@Formname"
                pForm.Value = myForms
                .Parameters.Add(pForm)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If there is no row, the mCan flags and the
            ' toolbar buttons keep their previous state.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' The flags are upper-cased, so a stored "n" also counts. Save is disabled only
                ' when both add and edit are "N"; for example, Canadd "N" with Canedit "Y" leaves
                ' Save enabled. Empty or other values never disable a button.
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
            ' mErrorMsg comes from the language file and is put in front of the exception text. It
            ' is empty if no ERR line was loaded.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' The caption is always rebuilt from the stored base caption in mFormtext, so the mode
        ' left by an earlier F12 switch is discarded.
        Text = SetMode(mFormtext, "Add")
        ' mChkLoop stays False while the fields are being reset. It goes back to True only as the
        ' final step, after SetTemp and the tab change.
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        TxtRefdoc.Text = ""
        TxtDaybegincontract.DateTime = Date.Now
        TxtDayendcontract.DateTime = Date.Now

        TxtPart1.Text = ""
        TxtPart2.Text = ""
        TxtPart3.Text = ""
        TxtPart4.Text = ""
        TxtPart5.Text = ""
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
        TxtPersoncodecontract.Text = ""
        TxtPersonnamecontract.Text = ""
        TxtComments.Text = ""
        ' Focus returns to the document number field, and the first tab is selected, so entry
        ' restarts at the top of the card.
        TxtDocno.Focus()
        Call SetTemp()
        TabControl.SelectedTab = TabPage1
        mIDs = 0
        mChkLoop = True
    End Sub

End Class
