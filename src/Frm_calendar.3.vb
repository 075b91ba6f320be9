' Fills the DevExpress grid view GridViewCalendar with one month, one row per Monday-to-Sunday
' week, and then appends a Chkstatus result to every day number. ShowMonth takes the month and
' year as strings and titles the grid's group panel. It then reopens the shared myConn with
' myStrConn and gets the first of the month by converting a day/month/year string to a Date. A
' first loop adds up to six rows and walks one date forward a day per cell, padding the cells
' before the month's first weekday with empty strings. A second loop moves the focused row from
' the first row to the last and rewrites each filled cell. Any exception is shown in a message
' box, and Finally restores the cursor and closes the connection.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports DevExpress

Partial Public Class Frm_calendar
    Inherits System.Windows.Forms.Form


   
    ''' <summary>
    ''' Both arguments are strings: the month as a number and the year as typed, which may be either
    ''' a Gregorian or a Buddhist Era year (543 apart). The rest of the method works only through
    ''' the grid's focused row, so each AddNewRow is followed by writes to that new row.
    ''' </summary>
    Private Sub ShowMonth(ByVal mCurrMonth As String, ByVal mCurrYear As String)
        Dim mDate As Date
        Dim mDate_End As Date
        Dim mDate_Start As Date
        Dim mmethoddate As string
        Dim mmethodDate_End As String
        Dim mmethodDate_Start As String
        Dim j As Integer
        Dim mDate_Str As Integer
        Dim mdd_i As Integer
        Dim mDayofWeek As String
        Dim mDay_End As Integer
        ' The header is blanked before the empty-input checks, so an early exit leaves no heading
        ' from a previously shown month.
        GridViewCalendar.GroupPanelText = " "

        If Trim(mCurrMonth).Length = 0 Then

            Exit Sub
        End If

        If Trim(mCurrYear).Length = 0 Then
            Exit Sub
        End If

        ' The year is shown exactly as passed in, with no era adjustment.
        GridViewCalendar.GroupPanelText = ThaiMonth(mCurrMonth) & " " & mCurrYear

        Try

            Cursor.Current = Cursors.WaitCursor

            SetTempCal()

            ' The connection stays open for the whole build, including every Chkstatus call in the
            ' second pass. It is closed both at the end of the Try and again in Finally.
            With myConn

                ' A connection that is already open is closed first, so the connection string is
                ' assigned to a closed connection and Open starts a fresh session.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With


            mmethodDate_Start = mCurrYear
            mmethoddate = mCurrMonth
            mmethodDate_End = "1"
            
            Try
                ' The string is turned into a Date by implicit conversion under the current
                ' culture, so the day-first order and the meaning of the year depend on that
                ' culture. For example, month "5" and year "2567" give "1/5/2567".
                mDate = mmethodDate_End & "/" & mmethoddate & "/" & mmethodDate_Start

            Catch ex As Exception

                ' If the conversion failed, mDate was never assigned and still holds its initial
                ' value. This fallback sets mDate_Start to the last day of mDate's month, first
                ' bringing a year above 2500 down by 543.
                mdd_i = mDate.Year
                If mdd_i > 2500 Then

                    mdd_i = mdd_i - 543

                End If

                ' The February leap check is only "year divisible by 4". Any other month takes its
                ' length from DateTime.DaysInMonth.
                If mDate.Month = 2 And mdd_i Mod 4 = 0 Then

                    mDate_Start = "29" & "/" & mDate.Month.ToString & "/" & mdd_i

                Else

                    mDate_Start = DateTime.DaysInMonth(mDate.Year(), mDate.Month()).ToString() & "/" & mDate.Month.ToString & "/" + mdd_i

                End If

            End Try


            ' Six passes are enough for any month. A 31-day month that starts on a Sunday needs
            ' six rows: Sun=1, then 2 to 29 over four full rows, then 30 and 31.
            For j = 1 To 6

                ' Converts between eras by 543 in whichever direction the parsed year points. For
                ' example, 2024 gives mDate_Str 2567, and 2567 gives 2024. A year of exactly 2500
                ' matches neither test and keeps the previous value of mDate_Str.
                If mDate.Year < 2500 Then

                    mDate_Str = mDate.Year + 543

                End If


                If mDate.Year > 2500 Then

                    mDate_Str = mDate.Year - 543

                End If

                Try

                    ' On the first pass mDate_Start has not been assigned yet, so its Day is 1 and
                    ' this yields the first of the month. On later passes it keeps the day the
                    ' previous row stopped at, for example 8 after a first row of 1 to 7, and
                    ' re-anchors it to the same month and era-adjusted year.
                    mDate_Start = mDate_Start.Day.ToString & "/" & mmethoddate & "/" & mDate_Str.ToString
                Catch ex As Exception


                    ' If the rebuilt date does not convert, mDate_Start falls back to the last day
                    ' of mDate's month, with the same era and leap handling as the first fallback.
                    mDay_End = mDate.Year

                    If mDay_End > 2500 Then
                        mDay_End = mDay_End - 543
                    End If

                    If mDate.Month = 2 And mDay_End Mod 4 = 0 Then

                        mDate_Start = "29" & "/" & mDate.Month.ToString & "/" & mDay_End

                    Else

                        mDate_Start = DateTime.DaysInMonth(mDate.Year(), mDate.Month()).ToString & "/" & mDate.Month.ToString & "/" & mDay_End.ToString

                    End If

                End Try


                ' The Thai weekday name, compared below, from the day of the week: Mono's Thai
                ' culture has no day names for Format(mDate_Start, "dddd") to give.
                mDayofWeek = Split("อาทิตย์,จันทร์,อังคาร,พุธ,พฤหัสบดี,ศุกร์,เสาร์", ",")(mDate_Start.DayOfWeek)

                Try
                    ' mDate_End is the last day of the month, with the day count taken from
                    ' mDate's year and month and the year text from mDate_Str. A failed conversion
                    ' is swallowed and leaves mDate_End at its previous value.
                    mDate_End = DateTime.DaysInMonth(mDate.Year(), mDate.Month()).ToString & "/" & mDate.Month.ToString & "/" & mDate_Str.ToString

                Catch ex As Exception

                End Try

                ' Exactly one of the seven weekday blocks runs per pass, chosen by the weekday of
                ' mDate_Start. After the first row every later row begins on a Monday, so from
                ' then on only this block runs.
                If mDayofWeek = "จันทร์" Then

                    If mDate_Start <= mDate_End Then

                        ' Each cell below checks mDate_Start against mDate_End again, so the final
                        ' row stops at the month's last day and leaves later columns unset.
                        GridViewCalendar.AddNewRow()

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), mDate_Start.Day)
                            ' Every filled cell advances mDate_Start by one day. When the month is
                            ' done, mDate_Start is therefore the day after mDate_End.
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                    End If

                End If

                ' A month starting on Tuesday gets one empty Monday cell; each later block pads
                ' one more column. For example, a Wednesday start gives Mon and Tue blank and
                ' Wed=1 through Sun=5, and the next row starts with Mon=6.
                If mDayofWeek = "อังคาร" Then

                    If mDate_Start <= mDate_End Then

                        GridViewCalendar.AddNewRow()

                        ' Padding cells get an empty string rather than being left unset. The
                        ' second pass trims these to length 0 and skips them.
                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), "")

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                    End If

                End If


                If mDayofWeek = "พุธ" Then

                    If mDate_Start <= mDate_End Then

                        GridViewCalendar.AddNewRow()

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), "")

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                    End If

                End If

                If mDayofWeek = "พฤหัสบดี" Then

                    If mDate_Start <= mDate_End Then

                        GridViewCalendar.AddNewRow()

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), "")

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                    End If

                End If

                If mDayofWeek = "ศุกร์" Then

                    If mDate_Start <= mDate_End Then

                        GridViewCalendar.AddNewRow()

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), "")

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                    End If

                End If

                If mDayofWeek = "เสาร์" Then

                    If mDate_Start <= mDate_End Then

                        GridViewCalendar.AddNewRow()

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), "")

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                    End If

                End If

                ' A month starting on Sunday pads Monday through Saturday, so its first row holds
                ' only day 1.
                If mDayofWeek = "อาทิตย์" Then

                    If mDate_Start <= mDate_End Then

                        GridViewCalendar.AddNewRow()

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), "")

                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), "")

                        If mDate_Start <= mDate_End Then

                            GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mDate_Start.Day)
                            mDate_Start = DateAdd(DateInterval.Day, 1, mDate_Start)
                        End If

                    End If

                End If

                ' The day names are all seven values the Split table can yield, so the exit test
                ' runs after every row.
                If mDayofWeek = "จันทร์" Or mDayofWeek = "อังคาร" Or mDayofWeek = "พุธ" Or mDayofWeek = "พฤหัสบดี" _
                    Or mDayofWeek = "ศุกร์" Or mDayofWeek = "เสาร์" Or mDayofWeek = "อาทิตย์" Then

                    ' Exits as soon as the month is fully written; otherwise the next pass builds
                    ' another row starting from the day after the last one filled.
                    If mDate_Start > mDate_End Then
                        Exit For

                    End If

                End If

            Next

            ' The second pass reads cells through the focused row, so focus must start at the
            ' first row before stepping down with MoveNext.
            GridViewCalendar.MoveFirst()

            Dim mvalue_mon As String = ""
            Dim mvalue_tue As String = ""
            Dim mvalue_wed As String = ""
            Dim mvalue_thu As String = ""
            Dim mvalue_fri As String = ""
            Dim mvalue_sat As String = ""
            Dim mvalue_sun As String = ""


            ' Walks every row once. In each row, each non-null, non-empty cell is replaced by its
            ' trimmed day text followed by whatever Chkstatus returns for that day number.
            For j = 0 To GridViewCalendar.RowCount - 1

                ' Cells the first loop never reached, after the month's last day, are DBNull and
                ' are skipped by this check. The padding cells hold empty strings and are skipped
                ' by the length test.
                If Not IsDBNull(GridViewCalendar.GetFocusedRowCellValue("Mon")) Then

                    mvalue_mon = Trim(GridViewCalendar.GetFocusedRowCellValue("Mon"))

                    If mvalue_mon.Length > 0 Then
                        ' The day number has already been converted to text by Trim, and that text
                        ' is what is passed to Chkstatus and joined in front of its result.
                        GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Mon"), mvalue_mon & Chkstatus(mvalue_mon))
                     End If

                End If

                If Not IsDBNull(GridViewCalendar.GetFocusedRowCellValue("Tue")) Then

                    mvalue_tue = Trim(GridViewCalendar.GetFocusedRowCellValue("Tue"))

                    If mvalue_tue.Length > 0 Then GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Tue"), mvalue_tue & Chkstatus(mvalue_tue))

                End If

                If Not IsDBNull(GridViewCalendar.GetFocusedRowCellValue("Wed")) Then

                    mvalue_wed = Trim(GridViewCalendar.GetFocusedRowCellValue("Wed"))

                    If mvalue_wed.Length > 0 Then GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Wed"), mvalue_wed & Chkstatus(mvalue_wed))

                End If

                If Not IsDBNull(GridViewCalendar.GetFocusedRowCellValue("Thu")) Then

                    mvalue_thu = Trim(GridViewCalendar.GetFocusedRowCellValue("Thu"))

                    If mvalue_thu.Length > 0 Then GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Thu"), mvalue_thu & Chkstatus(mvalue_thu))

                End If

                If Not IsDBNull(GridViewCalendar.GetFocusedRowCellValue("Fri")) Then

                    mvalue_fri = Trim(GridViewCalendar.GetFocusedRowCellValue("Fri"))

                    If mvalue_fri.Length > 0 Then GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Fri"), mvalue_fri & Chkstatus(mvalue_fri))

                End If

                If Not IsDBNull(GridViewCalendar.GetFocusedRowCellValue("Sat")) Then

                    mvalue_sat = Trim(GridViewCalendar.GetFocusedRowCellValue("Sat"))

                    If mvalue_sat.Length > 0 Then GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sat"), mvalue_sat & Chkstatus(mvalue_sat))

                End If

                If Not IsDBNull(GridViewCalendar.GetFocusedRowCellValue("Sun")) Then

                    mvalue_sun = Trim(GridViewCalendar.GetFocusedRowCellValue("Sun"))

                    If mvalue_sun.Length > 0 Then GridViewCalendar.SetFocusedRowCellValue(GridViewCalendar.Columns("Sun"), mvalue_sun & Chkstatus(mvalue_sun))

                End If

                ' Moves focus to the next row so the next iteration works on it.
                GridViewCalendar.MoveNext()

            Next


            ' Leaves the first week focused once every cell has been rewritten.
            GridViewCalendar.MoveFirst()

            myConn.Close()

        Catch ex As Exception
            ' Any error from the connection, the date conversions outside the inner Try blocks, or
            ' the grid calls lands here, and the grid keeps whatever rows were already added.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            ' Runs on success and on error alike, so the wait cursor never stays on after the
            ' method returns.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub


End Class
