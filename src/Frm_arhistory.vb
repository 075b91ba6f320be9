Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO

''' <summary>
''' Collects a person's history details (sex, marital status, children, education, income,
''' nationality, origin, relegation, occupation, hobby, ID card and visa numbers) and returns them
''' as one delimited string instead of writing them to the database. Load applies the language file,
''' then reads the user's Permission row, which can disable saving or close the form. ClearText
''' refills five lookup combos from their tables and resets the inputs. SaveData packs the inputs
''' into the shared myFormParameterStrA and closes the form. Every query rebuilds the shared myConn
''' and myCmd for the configured database type.
''' </summary>
Public Class Frm_arhistory
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed when CleckPermission finds no
    ''' matching Permission row or fails before reading one.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""

    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one with the matching MSG line of the
    ''' language file. mErrorMsg is used as a prefix in front of the exception message in every
    ''' error box.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_arhistory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up moves back with Shift+Tab, so
        ' the keyboard walks the inputs in tab order.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 is blocked while the Save button is disabled, so a user without add and edit
            ' rights cannot get round CleckPermission with the key.
            If ToolStripSave.Enabled Then SaveData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myModule.myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myform As New Frm_language
                myform.Location = New Drawing.Point(129, 101)
                myform.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_arhistory_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim c As Char = e.KeyChar
        ' Swallows the Enter character after KeyDown has already turned it into a Tab, so the key
        ' press is not also handled as typed input.
        If c = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Because it calls ShowCombo first, every F4 reloads the lookup lists from the database, not
    ''' just the typed values.
    ''' </summary>
    Public Sub ClearText()
        ShowCombo()
        TxtHistorylinkID.Value = 0
        ComboSex.SelectedIndex = 0
        ComboMarrystatus.SelectedIndex = 0
        TxtChildNo.Value = 0
        ComboEducation.SelectedIndex = 0
        TxtIncomepermonth.Value = 0
        TxtIDCardNo.Text = ""
        TxtVisaNo.Text = ""
        ComboSex.Focus()

    End Sub

    ''' <summary>
    ''' Selects the provider classes from myDatabasetype: 0 is OleDb, 1 is SqlClient, 2 is MySQL.
    ''' Any other value leaves the old myConn and myCmd in place.
    ''' </summary>
    Private Sub ShowCombo()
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
        Dim myCmdstr As String = ""
        Try
            With myConn
                ' The shared connection may still be open from an earlier call, and
                ' ConnectionString can only be set on a closed connection, so it is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '----------------------------------------------------
            myCmdstr = "Select * From Nationality  Order by Nationality "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ' Each list is cleared before loading, so repeated ClearText calls do not duplicate
            ' items. The text is blanked afterwards, so no value is preselected.
            ComboNationality.Items.Clear()
            Do While mySqldr.Read
                ComboNationality.Items.Add(mySqldr.Item("Nationality"))
            Loop
            ComboNationality.Text = ""
            ' The reader must be closed before the next ExecuteReader on the same connection,
            ' because only one open reader is allowed per connection.
            mySqldr.Close()
            '----------------------------------------------------
            myCmdstr = "Select * From Origin  Order by Origin "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ComboOrigin.Items.Clear()
            Do While mySqldr.Read
                ComboOrigin.Items.Add(mySqldr.Item("Origin"))
            Loop
            ComboOrigin.Text = ""
            mySqldr.Close()
            '----------------------------------------------------
            myCmdstr = "Select * From  Relegation  Order by Relegation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ComboRelegation.Items.Clear()
            Do While mySqldr.Read
                ComboRelegation.Items.Add(mySqldr.Item("Relegation"))
            Loop
            ComboRelegation.Text = ""
            mySqldr.Close()
            '----------------------------------------------------
            myCmdstr = "Select * From  Occupation  Order by Occupation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ComboOccupation.Items.Clear()
            Do While mySqldr.Read
                ComboOccupation.Items.Add(mySqldr.Item("Occupation"))
            Loop
            ComboOccupation.Text = ""
            mySqldr.Close()
            '----------------------------------------------------
            myCmdstr = "Select * From  Hobby  Order by Hobby"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ComboHobby.Items.Clear()
            Do While mySqldr.Read
                ComboHobby.Items.Add(mySqldr.Item("Hobby"))
            Loop
            mySqldr.Close()
            ComboHobby.Text = ""
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        Try
            ' Answering No returns before myFormParameterStrA is set, so it stays as Load left it,
            ' usually empty.
            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            ' Empty combo texts give empty fields, so every one of the 13 positions is always
            ' present.
            Dim NationalityText As String = ""
            If ComboNationality.Text.Length > 0 Then
                NationalityText = ComboNationality.Text
            End If
            Dim OriginText As String = ""
            If ComboOrigin.Text.Length > 0 Then
                OriginText = ComboOrigin.Text
            End If
            Dim RelegationText As String = ""
            If ComboRelegation.Text.Length > 0 Then
                RelegationText = ComboRelegation.Text
            End If
            Dim OccupationText As String = ""
            If ComboOccupation.Text.Length > 0 Then
                OccupationText = ComboOccupation.Text
            End If

            Dim HobbyText As String = ""
            If ComboHobby.Text.Length > 0 Then
                HobbyText = ComboHobby.Text
            End If

            ' Fields are joined by a line feed, which cannot be typed in these boxes (Enter moves to
            ' the next box), so a comma typed in a text field stays in that field.
            myFormParameterStrA = TxtHistorylinkID.Value & vbLf & "" & Mid(ComboSex.Text, 1, 1) & vbLf & _
                                  "" & Mid(ComboMarrystatus.Text, 1, 1) & vbLf & _
                                  "" & TxtChildNo.Value & vbLf & _
                                  "" & Mid(ComboEducation.Text, 1, 1) & vbLf & _
                                  "" & TxtIncomepermonth.Value & vbLf & _
                                  "" & NationalityText & vbLf & _
                                  "" & OriginText & vbLf & _
                                  "" & RelegationText & vbLf & _
                                  "" & OccupationText & vbLf & _
                                  "" & TxtIDCardNo.Text & vbLf & _
                                  "" & TxtVisaNo.Text & vbLf & HobbyText


            ' The form has no other output, so the packed string in myFormParameterStrA is the
            ' only result seen after it closes.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The Finally block closes the shared connection even though this routine never opens
            ' it.
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_arhistory_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The language file is applied before CleckPermission, so any error box raised there
        ' already uses the translated mErrorMsg.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ' Cleared so that closing without saving leaves an empty result rather than a value left
        ' over from another form.
        myFormParameterStrA = ""
        ' Default selections are set only for a new record (ID 0). SetLanguage may have rebuilt
        ' these combos, so this runs after it.
        If TxtHistorylinkID.Value = 0 Then
            ComboSex.SelectedIndex = 0
            ComboMarrystatus.SelectedIndex = 0
            ComboEducation.SelectedIndex = 0
        End If
    End Sub
    Private Sub SetLanguage()
        ' Reads Language\<form name>.ns next to the executable. If the file is missing, the
        ' designer's combo items and default messages stay unchanged.
        Dim filePath = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(filePath) Then Exit Sub
        ComboSex.Items.Clear()
        ComboMarrystatus.Items.Clear()
        ComboEducation.Items.Clear()
        Using objReader = File.OpenText(filePath)
            Dim line = objReader.ReadLine
            Do While Not line Is Nothing
                ' Each line is comma separated, and its first field is a tag that picks the
                ' handler. For example, "MSG,ADD,..." replaces mAddMsg through ShowLangMSG.
                Dim mySplit = Split(line, ",")
                Dim myData = Trim(mySplit(0))
                If myData = "LAB" Or myData = "BTN" Or myData = "CKB" Or myData = "TOT" Or myData = "GRB" Or myData = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mySplit)
                End If
                If myData = "RBT" Then
                    ShowLangRadio(Me, TabControl, mySplit)
                End If
                If myData = "CMB" Then
                    ShowLangCombo(Me, TabControl, mySplit)
                End If
                If myData = "FRM" Then
                    ShowLangForm(Me, mySplit)
                End If
                If myData = "TST" Or myData = "TSP" Then
                    ShowLangToolStrip(Me, mySplit)
                End If
                If myData = "MSG" Then
                    If mySplit(1) = "ADD" Then mAddMsg = ShowLangMSG(mySplit(1), mySplit)
                    If mySplit(1) = "EDT" Then mEditMsg = ShowLangMSG(mySplit(1), mySplit)
                    If mySplit(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mySplit(1), mySplit)
                    If mySplit(1) = "WAN" Then mWarningMsg = ShowLangMSG(mySplit(1), mySplit)
                    If mySplit(1) = "DUP" Then mDupMsg = ShowLangMSG(mySplit(1), mySplit)
                    If mySplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mySplit(1), mySplit)
                    If mySplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(mySplit(1), mySplit)
                End If
                line = objReader.ReadLine
                ' At end of file ReadLine returns Nothing and VB's Trim turns it into "", so
                ' either the end of the file or the first blank line stops the loop.
                If Trim(line).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using

    End Sub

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
        Dim myCmdstr As String = ""
        Dim myFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '----------------------------------------------------
            Dim personMark As String = "@Personcode"
            Dim formMark As String = "@Formname"
            If myDatabasetype = 0 Then
                personMark = "?"
                formMark = "?"
            End If
            myCmdstr = "Select * From Permission Where Personcode=" & personMark & " "
            myCmdstr = myCmdstr & "And Formname=" & formMark
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                .Parameters.Clear()
                Dim personParam As Object = .CreateParameter()
                personParam.ParameterName = "@Personcode"
                personParam.Value = myUserCode
                .Parameters.Add(personParam)
                Dim formParam As Object = .CreateParameter()
                formParam.ParameterName = "@Formname"
                formParam.Value = myFormname
                .Parameters.Add(formParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. The values are upper-cased, so a stored "n"
            ' counts as "N".
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both adding and editing are denied; either right
                ' alone keeps it on.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                    ' The Close is posted with BeginInvoke so it runs after Load has finished,
                    ' rather than closing the form during its own Load handler.
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
