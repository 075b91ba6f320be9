' Draws and drives a month calendar kept in the day-column grid GridViewCalendar and mirrored in a
' panel of 37 numbered label/button pairs. A day whose text ends in "." is treated as having
' appointments: the grid paints it coral, and the panel button is filled from the Arappointhead
' table for the current user. Clicking a grid cell or a panel button turns the day text into a
' date from ComboCurrmonth and TxtCurryear and passes it to ShowDay. Changing the month or year
' calls ShowMonth, and switching to the second tab rebuilds the panel from the grid.
Imports Microsoft.VisualBasic

Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar

Imports DevExpress.XtraCharts
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Imports System.Data.SqlClient 
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.FileIO

Imports System.Management

Partial Public Class Frm_calendar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the seven blocks tests one day column. A non-null value longer than one character
    ''' that ends in "." gets a coral fill with white text. Setting e.Handled stops the grid from
    ''' drawing its default text over the fill.
    ''' </summary>
    Private Sub GridViewCalendar_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewCalendar.CustomDrawCell
        Dim myStr As String
        Dim myModstr As String
        If e.Column.FieldName = "Mon" Then
            If IsDBNull(GridViewCalendar.GetRowCellValue(e.RowHandle, "Mon")) = False Then
                myStr = Trim(CStr(GridViewCalendar.GetRowCellValue(e.RowHandle, "Mon")))
                ' The length check skips a lone "." and one-digit days. For example, "5." is
                ' painted but "5" is not.
                If myStr.Length > 1 Then
                    ' Mid with a start of Length returns only the last character. For "12.",
                    ' Mid("12.", 3, 3) gives ".".
                    myModstr = Mid(myStr, myStr.Length, myStr.Length)
                    If myModstr = "." Then
                        e.Graphics.FillRectangle(Brushes.Coral, e.Bounds)
                        e.Graphics.DrawString(myStr, e.Appearance.Font, Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                        e.Handled = True
                    End If
                End If
            End If
        End If

        If e.Column.FieldName = "Tue" Then
            If IsDBNull(GridViewCalendar.GetRowCellValue(e.RowHandle, "Tue")) = False Then
                myStr = Trim(CStr(GridViewCalendar.GetRowCellValue(e.RowHandle, "Tue")))
                If myStr.Length > 1 Then
                    myModstr = Mid(myStr, myStr.Length, myStr.Length)
                    If myModstr = "." Then
                        e.Graphics.FillRectangle(Brushes.Coral, e.Bounds)
                        e.Graphics.DrawString(myStr, e.Appearance.Font, Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                        e.Handled = True
                    End If
                End If
            End If
        End If

        If e.Column.FieldName = "Wed" Then
            If IsDBNull(GridViewCalendar.GetRowCellValue(e.RowHandle, "Wed")) = False Then
                myStr = Trim(CStr(GridViewCalendar.GetRowCellValue(e.RowHandle, "Wed")))
                If myStr.Length > 1 Then
                    myModstr = Mid(myStr, myStr.Length, myStr.Length)
                    If myModstr = "." Then
                        e.Graphics.FillRectangle(Brushes.Coral, e.Bounds)
                        e.Graphics.DrawString(myStr, e.Appearance.Font, Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                        e.Handled = True
                    End If
                End If

            End If
        End If

        If e.Column.FieldName = "Thu" Then
            If IsDBNull(GridViewCalendar.GetRowCellValue(e.RowHandle, "Thu")) = False Then
                myStr = Trim(CStr(GridViewCalendar.GetRowCellValue(e.RowHandle, "Thu")))
                If myStr.Length > 1 Then
                    myModstr = Mid(myStr, myStr.Length, myStr.Length)
                    If myModstr = "." Then
                        e.Graphics.FillRectangle(Brushes.Coral, e.Bounds)
                        e.Graphics.DrawString(myStr, e.Appearance.Font, Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                        e.Handled = True
                    End If
                End If

            End If
        End If

        If e.Column.FieldName = "Fri" Then
            If IsDBNull(GridViewCalendar.GetRowCellValue(e.RowHandle, "Fri")) = False Then
                myStr = Trim(CStr(GridViewCalendar.GetRowCellValue(e.RowHandle, "Fri")))
                If myStr.Length > 1 Then
                    myModstr = Mid(myStr, myStr.Length, myStr.Length)
                    If myModstr = "." Then
                        e.Graphics.FillRectangle(Brushes.Coral, e.Bounds)
                        e.Graphics.DrawString(myStr, e.Appearance.Font, Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                        e.Handled = True
                    End If
                End If
            End If
        End If

        If e.Column.FieldName = "Sat" Then
            If IsDBNull(GridViewCalendar.GetRowCellValue(e.RowHandle, "Sat")) = False Then
                myStr = Trim(CStr(GridViewCalendar.GetRowCellValue(e.RowHandle, "Sat")))
                If myStr.Length > 1 Then
                    myModstr = Mid(myStr, myStr.Length, myStr.Length)
                    If myModstr = "." Then
                        e.Graphics.FillRectangle(Brushes.Coral, e.Bounds)
                        e.Graphics.DrawString(myStr, e.Appearance.Font, Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                        e.Handled = True
                    End If
                End If    
            End If
        End If

        If e.Column.FieldName = "Sun" Then
            If IsDBNull(GridViewCalendar.GetRowCellValue(e.RowHandle, "Sun")) = False Then
                myStr = Trim(CStr(GridViewCalendar.GetRowCellValue(e.RowHandle, "Sun")))
                If myStr.Length > 1 Then
                    myModstr = Mid(myStr, myStr.Length, myStr.Length)
                    If myModstr = "." Then
                        e.Graphics.FillRectangle(Brushes.Coral, e.Bounds)
                        e.Graphics.DrawString(myStr, e.Appearance.Font, Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                        e.Handled = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Finds the clicked day by the focused column's caption, because each caption is mapped to one
    ''' of the Mon..Sun field names. Any failure, such as an empty cell or a day that does not parse
    ''' as a date, ends silently in the empty Catch.
    ''' </summary>
    Private Sub GridViewCalendar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCalendar.Click
        Dim myStr As String = ""
        Dim myIndex As Integer
        Try
            If GridViewCalendar.FocusedColumn.Caption = "จ" Then myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Mon").ToString))
            If GridViewCalendar.FocusedColumn.Caption = "อ" Then myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Tue").ToString))
            If GridViewCalendar.FocusedColumn.Caption = "พ" Then myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Wed").ToString))
            If GridViewCalendar.FocusedColumn.Caption = "พฤ" Then myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Thu").ToString))
            If GridViewCalendar.FocusedColumn.Caption = "ศ" Then myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Fri").ToString))
            If GridViewCalendar.FocusedColumn.Caption = "ส" Then myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Sat").ToString))
            If GridViewCalendar.FocusedColumn.Caption = "อา" Then myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Sun").ToString))
            ' If no caption matched, myStr stays "" and myIndex is 0. Mid then throws on a start
            ' of 0, so the Catch ends the click.
            myIndex = myStr.Length
            ' Strips the appointment mark before parsing, so "12." becomes "12".
            If Mid(myStr, myIndex, myStr.Length) = "." Then
                myStr = Mid(myStr, 1, myStr.Length - 1)
            End If
            If Trim(myStr).Length > 0 Then
                ' Builds the text day/month/year, for example "12/" & ComboCurrmonth.Text & "/" &
                ' TxtCurryear.Text. It is parsed with CDate under the current culture, so the
                ' combo and year text must form a date that CDate accepts.
                TxtCurrday.DateTime = CDate(myStr & "/" & ComboCurrmonth.Text & "/" & TxtCurryear.Text)
                ' The day-view heading takes the day number from the parsed date, and the month
                ' text from ThaiMonth.
                GridViewCurrday.GroupPanelText = CDate(TxtCurrday.DateTime).Day & " " & ThaiMonth(ComboCurrmonth.Text) & " " & TxtCurryear.Text
                ShowDay(TxtCurrday.DateTime)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A day button of the month view shows that day in the day view, as a click on the month
    ''' grid does. The day is read from the label of the same number, without its "." mark.
    ''' </summary>
    Private Sub BtnDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn01.Click, Btn02.Click, Btn03.Click, Btn04.Click, Btn05.Click, Btn06.Click, Btn07.Click, Btn08.Click, Btn09.Click, Btn10.Click, Btn11.Click, Btn12.Click, Btn13.Click, Btn14.Click, Btn15.Click, Btn16.Click, Btn17.Click, Btn18.Click, Btn19.Click, Btn20.Click, Btn21.Click, Btn22.Click, Btn23.Click, Btn24.Click, Btn25.Click, Btn26.Click, Btn27.Click, Btn28.Click, Btn29.Click, Btn30.Click, Btn31.Click, Btn32.Click, Btn33.Click, Btn34.Click, Btn35.Click, Btn36.Click, Btn37.Click
        ' Mid(sender.Name, 4) drops the first three characters of the button name, so Btn07 looks
        ' up the label Lb07. If no such label exists, indexing the Find result throws, and the
        ' empty Catch swallows it.
        Dim myStr As String
        Try
            myStr = Trim(Me.Controls.Find("Lb" & Mid(sender.Name, 4), True)(0).Text)
            ' An empty label makes Mid throw here, which ends the click in the Catch.
            If Mid(myStr, myStr.Length, 1) = "." Then myStr = Mid(myStr, 1, myStr.Length - 1)
            If Trim(myStr).Length = 0 Then Exit Sub
            TxtCurrday.DateTime = CDate(myStr & "/" & ComboCurrmonth.Text & "/" & TxtCurryear.Text)
            GridViewCurrday.GroupPanelText = CDate(TxtCurrday.DateTime).Day & " " & ThaiMonth(ComboCurrmonth.Text) & " " & TxtCurryear.Text
            ShowDay(TxtCurrday.DateTime)
            ' Unlike a grid click, a button click also switches to TabPage1 after the day is
            ' loaded.
            TabControl.SelectedTab = TabPage1
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the month only when both the month and the year have text. TxtCurryear_Leave
    ''' applies the same rule when focus leaves the year box.
    ''' </summary>
    Private Sub ComboCurrmonth_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCurrmonth.SelectedValueChanged
        If Trim(ComboCurrmonth.Text).Length > 0 Then
            If Trim(TxtCurryear.Text).Length > 0 Then
                ShowMonth(ComboCurrmonth.Text, TxtCurryear.Text)
            End If
        End If
    End Sub

    Private Sub TxtCurryear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurryear.Leave
        If Trim(ComboCurrmonth.Text).Length > 0 Then
            If Trim(TxtCurryear.Text).Length > 0 Then
                ShowMonth(ComboCurrmonth.Text, TxtCurryear.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears every panel button back to a blank image and a light-yellow background. Any coral
    ''' color and appointment text from the previous month are gone before SetBtn runs again.
    ''' </summary>
    Private Sub InitMonthView()
        ResetBtn(Btn01)
        ResetBtn(Btn02)
        ResetBtn(Btn03)
        ResetBtn(Btn04)
        ResetBtn(Btn05)
        ResetBtn(Btn06)
        ResetBtn(Btn07)
        ResetBtn(Btn08)
        ResetBtn(Btn09)
        ResetBtn(Btn10)
        ResetBtn(Btn11)
        ResetBtn(Btn12)
        ResetBtn(Btn13)
        ResetBtn(Btn14)
        ResetBtn(Btn15)
        ResetBtn(Btn16)
        ResetBtn(Btn17)
        ResetBtn(Btn18)
        ResetBtn(Btn19)
        ResetBtn(Btn20)
        ResetBtn(Btn21)
        ResetBtn(Btn22)
        ResetBtn(Btn23)
        ResetBtn(Btn24)
        ResetBtn(Btn25)
        ResetBtn(Btn26)
        ResetBtn(Btn27)
        ResetBtn(Btn28)
        ResetBtn(Btn29)
        ResetBtn(Btn30)
        ResetBtn(Btn31)
        ResetBtn(Btn32)
        ResetBtn(Btn33)
        ResetBtn(Btn34)
        ResetBtn(Btn35)
        ResetBtn(Btn36)
        ResetBtn(Btn37)

        ' The last two slots are hidden by default, so they appear only when ShowMonthView finds
        ' text for them in a sixth grid row.
        Lb36.Visible = False
        Lb37.Visible = False
        Btn36.Visible = False
        Btn37.Visible = False

        LabelCurrmonth.Text = ThaiMonth(ComboCurrmonth.Text) & " " & TxtCurryear.Text 
    End Sub

    ''' <summary>
    ''' Walks the grid by moving the focused row from the first row to the last and reading
    ''' GetFocusedRowCellValue, so the grid's focus ends past the last row. Row r and weekday i map
    ''' to slot r*7+i. For example, row 2 Wednesday fills Lb17/Btn17.
    ''' </summary>
    Private Sub ShowMonthView()
        Dim bRow, i As Integer
        Dim myStr As String
        InitMonthView()
        ' MoveFirst is needed because reads use the focused row, not bRow. Without it, the panel
        ' would start from whatever row the user last clicked.
        GridViewCalendar.MoveFirst()
        For bRow = 0 To GridViewCalendar.RowCount - 1
            For i = 1 To 7
                If i = 1 Then
                    myStr = Trim(CStr(( GridViewCalendar.GetFocusedRowCellValue("Mon").ToString)))
                    If bRow = 0 Then SetBtn(myStr, Lb01, Btn01)
                    If bRow = 1 Then SetBtn(myStr, Lb08, Btn08)
                    If bRow = 2 Then SetBtn(myStr, Lb15, Btn15)
                    If bRow = 3 Then SetBtn(myStr, Lb22, Btn22)
                    If bRow = 4 Then SetBtn(myStr, Lb29, Btn29)
                    ' Only Monday and Tuesday have a sixth-row slot. Other days in a sixth row and
                    ' any rows past the sixth are read but not placed.
                    If bRow = 5 Then SetBtn(myStr, Lb36, Btn36)
                End If

                If i = 2 Then
                    myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Tue").ToString))
                    If bRow = 0 Then SetBtn(myStr, Lb02, Btn02)
                    If bRow = 1 Then SetBtn(myStr, Lb09, Btn09)
                    If bRow = 2 Then SetBtn(myStr, Lb16, Btn16)
                    If bRow = 3 Then SetBtn(myStr, Lb23, Btn23)
                    If bRow = 4 Then SetBtn(myStr, Lb30, Btn30)
                    If bRow = 5 Then SetBtn(myStr, Lb37, Btn37)
                End If

                If i = 3 Then
                    myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Wed").ToString))
                    If bRow = 0 Then SetBtn(myStr, Lb03, Btn03)
                    If bRow = 1 Then SetBtn(myStr, Lb10, Btn10)
                    If bRow = 2 Then SetBtn(myStr, Lb17, Btn17)
                    If bRow = 3 Then SetBtn(myStr, Lb24, Btn24)
                    If bRow = 4 Then SetBtn(myStr, Lb31, Btn31)
                End If

                If i = 4 Then
                    myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Thu").ToString))
                    If bRow = 0 Then SetBtn(myStr, Lb04, Btn04)
                    If bRow = 1 Then SetBtn(myStr, Lb11, Btn11)
                    If bRow = 2 Then SetBtn(myStr, Lb18, Btn18)
                    If bRow = 3 Then SetBtn(myStr, Lb25, Btn25)
                    If bRow = 4 Then SetBtn(myStr, Lb32, Btn32)
                End If

                If i = 5 Then
                    myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Fri").ToString))
                    If bRow = 0 Then SetBtn(myStr, Lb05, Btn05)
                    If bRow = 1 Then SetBtn(myStr, Lb12, Btn12)
                    If bRow = 2 Then SetBtn(myStr, Lb19, Btn19)
                    If bRow = 3 Then SetBtn(myStr, Lb26, Btn26)
                    If bRow = 4 Then SetBtn(myStr, Lb33, Btn33)
                End If

                If i = 6 Then
                    myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Sat").ToString))
                    If bRow = 0 Then SetBtn(myStr, Lb06, Btn06)
                    If bRow = 1 Then SetBtn(myStr, Lb13, Btn13)
                    If bRow = 2 Then SetBtn(myStr, Lb20, Btn20)
                    If bRow = 3 Then SetBtn(myStr, Lb27, Btn27)
                    If bRow = 4 Then SetBtn(myStr, Lb34, Btn34)
                End If

                If i = 7 Then
                    myStr = Trim(CStr(GridViewCalendar.GetFocusedRowCellValue("Sun").ToString))
                    If bRow = 0 Then SetBtn(myStr, Lb07, Btn07)
                    If bRow = 1 Then SetBtn(myStr, Lb14, Btn14)
                    If bRow = 2 Then SetBtn(myStr, Lb21, Btn21)
                    If bRow = 3 Then SetBtn(myStr, Lb28, Btn28)
                    If bRow = 4 Then SetBtn(myStr, Lb35, Btn35)
                End If
            Next i
            ' Advancing the focus is what lets the next bRow pass read the next grid row.
            GridViewCalendar.MoveNext()
        Next bRow
    End Sub

    ''' <summary>
    ''' Reads Blank.gif from the startup folder on every reset. If the file is missing,
    ''' Image.FromFile throws, and InitMonthView has no handler for it.
    ''' </summary>
    Private Sub ResetBtn(ByVal mButton As System.Windows.Forms.Button)
        mButton.Text = ""
        mButton.Image = Image.FromFile(Application.StartupPath & "/Blank.gif")
        mButton.BackColor = Color.LightYellow
    End Sub

    ''' <summary>
    ''' An empty day hides its label and button, which is how the blank leading and trailing cells
    ''' of a month disappear.
    ''' </summary>
    Private Sub SetBtn(ByVal mDatestr As String, ByVal mLb As System.Windows.Forms.Label, ByVal mBtn As System.Windows.Forms.Button)
        Dim myModstr As String
        If mDatestr.Length = 0 Then
            mLb.Visible = False
            mBtn.Visible = False
        Else
            ' The label text must be set before ShowBtnEvent is called, because ShowBtnEvent reads
            ' the day back from mLb.Text.
            mLb.Text = mDatestr
            myModstr = Mid(mDatestr, mDatestr.Length, mDatestr.Length)
            If myModstr = "." Then ShowBtnEvent(mBtn, mLb)
            mLb.Visible = True
            mBtn.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Marks a day button that has appointments: coral, like the month grid, with the user's
    ''' appointment times and subjects of that day as its text.
    ''' </summary>
    Private Sub ShowBtnEvent(ByVal mBtn As System.Windows.Forms.Button, ByVal mLb As System.Windows.Forms.Label)
        ' myDatabasetype chooses the OleDb, SQL Server or MySQL classes for the shared myConn and
        ' myCmd. Any other value leaves the objects from the previous call in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mCurrdate As Date
        Try
            ' The day is the label text without its final ".", joined with the current month and
            ' year and converted to a Date by assignment.
            mCurrdate = Mid(mLb.Text, 1, mLb.Text.Length - 1) & "/" & ComboCurrmonth.Text & "/" & TxtCurryear.Text
            With myConn
                ' myConn is shared, so a connection left open elsewhere is closed before the
                ' connection string is set.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                ' The date goes into the query as the text SeekDate returns, while the user code
                ' is bound through the @Usercode parameter. Rows come back ordered by Times.
                .CommandText = "Select Times,Subject From Arappointhead Where Days=" & SeekDate(mCurrdate) & " And Usercode=@Usercode Order By Times"
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                mySqldr = .ExecuteReader
            End With
            mBtn.Text = ""
            While mySqldr.Read
                ' Each appointment adds one line of time, a space and the subject. With no rows,
                ' the button text stays "" but the button is still colored coral.
                mBtn.Text = mBtn.Text & mySqldr.Item("Times") & " " & mySqldr.Item("Subject") & vbCrLf
            End While
            mySqldr.Close()
            mBtn.BackColor = Color.Coral
            myConn.Close()
        Catch ex As Exception
            ' Any failure, from date conversion to the query, shows mErrorMsg plus the exception
            ' text and closes the shared connection. SetBtn then continues with the next day.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Index 1 is the month-panel tab. Each visit rebuilds the whole panel, which runs one
    ''' appointment query for every marked day.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        If TabControl.SelectedIndex = 1 Then
            ShowMonthView()
            ' With any language other than "TH", the seven header labels are set to English day
            ' names. With "TH", they keep the text they already have.
            If myLanguage <> "TH" Then
                Label1.Text = "MON"
                Label2.Text = "TUE"
                Label3.Text = "WED"
                Label4.Text = "THU"
                Label5.Text = "FRI"
                Label6.Text = "SAT"
                Label7.Text = "SUN"
            End If
        End If
    End Sub
End Class
