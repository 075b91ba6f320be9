' A search dialog for quotations: it lists quotation headers in a grid, and double-clicking a row
' hands that row's document number back through myFormParameterStrA. On load, captions are applied
' from a per-form language file and the controls are reset to a date-range search for today.
' SeekData then queries by date range, document number, customer code or customer name, filtered
' by a status prefix. It uses whichever provider myDatabasetype selects. Users whose level is not
' "A" see only their own rows or rows with policy level 1.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Public Class Frm_seekquotation
    ''' <summary>
    ''' Prefix placed before exception text in SeekData's error box. SetLanguage replaces it when
    ''' the language file has an MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' The language file is created first, then read by SetLanguage. ClearText then sets the
    ''' default search state, so a search started here by mySeekauto uses today's date range.
    ''' </summary>
    Private Sub Frm_seekquotation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, Me.TabControl, Me.GridControl)

        Call SetLanguage()

        Call ClearText()

        ' Cleared so that closing the form without picking a row leaves an empty document number
        ' rather than an earlier one.
        myFormParameterStrA = ""

        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns line by line and splits each line on commas. The first
    ''' field picks the helper that applies the line. If the file is missing, the designer captions
    ''' stay.
    ''' </summary>
    Sub SetLanguage()
        Dim strPathName As String
        Dim Text As String
        Dim Char3 As String
        Dim vArray() As String
        strPathName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(strPathName) = False Then
            Exit Sub
        End If

        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(strPathName)
            ' The status combo is emptied before any CMB lines are handled.
            Me.ComboPresalestatus.Items.Clear()
            Text = objReader.ReadLine()
            While Not Text Is Nothing
                vArray = Split(Text, ",")
                Char3 = Trim(vArray(0))
                If Char3 = "LAB" Or Char3 = "BTN" Or Char3 = "CKB" Or Char3 = "TOT" Or Char3 = "GRB" Or Char3 = "TAB" Then
                    Call ShowLangText(Me, Me.TabControl, Me.ToolTip, vArray)
                End If

                If Char3 = "RBT" Then
                    Call ShowLangRadio(Me, Me.TabControl, vArray)
                End If

                If Char3 = "CMB" Then
                    Call ShowLangCombo(Me, Me.TabControl, vArray)
                End If

                If Char3 = "FRM" Then
                    Call ShowLangForm(Me, vArray)
                End If

                If Char3 = "TST" Or Char3 = "TSP" Then
                    Call ShowLangToolStrip(Me, vArray)
                End If

                If Char3 = "GRD" Then
                    Call ShowLangGrid(Me, Me.GridView, vArray)
                End If

                ' Only an MSG line whose second field is ERR has an effect here. It replaces the
                ' error prefix used by SeekData.
                If Char3 = "MSG" Then
                    If vArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(vArray(1), vArray)
                    End If
                End If

                Text = objReader.ReadLine()

                ' A blank or whitespace-only line ends the loop, so any lines after it are never
                ' applied.
                If Trim(Text).Length = 0 Then
                    Exit While
                End If
            End While
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab. F4 resets the search,
    ''' F7 runs it, F9 closes the form, and Ctrl+L opens the language editor.
    ''' </summary>
    Private Sub Frm_seekquotation_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        ' The form name is put in myFormParameterStrA before Frm_language opens. This is skipped
        ' when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FrmLang As Frm_language
                FrmLang = New Frm_language

                FrmLang.Location = New System.Drawing.Point(129, 101)
                FrmLang.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character so it does not reach the focused control after KeyDown has
    ''' already turned it into a Tab.
    ''' </summary>
    Private Sub Frm_seekquotation_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Builds one query from the checked radio button and the user level, runs it on a fresh
    ''' connection, and binds the result to the grid.
    ''' </summary>
    Private Sub SeekData()
        ' 0 is OleDb, 1 is SQL Server and 2 is MySQL. The same codes pick the adapter further
        ' down, so the two switches must stay in step.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mySQL As String
        Dim myStatus As String
        Dim mySeekParam As String

        mySQL = ""
        myStatus = ""

        ' OleDb uses positional "?" markers, while the other providers need the named "@Seek". The
        ' parameter is always added as "@Seek", and OleDb ignores that name and matches by
        ' position.
        If myDatabasetype = 0 Then
            mySeekParam = "?"
        Else
            mySeekParam = "@Seek"
        End If

        ' Index 0 means any status: myStatus stays empty, so Like '%' accepts every non-null
        ' status. Otherwise the first character of the combo text is used, so text starting with
        ' "A" gives Like 'A%'.
        If Not ComboPresalestatus.SelectedIndex = 0 Then
            myStatus = Mid(Me.ComboPresalestatus.Text, 1, 1)
        End If

        ' Date mode puts the two dates into the SQL through SeekDate and adds no parameter.
        If Me.RadioButton1.Checked = True Then
            ' Level "A" reads every column of Quotationhead. Other users read the view limited to
            ' their own Personcode or Policylevel '1', and the Group By folds duplicate view rows
            ' into one per quotation.
            If myUserLevel = "A" Then
                mySQL = "Select * From Quotationhead Where Days Between " & SeekDate(Me.TxtBeginday.DateTime) & " "
                mySQL = mySQL & " And " & SeekDate(Me.TxtEndday.DateTime) & " "
                mySQL = mySQL & " And Presalestatus Like'" & myStatus & "%' "
                mySQL = mySQL & " Order By Days,Docno"
            Else
                mySQL = "Select Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel From View_quotationpolicy Where (Personcode='" & myUserCode & "' Or  Policylevel='1') "
                mySQL = mySQL & " And Presalestatus Like '" & myStatus & "%' "
                mySQL = mySQL & " And Days Between " & SeekDate(Me.TxtBeginday.DateTime) & " "
                mySQL = mySQL & " And " & SeekDate(Me.TxtEndday.DateTime) & " "
                mySQL = mySQL & " Group By Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel Order By Days,Docno"
            End If
        End If

        ' Radio buttons 2 to 4 differ only in the column matched against the parameter: Docno,
        ' Arcode or Arname.
        If Me.RadioButton2.Checked = True Then
            If myUserLevel = "A" Then
                mySQL = "Select * From Quotationhead Where Docno Like " & mySeekParam & " "
                mySQL = mySQL & " And Presalestatus Like'" & myStatus & "%' "
                mySQL = mySQL & " Order By Days,Docno"
            Else
                mySQL = "Select Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel From View_quotationpolicy Where (Personcode='" & myUserCode & "' Or  Policylevel='1') "
                mySQL = mySQL & " And Presalestatus Like '" & myStatus & "%' "
                mySQL = mySQL & " And Docno Like " & mySeekParam & " "
                mySQL = mySQL & " Group By Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel Order By Days,Docno"
            End If
        End If

        If Me.RadioButton3.Checked = True Then
            If myUserLevel = "A" Then
                mySQL = "Select * From Quotationhead Where Arcode Like " & mySeekParam & " "
                mySQL = mySQL & " And Presalestatus Like'" & myStatus & "%' "
                mySQL = mySQL & " Order By Days,Docno"
            Else
                mySQL = "Select Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel From View_quotationpolicy Where (Personcode='" & myUserCode & "' Or  Policylevel='1') "
                mySQL = mySQL & " And Presalestatus Like '" & myStatus & "%' "
                mySQL = mySQL & " And Arcode Like " & mySeekParam & " "
                mySQL = mySQL & " Group By Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel Order By Days,Docno"
            End If
        End If

        If Me.RadioButton4.Checked = True Then
            If myUserLevel = "A" Then
                mySQL = "Select * From Quotationhead Where Arname Like " & mySeekParam & " "
                mySQL = mySQL & " And Presalestatus Like'" & myStatus & "%' "
                mySQL = mySQL & " Order By Days,Docno"
            Else
                mySQL = "Select Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel From View_quotationpolicy Where (Personcode='" & myUserCode & "' Or  Policylevel='1') "
                mySQL = mySQL & " And Presalestatus Like '" & myStatus & "%' "
                mySQL = mySQL & " And Arname Like " & mySeekParam & " "
                mySQL = mySQL & " Group By Docno,Days,Arcode,Arname,Totalall,Presalestatus,Policylevel Order By Days,Docno"
            End If
        End If

        ' An open connection is closed first because its connection string cannot be changed while
        ' it is open.
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand() = New OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand() = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand() = New MySqlCommand(mySQL, myConn)
            End Select

            ' Every mode except the date range has a placeholder. The search text is wrapped in %
            ' for a contains match, so "Q01" becomes "%Q01%", and empty text matches every
            ' non-null value.
            If Not Me.RadioButton1.Checked Then
                myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & Me.TxtSeek.Text & "%")
            End If

            Dim myDataSet As New DataSet
            ' The result table is named "Quotationhead" even when it comes from the view, and the
            ' grid binds to that name.
            myAdapter.Fill(myDataSet, "Quotationhead")

            Me.GridControl.DataSource = myDataSet.Tables("Quotationhead")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns to date mode with both dates set to today, no text and any status. Checking
    ''' RadioButton1 also raises its CheckedChanged when it was not already checked, which repeats
    ''' these visibility settings.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtSeek.Visible = False
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now

        Me.Label3.Visible = True
        Me.Label2.Visible = True

        Me.TxtSeek.Text = ""
        Me.ComboPresalestatus.SelectedIndex = 0
        Me.RadioButton1.Checked = True

        Me.RadioButton1.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs)
        Try
            myFormParameterStrA = Me.GridView.GetFocusedRowCellValue("Docno").ToString
            Me.Close()
        Catch
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' The handler does not test Checked, so it also runs when this button is being unchecked. Each
    ''' entry into date mode resets both dates to today.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Me.TxtSeek.Visible = False
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now

        Me.Label3.Visible = True
        Me.Label2.Visible = True
    End Sub

    ''' <summary>
    ''' Text modes hide the date pickers and their labels and show the single search box.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False

        Me.Label3.Visible = False
        Me.Label2.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False

        Me.Label3.Visible = False
        Me.Label2.Visible = False
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False

        Me.Label3.Visible = False
        Me.Label2.Visible = False
    End Sub

    Private Sub ComboPresalestatus_SelectedIndexChanged(sender As Object, e As EventArgs)
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Stores the focused row's Docno, which is converted from Object to String on assignment, and
    ''' closes the form. With no rows the form still closes, and myFormParameterStrA keeps the empty
    ''' value set on load.
    ''' </summary>
    Private Sub GridView_DoubleClick1(sender As Object, e As EventArgs) Handles GridView.DoubleClick
        If Me.GridView.RowCount > 0 Then
            myFormParameterStrA = Me.GridView.GetFocusedRowCellValue("Docno")
        End If
        Me.Close()
    End Sub
End Class
