' Drives a calendar screen. On load it applies translated captions and messages, reads the current
' user's permission row for this form, and resets the view to today. ClearText fills the month
' grid for the current month and year, fills the day view for today's date, then has FocusToday
' put the grid cursor on today's cell. Permission flags read by CleckPermission are kept in fields
' outside these methods, and PrintData checks the print flag again before printing. Keyboard
' shortcuts on the form run the same clear, print and close actions as the tool strip buttons.
Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Frm_calendar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down send Tab, and Up sends Shift+Tab, so focus moves through the controls. F4
    ''' clears, F5 prints and F9 closes the form. F12 replaces the caption with whatever SwitchMode
    ''' returns. Ctrl+L opens the language dialog unless myVersion is "SS". Before opening it, the
    ''' form name is stored in the shared myFormParameterStrA, and the dialog is shown at a fixed
    ''' point.
    ''' </summary>
    Private Sub Frm_calendar_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New Point(129, 101)
                myFrm.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyDown already turns Enter into a Tab. Marking the Enter character as handled stops it from
    ''' also reaching the focused control as a keypress.
    ''' </summary>
    Private Sub Frm_calendar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The order matters. The language file is created before SetLanguage reads it. The month combo
    ''' is emptied before SetLanguage can refill it from CMB entries. mFormtext keeps the caption
    ''' after translation. ClearText runs last because it selects a month by index, so the combo
    ''' items must already exist.
    ''' </summary>
    Private Sub Frm_calendar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlCalendar)
        ComboCurrmonth.Items.Clear()
        SetLanguage()
        mFormtext = Me.Text

        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable one line at a time and splits each
    ''' line on commas. The first field is a tag that decides which helper applies the entry. If the
    ''' file is missing, the designer texts stay as they are.
    ''' </summary>
    Private Sub SetLanguage()
        Dim myCurLanguageFileStr As String
        Dim myTmpstrin As String
        Dim myStrArr() As String
        Dim myFlag As String

        myCurLanguageFileStr = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        If Not File.Exists(myCurLanguageFileStr) Then
            Exit Sub
        End If

        Using myStreamLoader As System.IO.StreamReader = File.OpenText(myCurLanguageFileStr)
            myTmpstrin = myStreamLoader.ReadLine()
            Do While Not myTmpstrin Is Nothing
                myStrArr = Split(myTmpstrin, ",")
                myFlag = Trim(myStrArr(0))

                If myFlag = "LAB" Or myFlag = "BTN" Or myFlag = "CKB" Or myFlag = "TOT" Or myFlag = "GRB" Or myFlag = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myStrArr)
                End If
                If myFlag = "RBT" Then                                                                            'ShowRadio
                    ShowLangRadio(Me, TabControl, myStrArr)
                End If
                If myFlag = "CMB" Then
                    ShowLangCombo(Me, TabControl, myStrArr)
                End If
                If myFlag = "FRM" Then
                    ShowLangForm(Me, myStrArr)
                End If
                If myFlag = "TST" Or myFlag = "TSP" Then
                    ShowLangToolStrip(Me, myStrArr)
                End If

                ' For MSG lines, the second field chooses which message field (add, edit, delete,
                ' warning, duplicate, not found or error) receives the translated text.
                If myFlag = "MSG" Then
                    If myStrArr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(myStrArr(1), myStrArr)
                    End If
                    If myStrArr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(myStrArr(1), myStrArr)
                    End If
                    If myStrArr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(myStrArr(1), myStrArr)
                    End If
                    If myStrArr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(myStrArr(1), myStrArr)
                    End If
                    If myStrArr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(myStrArr(1), myStrArr)
                    End If
                    If myStrArr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(myStrArr(1), myStrArr)
                    End If
                    If myStrArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myStrArr(1), myStrArr)
                    End If
                End If
                ' GRD entries translate the month grid's view, and GRDC entries translate the day
                ' grid's view.
                If myFlag = "GRD" Then                                                                            '###GridMaster
                    ShowLangGrid(Me, GridViewCalendar, myStrArr)
                End If
                If myFlag = "GRDC" Then                                                                          '###GridChild
                    ShowLangGrid(Me, GridViewCurrday, myStrArr)
                End If
                myTmpstrin = myStreamLoader.ReadLine()
                ' Reading stops at the first blank line, so entries after a blank line are never
                ' applied. Trim of the Nothing returned at end of file gives an empty string, so
                ' the end of the file also leaves the loop here.
                If Trim(myTmpstrin).Length = 0 Then
                    Exit Do
                End If
            Loop
            myStreamLoader.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Creates a connection and command that match myDatabasetype: 0 is OleDb, 1 is SqlClient and 2
    ''' is MySQL. Each call replaces the shared myConn and myCmd.
    ''' </summary>
    Private Sub CleckPermission()
        If myDatabasetype = 0 Then
            myConn = New OleDbConnection
            myCmd = New OleDbCommand
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlClient.SqlConnection
            myCmd = New SqlClient.SqlCommand
        ElseIf myDatabasetype = 2 Then
            myConn = New MySqlConnection
            myCmd = New MySqlCommand
        End If
        Dim mySQL As String = ""
        Dim myMeName As String
        Dim myParam As Object

        myMeName = Me.Name
        Try                                                                                             'Use Try---->detect all errors and inform users(use MessageBox)
            If myConn.State = ConnectionState.Open Then myConn.Close()                                  'Close connection before open
            myConn.ConnectionString = myStrConn                                                          'Connection string
            myConn.Open()                                                                                 'Open connection
            ' OleDb binds parameters by position using "?" placeholders, so the two parameters
            ' below must be added in the same order as the placeholders. The other providers match
            ' them by the @ names.
            If myDatabasetype = 0 Then
                mySQL = "Select * From Permission Where Personcode=? "
                mySQL = mySQL & "And Formname=?"
            Else
                mySQL = "Select * From Permission Where Personcode=@Personcode "
                mySQL = mySQL & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myParam = .CreateParameter()
                myParam.ParameterName = "@Personcode"
                ' A Nothing user code is sent as an empty string.
                myParam.Value = If(myUserCode, "")
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Formname"
                myParam.Value = myMeName
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If no row matches, the permission fields keep
            ' whatever values they held before.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Each flag is stored upper-cased, so a stored "n" also counts as "N" in the
                ' checks below and in PrintData.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' The print flag is the only one acted on here: "N" disables the print button.
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As System.Exception
            ' The text loaded from the MSG,ERR entry is shown before the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()                                                                       'Close connection
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the appointment detail labels, returns to the first tab and resets the date to today
    ''' before the grids are rebuilt.
    ''' </summary>
    Private Sub ClearText()
        LabelDocno.Text = ""
        LabelDate.Text = ""
        LabelSubject.Text = ""
        LabelLocation.Text = ""
        LabelArname.Text = ""
        LabelTel.Text = ""
        LabelMobile.Text = ""
        LabelFax.Text = ""
        LabelApportstatus.Text = ""
        TabControl.SelectedTab = TabPage1
        TxtCurrday.DateTime = Now.Date
        ' This assumes the combo lists the months from January onward. For example, March (month
        ' 3) selects index 2.
        ComboCurrmonth.SelectedIndex = TxtCurrday.DateTime.Month - 1
        Dim myTmpStr As String
        ' A year above 2500 is used unchanged. Otherwise 543 is added, so 2024 is shown as 2567.
        If TxtCurrday.DateTime.Year > 2500 Then
            myTmpStr = TxtCurrday.DateTime.Year
        Else
            myTmpStr = TxtCurrday.DateTime.Year + 543
        End If
        TxtCurryear.Text = myTmpStr
        ' ShowMonth must fill the month grid before FocusToday searches its cells. The day grid's
        ' group caption shows the day, the month text passed through ThaiMonth, and the year.
        ShowMonth(ComboCurrmonth.Text, TxtCurryear.Text)
        GridViewCurrday.GroupPanelText = TxtCurrday.DateTime.Day & " " & ThaiMonth(ComboCurrmonth.Text) & " " & TxtCurryear.Text
        ShowDay(TxtCurrday.DateTime)
        FocusToday()
    End Sub
    ''' <summary>
    ''' Scans up to six week rows from Monday to Sunday. Each cell's text is compared with the day
    ''' number, using the first one or two characters depending on how many digits the day has. For
    ''' day 5, a cell starting with "5" matches. For day 15, the first two characters must be "15".
    ''' The first match gets the focused row and column.
    ''' </summary>
    Private Sub FocusToday()
        Dim rows As Integer
        Dim myTmpstrin As String
        Dim mSearchchar As Integer
        Dim myCurday As String
        Dim mSearchlen As Integer

        GridViewCalendar.MoveFirst()
        myCurday = TxtCurrday.DateTime.Day
        mSearchlen = Trim(myCurday).Length
        If mSearchlen = 1 Then                          'If 1 - 9 simply search 1 char
            mSearchchar = 1
        Else
            mSearchchar = 2                            'If 10-31 simply search 2 char
        End If
        For rows = 0 To 5
            myTmpstrin = GridViewCalendar.GetRowCellValue(rows, "Mon")
            If Mid(myTmpstrin, 1, mSearchchar) = myCurday Then
                GridViewCalendar.FocusedRowHandle = rows
                GridViewCalendar.FocusedColumn = GridViewCalendar.Columns("Mon")
                Exit Sub
            End If
            myTmpstrin = GridViewCalendar.GetRowCellValue(rows, "Tue")
            If Mid(myTmpstrin, 1, mSearchchar) = myCurday Then
                GridViewCalendar.FocusedRowHandle = rows
                GridViewCalendar.FocusedColumn = GridViewCalendar.Columns("Tue")
                Exit Sub
            End If
            myTmpstrin = GridViewCalendar.GetRowCellValue(rows, "Wed")
            If Mid(myTmpstrin, 1, mSearchchar) = myCurday Then
                GridViewCalendar.FocusedRowHandle = rows
                GridViewCalendar.FocusedColumn = GridViewCalendar.Columns("Wed")
                Exit Sub
            End If
            myTmpstrin = GridViewCalendar.GetRowCellValue(rows, "Thu")
            If Mid(myTmpstrin, 1, mSearchchar) = myCurday Then
                GridViewCalendar.FocusedRowHandle = rows
                GridViewCalendar.FocusedColumn = GridViewCalendar.Columns("Thu")
                Exit Sub
            End If
            myTmpstrin = GridViewCalendar.GetRowCellValue(rows, "Fri")
            If Mid(myTmpstrin, 1, mSearchchar) = myCurday Then
                GridViewCalendar.FocusedRowHandle = rows
                GridViewCalendar.FocusedColumn = GridViewCalendar.Columns("Fri")
                Exit Sub
            End If
            myTmpstrin = GridViewCalendar.GetRowCellValue(rows, "Sat")
            If Mid(myTmpstrin, 1, mSearchchar) = myCurday Then
                GridViewCalendar.FocusedRowHandle = rows
                GridViewCalendar.FocusedColumn = GridViewCalendar.Columns("Sat")
                Exit Sub
            End If
            myTmpstrin = GridViewCalendar.GetRowCellValue(rows, "Sun")
            If Mid(myTmpstrin, 1, mSearchchar) = myCurday Then
                GridViewCalendar.FocusedRowHandle = rows
                GridViewCalendar.FocusedColumn = GridViewCalendar.Columns("Sun")
                Exit Sub
            End If
            GridViewCalendar.MoveNext()
        Next
        ' If no cell matches, the cursor goes back to the first row.
        GridViewCalendar.MoveFirst()
        GridViewCalendar.FocusedRowHandle = 0
    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Returns without printing when printing is not allowed. The F5 shortcut is blocked this way
    ''' as well as through the disabled button.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = "N" Then
            Exit Sub
        End If
        Try
            ' The form is printed in landscape. PageSettings margins are in hundredths of an inch,
            ' so the top margin is half an inch and the left margin is one inch.
            PrintForm.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm.PrinterSettings.DefaultPageSettings.Margins.Top = 50
            PrintForm.PrinterSettings.DefaultPageSettings.Margins.Left = 100
            PrintForm.Print()
        Catch ex As System.Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form, the same action as F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
