Imports System.IO
Public Class Frm_company
    ''' <summary>
    ''' Permission flags default to "Y"; CleckPermission overwrites them only when a Permission row
    ''' exists for the current user and this form, so without a row the user may open and save.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default error and confirm texts; SetLanguage replaces them from the MSG lines of the
    ''' language file, so they must be set before any message box can appear.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private Sub Frm_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters: the language file is prepared and applied first, the caption is captured
        ' after the FRM line has translated it, permissions are checked next, and the stored
        ' company row is loaded last.
        myModule.CreateLanguageFileNoGrid(Me, Me.TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ShowCompany()
    End Sub
    Private Sub SetLanguage()
        ' The language file is looked up by form name under the Language folder beside the
        ' executable; if it is missing the designer texts and combo items stay as they are.
        Dim sFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(sFile) Then
            Exit Sub
        End If

        ' The combo lists are emptied only when a language file exists, so their items come from
        ' that file's CMB lines rather than the designer.
        ComboRunningdigit.Items.Clear()
        ComboRunningdoc.Items.Clear()
        ComboSettax.Items.Clear()
        ComboShowtoday.Items.Clear()
        ComboClearText.Items.Clear()
        ComboSeekauto.Items.Clear()
        ComboFormcolor.Items.Clear()
        Using objReader As StreamReader = File.OpenText(sFile)
            Dim sInput As String = objReader.ReadLine
            Dim sPart() As String, sLang As String

            ' Each line is comma separated; the first field is a tag that chooses which myModule
            ' helper handles the rest of the fields.
            Do While Not sInput Is Nothing
                sPart = Split(sInput, ",")
                sLang = Trim(sPart(0))
                If sLang = "LAB" Or sLang = "BTN" Or sLang = "CHB" Or sLang = "TOT" Or sLang = "GRB" Or sLang = "TAB" Then
                    Call myModule.ShowLangText(Me, TabControl, ToolTip, sPart)
                End If

                If sLang = "RBT" Then
                    Call myModule.ShowLangRadio(Me, TabControl, sPart)
                End If

                If sLang = "CMB" Then
                    Call myModule.ShowLangCombo(Me, TabControl, sPart)
                End If

                If sLang = "FRM" Then
                    Call myModule.ShowLangForm(Me, sPart)
                End If

                If sLang = "TST" Or sLang = "TSP" Then
                    Call myModule.ShowLangToolStrip(Me, sPart)
                End If

                ' For MSG lines the second field picks which message to replace, ADD for the save
                ' prompt and ERR for the error prefix; other keys are ignored.
                If sLang = "MSG" Then
                    If sPart(1) = "ADD" Then
                        mAddMsg = myModule.ShowLangMSG(sPart(1), sPart)
                    End If
                    If sPart(1) = "ERR" Then
                        mErrorMsg = myModule.ShowLangMSG(sPart(1), sPart)
                    End If
                End If
                sInput = objReader.ReadLine
                ' Trim of Nothing gives an empty string, so both end of file and the first blank
                ' line stop the loop; lines after a blank line are never read.
                If Trim(sInput).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub Frm_company_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus to the next control and Up moves back, by sending Tab or
        ' Shift+Tab to the form.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        End If
        ' F2 saves through the same AddData path as the toolbar button, so it is still blocked
        ' when mCanadd is "N".
        If e.KeyCode = Keys.F2 Then
            AddData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Ctrl+L opens the language editor for this form, passing the form name through
        ' myFormParameterStrA, except when myVersion is "SS".
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim Frm As New Frm_language
                Frm.Location = New Point(129, 101)
                Frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character handled keeps it from reaching the focused control after
        ' KeyDown has already turned it into a Tab.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds value as a parameter of the command and returns the placeholder to splice into the SQL
    ''' text, so callers must add parameters in the same order they appear in the statement.
    ''' </summary>
    Private Function AddParameter(ByVal cmd As Object, ByVal value As Object) As String
        Dim dbCmd As IDbCommand = CType(cmd, IDbCommand)
        Dim param As IDbDataParameter = dbCmd.CreateParameter()
        ' Names follow the current parameter count: on a fresh command the first call gives "@p0",
        ' the next "@p1", and so on.
        param.ParameterName = "@p" & dbCmd.Parameters.Count
        param.Value = value
        dbCmd.Parameters.Add(param)
        ' For database type 0 (OleDb) placeholders are positional, so "?" is returned and only the
        ' order of Add calls ties values to columns.
        If myDatabasetype = 0 Then Return "?"
        Return param.ParameterName
    End Function

    Private Sub CleckPermission()

        ' A new connection and command of the provider chosen by myDatabasetype are created each
        ' time, so the command starts with no parameters left from an earlier query.
        Select Case myDatabasetype
            Case 0
                myModule.myConn = New System.Data.OleDb.OleDbConnection
                myModule.myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myModule.myConn = New System.Data.SqlClient.SqlConnection
                myModule.myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim strSQL As String = ""
        Dim mForm As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The user code is concatenated with an empty string so a Nothing user code becomes ""
            ' and still yields a parameter value.
            strSQL = "Select * From Permission Where Personcode=" & AddParameter(myCmd, myUserCode & "") & " "
            strSQL = strSQL & "And Formname=" & AddParameter(myCmd, mForm)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used; with no row Read returns False, HasRows is
            ' False and both flags keep their "Y" defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so a stored "n" also counts as a denial.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                ' Disabling the button is not the only guard: AddData checks mCanadd again for the
                ' F2 path.
                If mCanadd = "N" Then
                    ToolStripAdd.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        AddData()
    End Sub

    Private Sub AddData()
        ' Stops silently when saving is not permitted, before any prompt or database work.
        If mCanadd = "N" Then
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myModule.myConn = New System.Data.OleDb.OleDbConnection
                myModule.myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myModule.myConn = New System.Data.SqlClient.SqlConnection
                myModule.myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The update runs inside a ReadCommitted transaction so a failure anywhere before
            ' Commit can be rolled back.
            myModule.myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The Update has no Where clause, so every row in Company receives these values.
            strSQL = "Update Company Set "
            strSQL = strSQL & "Companyname=" & AddParameter(myCmd, TxtCompanyname.Text) & ","
            strSQL = strSQL & "CompanySname=" & AddParameter(myCmd, TxtCompanySname.Text) & ","
            strSQL = strSQL & "Companyaddr1=" & AddParameter(myCmd, TxtCompanyaddr1.Text) & ","
            strSQL = strSQL & "Companyaddr2=" & AddParameter(myCmd, TxtCompanyaddr2.Text) & ","
            strSQL = strSQL & "Companytel=" & AddParameter(myCmd, TxtCompanytel.Text) & ","
            strSQL = strSQL & "Companyfax=" & AddParameter(myCmd, TxtCompanyfax.Text) & ","
            strSQL = strSQL & "Companymail=" & AddParameter(myCmd, TxtCompanymail.Text) & ","
            strSQL = strSQL & "Companyweb=" & AddParameter(myCmd, TxtCompanyweb.Text) & ","
            strSQL = strSQL & "Companytax=" & AddParameter(myCmd, TxtCompanytax.Text) & ","
            strSQL = strSQL & "Companyreg=" & AddParameter(myCmd, TxtCompanyreg.Text) & ","
            ' Each combo contributes only the first character of its text, for example a text
            ' starting with "Y" stores "Y".
            strSQL = strSQL & "Settax=" & AddParameter(myCmd, Mid(ComboSettax.Text, 1, 1)) & ","
            ' The tax rate and, below, the log-clear value are written as literal numbers in the
            ' SQL text rather than as parameters.
            strSQL = strSQL & "Taxrate=" & TxtTaxrate.Value & ","
            strSQL = strSQL & "Runningdoc=" & AddParameter(myCmd, Mid(ComboRunningdoc.Text, 1, 1)) & ","
            ' The running digit is the first character converted with CDec and quoted as a
            ' literal; an empty or non-numeric first character makes CDec throw, which lands in
            ' the Catch and rolls back.
            strSQL = strSQL & "Runningdigit='" & CDec(Mid(ComboRunningdigit.Text, 1, 1)) & "',"
            strSQL = strSQL & "ClearText=" & AddParameter(myCmd, Mid(ComboClearText.Text, 1, 1)) & ","
            strSQL = strSQL & "Formcolor =" & AddParameter(myCmd, Mid(ComboFormcolor.Text, 1, 1)) & ", "
            strSQL = strSQL & "Seekauto =" & AddParameter(myCmd, Mid(ComboSeekauto.Text, 1, 1)) & ", "
            strSQL = strSQL & "Logclear =" & TxtLogclear.Value & ","
            strSQL = strSQL & "Showtoday =" & AddParameter(myCmd, Mid(ComboShowtoday.Text, 1, 1)) & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Only after Commit are the shared values refreshed and the form closed, so a failed
            ' save leaves the form open with the user's edits.
            myTr.Commit()
            SetCompany()

            myConn.Close()
            Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Errors from Rollback are swallowed so the Finally block still runs and closes the
            ' connection.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the settings on the screen into the shared values the other screens read.
    ''' </summary>
    Private Sub SetCompany()
        myModule.myCompanyName = TxtCompanyname.Text
        myModule.myCompanySName = TxtCompanySname.Text
        myModule.myCompanyAddr1 = TxtCompanyaddr1.Text
        myModule.myCompanyAddr2 = TxtCompanyaddr2.Text
        myModule.myCompanyTel = TxtCompanytel.Text
        myModule.myCompanyFax = TxtCompanyfax.Text
        myModule.myCompanyTax = TxtCompanytax.Text
        myModule.myCompanyReg = TxtCompanyreg.Text
        myModule.myCompanyMail = TxtCompanymail.Text
        myModule.myCompanyWeb = TxtCompanyweb.Text

        ' Combo codes are stored as their first character; the log-clear value is converted to
        ' Integer with CInt.
        myModule.mySetTax = Mid(ComboSettax.Text, 1, 1)
        myModule.myTaxrate = TxtTaxrate.Value
        myModule.myRunDoc = Mid(ComboRunningdoc.Text, 1, 1)
        myModule.myRunDigit = Mid(ComboRunningdigit.Text, 1, 1)
        myModule.myClearText = Mid(ComboClearText.Text, 1, 1)
        myModule.myFormcolor = Mid(ComboFormcolor.Text, 1, 1)
        myModule.mySeekauto = Mid(ComboSeekauto.Text, 1, 1)
        myModule.myLogclear = CInt(TxtLogclear.Value)
        myModule.myShowtoday = Mid(ComboShowtoday.Text, 1, 1)

        ' Form colour codes "1", "2" and "3" select the Black, Silver and Blue schemes of the main
        ' ribbon; any other code leaves its scheme unchanged.
        If myModule.myFormcolor = "1" Then
            Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
        End If
        If myModule.myFormcolor = "2" Then
            Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
        End If
        If myModule.myFormcolor = "3" Then
            Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
        End If
    End Sub

    ''' <summary>
    ''' The start reads the saved settings through this screen, unshown, once it is connected. With
    ''' no Company row the start's defaults stay.
    ''' </summary>
    Public Sub ReadCompany()
        ShowCompany()
        ' SetCompany is skipped when the running-digit combo is empty after loading, so the shared
        ' values are only overwritten when it holds text.
        If ComboRunningdigit.Text.Length > 0 Then SetCompany()
    End Sub

    ''' <summary>
    ''' Loads the first Company row into the controls; with no row every control keeps its current
    ''' value, and any error is shown and the connection closed.
    ''' </summary>
    Private Sub ShowCompany()
        Select Case myDatabasetype
            Case 0
                myModule.myConn = New System.Data.OleDb.OleDbConnection
                myModule.myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myModule.myConn = New System.Data.SqlClient.SqlConnection
                myModule.myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Company "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first row is read, matching the save, which writes the same values to all
            ' rows.
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                TxtCompanyname.Text = mySqldr.Item("Companyname")
                TxtCompanySname.Text = mySqldr.Item("CompanySname")
                TxtCompanyaddr1.Text = mySqldr.Item("Companyaddr1")
                TxtCompanyaddr2.Text = mySqldr.Item("Companyaddr2")
                TxtCompanytel.Text = mySqldr.Item("Companytel")
                TxtCompanyfax.Text = mySqldr.Item("Companyfax")
                TxtCompanymail.Text = mySqldr.Item("Companymail")
                TxtCompanyweb.Text = mySqldr.Item("Companyweb")
                TxtCompanytax.Text = mySqldr.Item("Companytax")
                TxtCompanyreg.Text = mySqldr.Item("Companyreg")

                ' Settax is stored as a number starting at 1, so a stored 2 selects index 1, the
                ' second item.
                ComboSettax.SelectedIndex = CInt(mySqldr.Item("Settax")) - 1
                TxtTaxrate.Value = mySqldr.Item("Taxrate")
                ComboRunningdoc.Text = mySqldr.Item("Runningdoc")
                ComboRunningdigit.Text = mySqldr.Item("Runningdigit")
                ComboClearText.Text = mySqldr.Item("ClearText")

                ' Form colour "1" to "3" maps to combo index 0 to 2; other values leave the
                ' selection unchanged.
                If mySqldr.Item("Formcolor") = "1" Then ComboFormcolor.SelectedIndex = 0
                If mySqldr.Item("Formcolor") = "2" Then ComboFormcolor.SelectedIndex = 1
                If mySqldr.Item("Formcolor") = "3" Then ComboFormcolor.SelectedIndex = 2

                ' Seekauto "Y" selects the first item and "N" the second, the reverse of neither
                ' leaving it unchanged.
                If mySqldr.Item("Seekauto") = "Y" Then ComboSeekauto.SelectedIndex = 0
                If mySqldr.Item("Seekauto") = "N" Then ComboSeekauto.SelectedIndex = 1

                TxtLogclear.Value = (mySqldr.Item("Logclear"))
                ComboShowtoday.Text = mySqldr.Item("Showtoday")

            End If
            ' The reader is closed before the connection so the shared reader is not left open for
            ' the next query.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closing here saves nothing; only AddData writes to the database.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
