Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

''' <summary>Appointments: an appointment, the calendar, the search and today's items.</summary>
Public Class AppointTests

    ''' <summary>An appointment of 'admin' at 09:00 on the day, with one item.</summary>
    Private Sub Appointment(ByVal xDay As Date)
        ' The date goes into the SQL text through the invariant culture, so it stays a Gregorian
        ' yyyy-MM-dd even while a test runs under th-TH, whose default calendar is the Thai
        ' Buddhist one.
        Exec("Insert Into Arappointhead(Docno,Days,Times,Subject,Arcode,Arname,Appointstatus,Usercode,Policylevel) Values ('AP1','" &
             xDay.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "','09:00','Demo','C01','Acme Ltd','A','admin','1')")
        ' One detail row, item 1, under the same document number 'AP1' as the head row.
        Exec("Insert Into Arappointdetail(Docno,AppointItem,Appointdetail) Values ('AP1',1,'Bring the price list')")
    End Sub

    ''' <summary>
    ''' Covers the whole path of one appointment: a refused blank save, a save with detail and
    ''' policy rows, a save under a typed number, the calendar's month and day views, the printed
    ''' screen, and an edit reopened from the calendar.
    ''' </summary>
    <Fact>
    Public Sub AppointmentForACustomerIsSavedShownOnTheCalendarDayAndEdited()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Arcode(Arcode,Arname,Artel) Values ('C01','Acme Ltd','02-123456')")
               ' The thread culture is switched to th-TH here and put back in the Finally block,
               ' so a failing assertion can't leave it set for the tests that run after this one.
               Dim xCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
               Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
               ' The 15th exists in every month and lies in the current month, so the calendar
               ' shows it when it opens, without any month or year change.
               Dim xDay As New Date(Now.Year, Now.Month, 15)
               Dim xMain As Frm_main = StartMain()
               Try
                   ' A blank appointment from the customer's appointment tab.
                   xMain.ToolsBtnArcode.PerformClick()
                   Raise(Child(Of Frm_arcode)(xMain).GridViewArappoint, "OnDoubleClick")
                   Dim f As Frm_arappoint = Child(Of Frm_arappoint)(xMain)
                   ' F2 on the blank form is refused: the message is checked and no head row may
                   ' have been written.
                   Press(f, Keys.F2)
                   Assert.Equal("ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Arappointhead").Rows.Count)

                   ' Autorun fills the document number ('00001' below); leaving the customer box
                   ' looks up the Arcode row inserted above and fills the name.
                   f.BtnAutorun.PerformClick()
                   f.TxtArcode.Text = "C01"
                   Raise(f.TxtArcode, "OnLeave", EventArgs.Empty)
                   Assert.Equal("Acme Ltd", f.TxtArname.Text)
                   f.TxtDays.DateTime = xDay
                   f.ComboTimes.Text = "09:00"
                   f.TxtSubject.Text = "Demo"
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Appointdetail"), "Bring the price list")
                   f.GridViewPolicy.SetFocusedRowCellValue(f.GridViewPolicy.Columns("Personcode"), "admin")
                   Press(f, Keys.F2)
                   ' Days is compared as text through Date_Format, so the check doesn't depend on
                   ' how the driver returns a date under th-TH.
                   Assert.Equal({"00001", "Acme Ltd", "09:00", CheckDate(xDay), "admin"},
                                Rows("Select Docno,Arname,Times,Date_Format(Days,'%Y-%m-%d'),Usercode From Arappointhead").Rows(0).ItemArray)
                   Assert.Equal("Bring the price list", Rows("Select Appointdetail From Arappointdetail Where Docno='00001'").Rows(0)(0))
                   ' The person name isn't typed anywhere: the save takes it from the person
                   ' record of 'admin'.
                   Assert.Equal("Administrator", Rows("Select Personname From Arappointpolicy Where Personcode='admin'").Rows(0)(0))
                   ' A typed number and the next day save a second head row under 'AP-9'.
                   f.TxtDocno.Text = "AP-9" : f.TxtDays.DateTime = xDay.AddDays(1) : Press(f, Keys.F2)
                   Assert.Equal(1, Rows("Select * From Arappointhead Where Docno='AP-9'").Rows.Count)
                   f.Close()

                   ' The calendar marks the day; its button in the month view lists it and shows the day.
                   xMain.ToolsBtnArappoint.PerformClick()
                   Dim c As Frm_calendar = Child(Of Frm_calendar)(xMain)
                   c.TabControl.SelectedIndex = 1
                   ' Labels Lb01 to Lb37 are searched for the one captioned '15.'; its button
                   ' shares the label's suffix, e.g. 'Lb17' gives Mid(…, 3) = '17' and so 'Btn17'.
                   Dim xLabel As Label = Enumerable.Range(1, 37).Select(Function(i) CType(c.Controls.Find("Lb" & i.ToString("00"), True)(0), Label)).First(Function(l) l.Text = "15.")
                   Dim xButton As Button = c.Controls.Find("Btn" & Mid(xLabel.Name, 3), True)(0)
                   Assert.Equal("09:00 Demo", xButton.Text.Trim())
                   xButton.PerformClick()
                   ' The button's click switches to the day view, TabPage1.
                   Assert.Same(c.TabPage1, c.TabControl.SelectedTab)
                   ' Row 6 of the day grid is the slot that should hold the 09:00 appointment.
                   c.GridViewCurrday.FocusedRowHandle = 6
                   Assert.Equal({"09:00", "00001"}, {c.GridViewCurrday.GetFocusedRowCellValue("Times"), c.GridViewCurrday.GetFocusedRowCellValue("Docno")})

                   ' F5 prints the screen (a preview here); a double-click on the slot opens the
                   ' appointment through the main window, where a change is saved.
                   Press(c, Keys.F5)
                   ' The screen print opens its preview window without waiting, so the test polls
                   ' for the form that PrintForm names 'PrintFormPreview' and then closes it.
                   WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "PrintFormPreview"))
                   Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Name = "PrintFormPreview").Close()
                   Raise(c.GridViewCurrday, "OnDoubleClick")
                   f = Child(Of Frm_arappoint)(xMain)
                   Assert.Equal("00001", f.TxtDocno.Text)
                   f.TxtSubject.Text = "Demo and contract"
                   ' A file row with a description but no path (a null cell) is saved too.
                   f.GridViewFile.AddNewRow()
                   f.GridViewFile.SetFocusedRowCellValue(f.GridViewFile.Columns("Attnfileitem"), 1)
                   f.GridViewFile.SetFocusedRowCellValue(f.GridViewFile.Columns("Attnfiledes"), "Contract")
                   Press(f, Keys.F2)
                   Assert.Equal("Demo and contract", Rows("Select Subject From Arappointhead").Rows(0)(0))
                   ' The null path comes back as an empty string, which shows the row was saved
                   ' rather than skipped.
                   Assert.Equal({"Contract", ""}, Rows("Select Attnfiledes,Attnfilepath From Arappointfile Where Docno='00001'").Rows(0).ItemArray)
                   ' Saving again replaces the detail rows instead of adding to them: there is
                   ' still only one.
                   Assert.Equal(1, Rows("Select * From Arappointdetail").Rows.Count)
                   ' The log holds two rows for '00001' in item order, 'A' from the first save and
                   ' then 'E' from the edit.
                   Assert.Equal({"A", "E"}, Rows("Select Eventdata From Programlog Where Refdoc='00001' Order By Item").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
               Finally
                   Thread.CurrentThread.CurrentCulture = xCulture
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    ''' <summary>
    ''' Checks a date that needs a sixth week row: August 2026 begins on a Saturday, so Monday the
    ''' 31st falls in row index 5.
    ''' </summary>
    <Fact>
    Public Sub CalendarMarksAnAppointmentInTheSixthWeekRow()
        Ui(Sub()
               Fresh()
               ' The appointment date is fixed rather than relative to today, because only a month
               ' like this one reaches the sixth row.
               Appointment(New Date(2026, 8, 31))
               Dim xCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
               Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnArappoint.PerformClick()
                   Dim c As Frm_calendar = Child(Of Frm_calendar)(xMain)
                   ' Under th-TH the year is typed in the Buddhist era: 2026 + 543 = 2569; month
                   ' index 7 is August, counting from 0 for January.
                   c.TxtCurryear.Text = "2569"
                   c.ComboCurrmonth.SelectedIndex = 7
                   ' Leaving the year box is what makes the calendar reload for the year and month
                   ' just set.
                   Raise(c.TxtCurryear, "OnLeave", EventArgs.Empty)
                   Assert.Equal("31.", c.GridViewCalendar.GetRowCellValue(5, "Mon"))
                   c.TabControl.SelectedIndex = 1
                   ' Lb36 and Btn36 begin a sixth row of seven (5 × 7 + 1), and the button carries
                   ' the time and subject of the appointment.
                   Assert.Equal({"31.", "09:00 Demo"}, {c.Lb36.Text, c.Btn36.Text.Trim()})
               Finally
                   Thread.CurrentThread.CurrentCulture = xCulture
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub SeekFindsTheAppointmentByDateRangeAndItPrints()
        Ui(Sub()
               Fresh()
               ' The appointment lies three days back and the search starts seven days back, so
               ' the range takes it in.
               Appointment(Now.Date.AddDays(-3))
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnArcode.PerformClick()
                   Raise(Child(Of Frm_arcode)(xMain).GridViewArappoint, "OnDoubleClick")
                   Dim f As Frm_arappoint = Child(Of Frm_arappoint)(xMain)
                   ' The search steps are set up before the button click at 410 opens the search
                   ' form; they pick the first row found.
                   OnForm(Of Frm_seekarappoint)(Sub(s)
                                                    s.TxtBeginday.DateTime = Now.Date.AddDays(-7)
                                                    s.BtnSeek.PerformClick()
                                                    s.GridView.FocusedRowHandle = 0
                                                    Raise(s.GridView, "OnDoubleClick")
                                                End Sub)
                   f.BtnSeekCallcenter.PerformClick()
                   ' After the pick the form holds 'AP1' and the customer, and its mode, read from
                   ' the caption, is 'E'.
                   Assert.Equal({"AP1", "Acme Ltd", "E"}, {f.TxtDocno.Text, f.TxtArname.Text, ChkMode(f.Text)})
                   Press(f, Keys.F5)
                   Dim xViewer As StiReportForm = Application.OpenForms.OfType(Of StiReportForm)().Single()
                   xViewer.Close()
                   Assert.EndsWith("Rep_arappoint.mrt", xViewer.Report.ReportFile)
                   ' The print registers a single DataSet whose View_arappoint table holds the one
                   ' appointment.
                   Assert.Equal(1, xViewer.Report.DataSets.Single().Tables("View_arappoint").Rows.Count)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub TodaysItemsShowAfterLoginAndOpenQuickSearch()
        Ui(Sub()
               Fresh()
               ' With Showtoday set to 'Y', today's items open by themselves after login; the
               ' appointment dated today makes the count 1.
               Exec("Update Company Set Showtoday='Y'")
               Appointment(Now.Date)
               Dim xMain As Frm_main = StartMain()
               Try
                   Dim t As Frm_showtoday = Child(Of Frm_showtoday)(xMain)
                   Assert.Equal({"1", "0"}, {t.LabelAppoint.Text, t.LabelTask.Text})
                   ' F5 on today's items opens the quick search and disposes the today form.
                   Press(t, Keys.F5)
                   Child(Of Frm_fastdata)(xMain)
                   Assert.True(t.IsDisposed)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub TodaysItemsStayClosedWithoutTheOpenRight()
        Ui(Sub()
               Fresh()
               Exec("Update Company Set Showtoday='Y'")
               ' A Canopen of 'N' for Frm_showtoday in Permission is expected to stop the window
               ' even though Showtoday is 'Y'.
               Exec("Insert Into Permission(Personcode,Formname,Canopen) Values ('admin','Frm_showtoday','N')")
               Dim xMain As Frm_main = StartMain()
               Try
                   ' The pause gives startup time to open the window; the status text then shows
                   ' that startup reached its connected state before the check that it stayed
                   ' closed.
                   Wait(1000)
                   Assert.StartsWith("C-Database Status", xMain.DataStatus.Text)
                   Assert.Empty(xMain.MdiChildren.OfType(Of Frm_showtoday)())
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
