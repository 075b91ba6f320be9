' Prints or designs a customer list filtered by one criterion that the user chooses with a radio
' button. ShowCombo fills the lookup combo boxes from their own tables. The two seek buttons open
' a modal lookup dialog and copy the value it leaves in myFormParameterStrA into the code boxes.
' PrintData builds a parameterised query from the checked criterion, calling FilterText once per
' candidate criterion on a fresh myCmd. It fills a DataSet and hands it to a Stimulsoft report.
' Both database methods build their connection objects from myDatabasetype and open them with
' myStrConn.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    Private Sub ShowCombo()
        ' Picks the provider's connection and command classes. These fields are shared with
        ' PrintData, so each method builds its own before using them.
        Select Case myDatabasetype
            Case ADatabasetype.Type_Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case ADatabasetype.Type_SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case ADatabasetype.Type_Mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySqlstr As String = ""

        Try
            ' A connection left open by an earlier call is closed so that its ConnectionString can
            ' be reassigned.
            If myConn.State = ConnectionState.Open Then myConn.Close()

            With myConn
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Six lookups run in turn on one connection. Each reader is closed before the next
            ' ExecuteReader, because a connection without multiple active result sets accepts no
            ' new command while a reader is open.
            mySqlstr = "Select * From Province Order by  Province"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read() = True
                    ComboArprovince.Items.Add(mySqldr("Province"))
                Loop
            End If
            ' The text is blanked so that no criterion is preselected; an empty combo later gives
            ' no filter in FilterText.
            ComboArprovince.Text = ""
            mySqldr.Close()

            mySqlstr = "Select * From Nationality  Order by Nationality "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboNationality.Items.Clear()
            Do While mySqldr.Read() = True
                ComboNationality.Items.Add(mySqldr("Nationality"))
            Loop
            ComboNationality.Text = ""
            mySqldr.Close()

            mySqlstr = "Select * From Origin  Order by Origin "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboOrigin.Items.Clear()
            Do While mySqldr.Read() = True
                ComboOrigin.Items.Add(mySqldr("Origin"))
            Loop
            ComboOrigin.Text = ""
            mySqldr.Close()


            mySqlstr = "Select * From  Relegation  Order by Relegation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboRelegation.Items.Clear()
            Do While mySqldr.Read() = True
                ComboRelegation.Items.Add(mySqldr("Relegation"))
            Loop
            ComboRelegation.Text = ""
            mySqldr.Close()


            mySqlstr = "Select * From  Occupation  Order by Occupation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboOccupation.Items.Clear()
            Do While mySqldr.Read() = True
                ComboOccupation.Items.Add(mySqldr("Occupation"))
            Loop
            ComboOccupation.Text = ""
            mySqldr.Close()

            mySqlstr = "Select * From  Hobby  Order by Hobby"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboHobby.Items.Clear()
            Do While mySqldr.Read() = True
                ComboHobby.Items.Add(mySqldr("Hobby"))
            Loop
            ComboHobby.Text = ""

            ' Closing the connection also ends the last Hobby reader, which is not closed on its
            ' own.
            myConn.Close()
        Catch ex As Exception
            ' Any failure in any lookup skips the remaining combos, shows the message and closes
            ' the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each checked criterion that takes a code opens its own lookup dialog. The dialog is disposed
    ''' before myFormParameterStrA is read, so the value must already be stored in that shared
    ''' field. An empty result leaves TxtCodebegin unchanged.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked Then
            Dim Frm_seekarcode As New Frm_seekarcode
            Frm_seekarcode.Location = New Point(129, 101)
            Frm_seekarcode.ShowDialog(Me)
            Frm_seekarcode.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
        If RadioButton3.Checked Then
            Dim Frm_seekarlevelcode As New Frm_seekarlevelcode
            Frm_seekarlevelcode.Location = New Point(129, 101)
            Frm_seekarlevelcode.ShowDialog(Me)
            Frm_seekarlevelcode.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
        If RadioButton5.Checked Then
            Dim Frm_seekargroup As New Frm_seekargroup
            Frm_seekargroup.Location = New Point(129, 101)
            Frm_seekargroup.ShowDialog(Me)
            Frm_seekargroup.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton6.Checked Then
            Dim Frm_seekbusinesscode As New Frm_seekbusinesscode
            Frm_seekbusinesscode.Location = New Point(129, 101)
            Frm_seekbusinesscode.ShowDialog(Me)
            Frm_seekbusinesscode.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton7.Checked Then
            Dim Frm_seekarsectorcode As New Frm_seekarsectorcode
            Frm_seekarsectorcode.Location = New Point(129, 101)
            Frm_seekarsectorcode.ShowDialog(Me)
            Frm_seekarsectorcode.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton8.Checked Then
            Dim Frm_seeklikecode As New Frm_seeklikecode
            Frm_seeklikecode.Location = New Point(129, 101)
            Frm_seeklikecode.ShowDialog(Me)
            Frm_seeklikecode.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton9.Checked Then
            Dim Frm_seekunlikecode As New Frm_seekunlikecode
            Frm_seekunlikecode.Location = New Point(129, 101)
            Frm_seekunlikecode.ShowDialog(Me)
            Frm_seekunlikecode.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only the code-range criterion (RadioButton1) has an end value, so only its lookup is offered
    ''' here.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton1.Checked Then
            Dim Frm_seekarcode As New Frm_seekarcode
            Frm_seekarcode.Location = New Point(129, 101)
            Frm_seekarcode.ShowDialog(Me)
            Frm_seekarcode.Dispose()

            If myFormParameterStrA.Length > 0 Then
                TxtCodeend.Text = myFormParameterStrA
            End If
            TxtCodeend.Focus()
        End If

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    ''' <summary>
    ''' Prints ("P") or designs the customer list for the checked criterion. Every criterion lists
    ''' Arcode rows as table "Arcode" in one layout, Rep_arcodelist.mrt; the criterion and its value
    ''' go to the report variable ShowCondition. An empty value leaves that criterion out, so the
    ''' whole list prints.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" needs print rights and any other value needs design rights; a flag of "N" ends the
        ' call silently.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' The literals 0, 1 and 2 select the same three providers as ShowCombo. The code treats 0
        ' as OleDb, which is why FilterText writes "?" in that case.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                ' A new command is created on every call, so parameters bound by an earlier print
                ' never carry over. It must exist before FilterText, which binds values onto
                ' myCmd.
                myCmd = New OleDb.OleDbCommand
                myAdapter = New OleDb.OleDbDataAdapter
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myAdapter = New SqlClient.SqlDataAdapter
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
        End Select
        Dim report As New Stimulsoft.Report.StiReport()
        ' "Where 1=1" lets every criterion be appended as " And ...", whether or not any comes
        ' before it.
        Dim mSQL As String = "Select * From Arcode Where 1=1"
        Dim mValue As String = ""
        Dim mShowcondition As String
        If RadioButton1.Checked = True Then
            ' On OleDb the parameters are positional, so the start value must be bound before
            ' @Codeend. Example on SQL Server with A001 to A100: "... Where 1=1 And Arcode >=
            ' @Arcode And Arcode <= @Codeend". On Access both become "?" in that same order.
            mSQL &= FilterText("Arcode", TxtCodebegin.Text, ">=")
            If Trim(TxtCodeend.Text).Length > 0 Then
                AddParameter(myCmd, "@Codeend", TxtCodeend.Text)
                mSQL &= " And Arcode <= " & If(myDatabasetype = 0, "?", "@Codeend")
            End If
        End If
        ' The table stores a one-character code, so only the first character of the combo text is
        ' matched. The full text is kept in mValue for the report heading.
        If RadioButton2.Checked = True Then mSQL &= FilterText("Artype", Mid(ComboArtype.Text, 1, 1)) : mValue = ComboArtype.Text
        If RadioButton3.Checked = True Then mSQL &= FilterText("Arlevelcode", TxtCodebegin.Text) : mValue = TxtCodebegin.Text
        If RadioButton4.Checked = True Then mSQL &= FilterText("Arprovince", ComboArprovince.Text) : mValue = ComboArprovince.Text
        If RadioButton5.Checked = True Then mSQL &= FilterText("Argroup", TxtCodebegin.Text) : mValue = TxtCodebegin.Text
        If RadioButton6.Checked = True Then mSQL &= FilterText("Businesscode", TxtCodebegin.Text) : mValue = TxtCodebegin.Text
        If RadioButton7.Checked = True Then mSQL &= FilterText("Arsectorcode", TxtCodebegin.Text) : mValue = TxtCodebegin.Text
        If RadioButton8.Checked = True Then mSQL &= FilterText("Likecode", TxtCodebegin.Text, "=", "Arlike") : mValue = TxtCodebegin.Text
        If RadioButton9.Checked = True Then mSQL &= FilterText("Unlikecode", TxtCodebegin.Text, "=", "Arunlike") : mValue = TxtCodebegin.Text
        ' Arbirthday is text kept as dd/mm/yyyy, so the month is matched by position.
        If RadioButton10.Checked = True And Trim(ComboMonth.Text).Length > 0 Then mSQL &= FilterText("Arbirthday", "__/" & Mid(ComboMonth.Text, 1, 2) & "/%", "Like") : mValue = ComboMonth.Text
        ' Sex, marital status and education are also matched on their first character, but through
        ' Arhistory rows rather than Arcode columns.
        If RadioButton11.Checked = True Then mSQL &= FilterText("Sex", Mid(ComboSex.Text, 1, 1), "=", "Arhistory") : mValue = ComboSex.Text
        If RadioButton12.Checked = True Then mSQL &= FilterText("Marrystatus", Mid(ComboMarrystatus.Text, 1, 1), "=", "Arhistory") : mValue = ComboMarrystatus.Text
        If RadioButton13.Checked = True Then mSQL &= FilterText("Education", Mid(ComboEducation.Text, 1, 1), "=", "Arhistory") : mValue = ComboEducation.Text
        If RadioButton14.Checked = True Then
            ' Only an operator from the list goes into the SQL text.
            If Not ComboCondition.Items.Contains(ComboCondition.Text) Then ComboCondition.Text = "="
            ' The numeric Value is passed as text to FilterText's string parameter.
            mSQL &= FilterText("Incomepermonth", TxtIncomepermonth.Value, ComboCondition.Text, "Arhistory")
            mValue = ComboCondition.Text & " " & TxtIncomepermonth.Text
        End If
        If RadioButton15.Checked = True Then mSQL &= FilterText("Nationality", ComboNationality.Text, "=", "Arhistory") : mValue = ComboNationality.Text
        If RadioButton16.Checked = True Then mSQL &= FilterText("Origin", ComboOrigin.Text, "=", "Arhistory") : mValue = ComboOrigin.Text
        If RadioButton17.Checked = True Then mSQL &= FilterText("Relegation", ComboRelegation.Text, "=", "Arhistory") : mValue = ComboRelegation.Text
        If RadioButton18.Checked = True Then mSQL &= FilterText("Occupation", ComboOccupation.Text, "=", "Arhistory") : mValue = ComboOccupation.Text
        If RadioButton19.Checked = True Then mSQL &= FilterText("Hobby", ComboHobby.Text, "=", "Arhistory") : mValue = ComboHobby.Text
        ' The range criterion shows both ends with the mBegin and mEnd captions. Every other
        ' criterion shows LabelBegin's caption and the value; an empty value shows the caption
        ' alone.
        If RadioButton1.Checked = True Then
            mShowcondition = mBegin & " : " & TxtCodebegin.Text & " " & mEnd & " : " & TxtCodeend.Text
        Else
            mShowcondition = LabelBegin.Text & " : " & mValue
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                ' Ordering is added here rather than in the criteria so that it always follows the
                ' last " And" clause.
                .CommandText = mSQL & " Order By Arcode"
                .Connection = myConn
            End With
            myAdapter.SelectCommand = myCmd
            Dim mDaTa As New DataSet
            ' The table name "Arcode" must match the data source that the report layout reads.
            myAdapter.Fill(mDaTa, "Arcode")
            ' Only printing stops on an empty list; the designer still opens.
            If mChkprintdata = "P" And mDaTa.Tables("Arcode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Exit Sub inside Try still runs Finally, so the cursor is reset and the
                ' connection is closed.
                Exit Sub
            End If
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(myReportPath & "\Rep_arcodelist.mrt")
            ' The report variables are set only after Compile, on the compiled report.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report("ShowCondition") = mShowcondition
            report.RegData(mDaTa)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One criterion of PrintData's query, with its value bound on myCmd. An empty value gives no
    ''' criterion. With a table the column is looked up there, e.g. customers that have a row of
    ''' Arhistory with that Sex.
    ''' </summary>
    Private Function FilterText(ByVal mColumn As String, ByVal mValue As String, Optional ByVal mOperator As String = "=", Optional ByVal mTable As String = "") As String
        ' A blank value adds neither SQL text nor a parameter, keeping placeholders and bound
        ' parameters equal in number and order. This matters for OleDb's positional "?".
        If Trim(mValue).Length = 0 Then Return ""
        AddParameter(myCmd, "@" & mColumn, mValue)
        ' Only the value travels as a parameter; the column, operator and table are written into
        ' the SQL text. Callers therefore pass fixed names, and PrintData restricts the operator
        ' to ComboCondition's list.
        Dim mCondition As String = mColumn & " " & mOperator & " " & If(myDatabasetype = 0, "?", "@" & mColumn)
        If mTable.Length = 0 Then Return " And " & mCondition
        ' Example on SQL Server: FilterText("Sex", "M", "=", "Arhistory") returns " And Arcode In
        ' (Select Arcode From Arhistory Where Sex = @Sex)", so a customer is listed once however
        ' many matching history rows exist.
        Return " And Arcode In (Select Arcode From " & mTable & " Where " & mCondition & ")"
    End Function

End Class
