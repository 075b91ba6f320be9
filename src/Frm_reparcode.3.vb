' Loads this form's captions and message texts from a comma-separated language file, reads the
' signed-in user's permission row to turn off printing or designing, maps keys to form actions,
' and resets the report criteria controls. SetLanguage hands each file line to shared helpers by
' its first field, and stores MSG texts in form fields. ClearText later puts mBegin and mEnd on
' its labels, and CleckPermission puts mErrorMsg in front of database errors. CleckPermission
' builds its query with provider-neutral parameters through AddParameter, so one code path serves
' OleDb, SQL Server and MySQL.
Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Stimulsoft.Report

Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The file is read from the Language folder under the startup path and named after the form,
    ''' with an ".ns" extension. If it is missing, the method returns at once and every control
    ''' keeps its designer text.
    ''' </summary>
    Private Sub SetLanguage()
        Dim sPath As String, strReadline As String, sr As StreamReader
        Dim strArray() As String
        Dim strHead As String
        sPath = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(sPath) = False Then
            Exit Sub
        End If

        ' These lists are emptied only when a language file exists, so with no file they keep
        ' their current items.
        ComboArtype.Items.Clear()
        ComboMonth.Items.Clear()
        ComboMarrystatus.Items.Clear()
        ComboEducation.Items.Clear()
        ComboSex.Items.Clear()

        sr = File.OpenText(sPath)
        Try
            strReadline = sr.ReadLine
            Do Until strReadline Is Nothing
                ' Field 0 is a tag that picks a helper. For MSG lines field 1 picks the target
                ' variable, so a MSG line needs at least two comma-separated fields.
                strArray = Split(strReadline, ",")
                strHead = Trim(strArray(0))

                ' All six tags go to the same helper, which receives the tab control and tooltip
                ' so it can reach controls on tab pages as well as tooltips.
                If strHead = "LAB" Or strHead = "BTN" Or strHead = "CKB" Or strHead = "TOT" Or strHead = "GRB" Or strHead = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strArray)
                End If
                If strHead = "RBT" Then
                    ShowLangRadio(Me, TabControl, strArray)
                End If

                If strHead = "CMB" Then
                    ShowLangCombo(Me, TabControl, strArray)
                End If

                If strHead = "FRM" Then
                    ShowLangForm(Me, strArray)
                End If

                If strHead = "TST" Or strHead = "TSP" Then
                    ShowLangToolStrip(Me, strArray)
                End If

                ' Keys that match none of the branches below are ignored. For example, a line
                ' starting "MSG,BEG" sets mBegin, which ClearText then shows in LabelBegin.
                If strHead = "MSG" Then
                    If strArray(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(strArray(1), strArray)
                    End If
                    If strArray(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(strArray(1), strArray)
                    End If
                    If strArray(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(strArray(1), strArray)
                    End If
                    If strArray(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "BEG" Then
                        mBegin = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "END" Then
                        mEnd = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "ART" Then
                        mArtype = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "ARL" Then
                        mArlevel = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "PRO" Then
                        mProvince = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "ARG" Then
                        mArgroup = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "BUS" Then
                        mBusiness = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "DTA" Then
                        mDatatype = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "LIK" Then
                        mLike = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "UNL" Then
                        mUnlike = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "MON" Then
                        mMonth = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "SEX" Then
                        mSex = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "MAR" Then
                        mMarry = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "EDU" Then
                        mEducation = ShowLangMSG(strArray(1), strArray)
                    End If
                    If strArray(1) = "INC" Then
                        mIncome = ShowLangMSG(strArray(1), strArray)
                    End If


                    If strArray(1) = "NAT" Then
                        mNationnality = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "ORI" Then
                        mOrigin = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "REL" Then
                        mRelegation = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "OCC" Then
                        mOccupation = ShowLangMSG(strArray(1), strArray)
                    End If

                    If strArray(1) = "HOB" Then
                        mHobby = ShowLangMSG(strArray(1), strArray)
                    End If

                End If

                ' Reading stops at the first blank or whitespace-only line, and any lines after it
                ' are ignored. At end of file ReadLine returns Nothing, and Trim(Nothing) gives an
                ' empty string, so the loop also ends here.
                strReadline = sr.ReadLine
                If Trim(strReadline).Length = 0 Then
                    Exit Do
                End If
            Loop

            sr.Close()
        Finally
            ' The Finally block releases the file even when a helper throws partway through. Close
            ' above only runs on the normal path.
            If sr IsNot Nothing Then
                CType(sr, IDisposable).Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' myDatabasetype picks the provider: 0 is OleDb, 1 is SQL Server, 2 is MySQL. Any other value
    ''' leaves myConn and myCmd as they were.
    ''' </summary>
    Private Sub CleckPermission()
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

        Dim strSql, sFrmname As String
        Dim sCodeParam, sFormParam As String
        strSql = ""
        sFrmname = Me.Name

        ' OleDb binds "?" placeholders by position, so the two AddParameter calls must stay in
        ' Personcode, Formname order. The other providers match parameters by name.
        If myDatabasetype = 0 Then
            sCodeParam = "?"
            sFormParam = "?"
        Else
            sCodeParam = "@Personcode"
            sFormParam = "@Formname"
        End If

        Try
            With myConn
                ' An open connection is closed first because ADO.NET will not accept a new
                ' ConnectionString while it is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            strSql = "Select * From Permission Where Personcode=" & sCodeParam & " "
            strSql = strSql & "And Formname=" & sFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                AddParameter(myCmd, "@Personcode", myUserCode)
                AddParameter(myCmd, "@Formname", sFrmname)
                mySqldr = .ExecuteReader()
            End With

            ' Only the first matching row is used. If no row matches, the permission fields keep
            ' their earlier values and both toolbar buttons stay as they are.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The values are uppercased, so "n" and "N" both count as a denial. Any other
                ' value leaves the button as it is rather than enabling it.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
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
            ' mErrorMsg comes from the MSG,ERR line of the language file and comes before the
            ' exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Late binding lets one routine serve OleDb, SqlClient and MySQL commands. A Nothing value is
    ''' stored as an empty string.
    ''' </summary>
    Private Sub AddParameter(ByVal cmd As Object, ByVal sName As String, ByVal sValue As String)
        Dim prm As Object = cmd.CreateParameter()
        prm.ParameterName = sName
        prm.Value = If(sValue, "")
        cmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Enter and Down send Tab to move focus to the next control, and Up sends Shift+Tab to go
    ''' back. F4 clears, F5 prints, F6 opens the designer, F9 closes, and F12 changes the title
    ''' through SwitchMode.
    ''' </summary>
    Private Sub Frm_reparcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        Else
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If

            If e.KeyCode = Keys.F5 Then
                PrintData("P")
            End If

            If e.KeyCode = Keys.F6 Then
                PrintData("D")
            End If

            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If

            If e.KeyCode = Keys.F12 Then
                Me.Text = SwitchMode(Me.Text)
            End If

            ' Ctrl+L opens the language editor, passing this form's name through
            ' myFormParameterStrA. It does nothing when myVersion is "SS".
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim newfrm As New Frm_language
                    newfrm.Location = New Point(129, 101)
                    newfrm.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into Tab, so the Enter character is marked handled here and
    ''' goes no further.
    ''' </summary>
    Private Sub Frm_reparcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the criteria back to the code-range mode: RadioButton1 is checked, the begin and end
    ''' code boxes and their seek buttons are shown, and every alternative criteria control is
    ''' hidden. ShowCombo runs first so the combos are refilled before they are hidden.
    ''' </summary>
    Private Sub ClearText()
        TxtCodebegin.Focus()

        ShowCombo()
        RadioButton1.Checked = True
        LabelBegin.Visible = True
        LabelBegin.Text = mBegin
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = mEnd
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = True
        ComboArtype.Visible = False
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False

    End Sub

End Class
