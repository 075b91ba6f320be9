Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

''' <summary>Quotations, tasks, tracks and service cards, from the main window.</summary>
Public Class DocumentTests

    ''' <summary>Picks the first row of a seek dialog after its search button, as a double-click does.</summary>
    Private Sub PickFirst(ByVal xDialog As Form, ByVal xGridView As Object)
        ' Controls.Find searches nested containers, and Single() requires exactly one Button named
        ' BtnSeek. Row handle 0 is the first result, which the double-click returns to the calling
        ' screen.
        xDialog.Controls.Find("BtnSeek", True).OfType(Of Button)().Single().PerformClick()
        xGridView.FocusedRowHandle = 0
        Raise(xGridView, "OnDoubleClick")
    End Sub

    ''' <summary>The report of the preview window the last print opened; the window is closed.</summary>
    Private Function Preview() As StiReport
        ' Exactly one preview must be open. It is closed before the report is returned, and the
        ' report is still read afterwards.
        Dim xForm As StiReportForm = Application.OpenForms.OfType(Of StiReportForm)().Single()
        xForm.Close()
        Return xForm.Report
    End Function

    ''' <summary>The one row of a query, its values joined by "|".</summary>
    Private Function Row(ByVal xSql As String) As String
        ' Single() requires exactly one row. Values are formatted with the invariant culture, so
        ' decimals read "250.00" on any machine, and a null cell gives "".
        Return String.Join("|", Rows(xSql).Rows.Cast(Of DataRow).Single().ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
    End Function

    Private Function TableRows(ByVal xReport As StiReport, ByVal xTable As String) As Integer
        ' The table is looked up in every data set. A missing name yields Nothing, so Single()
        ' requires exactly one data set to hold it.
        Return xReport.DataSets.Select(Function(d) d.Tables(xTable)).Single(Function(t) t IsNot Nothing).Rows.Count
    End Function

    Private Sub Ticket()
        ' Seeds call-center ticket C001, dated today, for customer C01.
        Exec("Insert Into Callcenterhead(Docno,Days,Arcode,Artitle,Arname,Araddr1,Artel,Callstatus,Remoteservice) " &
             "Values ('C001',CURDATE(),'C01','Mr','Acme Ltd','1 Main Road','02-123456','1','1')")
    End Sub

    <Fact>
    Public Sub QuotationWithTwoLinesSavesItsTotalsAndIsFoundAndPrinted()
        Ui(Sub()
               Fresh()
               ' The prices 100 and 50 are used for the line amounts below.
               Exec("Insert Into Stcode(Stcode,Stdes,Stcount,Commission,Price) Values ('S1','Desk','pc','1',100),('S2','Chair','pc','1',50)")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnQuotation.PerformClick()
                   Dim f As Frm_quotation = xMain.MdiChildren.OfType(Of Frm_quotation)().Single()
                   f.TxtArname.Text = "Acme Ltd"
                   Press(f, Keys.F2)
                   Assert.Equal("ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Quotationhead").Rows.Count)

                   f.BtnAutorun.PerformClick()
                   ' Tax type index 1 is stored as "2".
                   f.ComboTaxtype.SelectedIndex = 1
                   Dim xLines(,) As Object = {{"S1", 2}, {"S2", 1}}
                   For i = 0 To 1
                       f.GridViewDetail.FocusedRowHandle = i
                       f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Stcode"), xLines(i, 0))
                       f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Quan"), xLines(i, 1))
                   Next
                   ' 2 × 100 + 1 × 50 gives 250. The tax is 250 × 0.07 = 17.5, and the total is
                   ' 267.5.
                   Assert.Equal({250D, 17.5D, 267.5D}, {f.TxtTotalamount.Value, f.TxtTotaltax.Value, f.TxtTotalall.Value})
                   Press(f, Keys.F2)
                   ' The head row stores the totals, and the quotation counter reads 1 after its
                   ' first use.
                   Assert.Equal("00001|Acme Ltd|2|250.00|17.50|267.50|1", Row("Select h.Docno,Arname,Taxtype,Totalamount,Totaltax,Totalall,Quotationdocrun From Quotationhead h,Docno"))
                   ' Each line's amount is its quantity times its price: 2 × 100 = 200.00 and 1 ×
                   ' 50 = 50.00.
                   Assert.Equal("S1|200.00|S2|50.00", Row("Select GROUP_CONCAT(Stcode,'|',Amount Order By Item Separator '|') From Quotationdetail"))

                   OnForm(Of Frm_seekquotation)(Sub(s)
                                                     ' The second radio button searches by document
                                                     ' number.
                                                     s.RadioButton2.Checked = True
                                                     s.TxtSeek.Text = "00001"
                                                     PickFirst(s, s.GridView)
                                                 End Sub)
                   f.BtnSeek.PerformClick()
                   Assert.Equal({"00001", "Acme Ltd"}, {f.TxtDocno.Text, f.TxtArname.Text})
                   Assert.Equal(267.5D, f.TxtTotalall.Value)
                   Assert.Equal(2, f.GridViewDetail.RowCount)

                   Press(f, Keys.F5)
                   Dim xReport As StiReport = Preview()
                   Assert.EndsWith("Rep_quotationtax.mrt", xReport.ReportFile)
                   ' The report's Thaibaht value must equal this exact string.
                   Assert.Equal("สองร้อยหกสิบเจ็ดบาทห้าสิบสตางค์", xReport("Thaibaht"))
                   Assert.Equal({1, 2}, {TableRows(xReport, "Quotationhead"), TableRows(xReport, "Quotationdetail")})
                   f.TxtComments.Text = "Bob's offer"
                   f.GridViewDetail.FocusedRowHandle = 0
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Stdes"), "Desk's top")
                   Press(f, Keys.F2)
                   ' Apostrophes in both the head and a line must be stored as typed.
                   Assert.Equal("Bob's offer|Desk's top", Row("Select Comments,Stdes From Quotationhead h Join Quotationdetail d On d.Docno=h.Docno And d.Item=1"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub TaskTakesTheCustomerOfATicketOrAppointmentAndIsFoundAndPrinted()
        Ui(Sub()
               Fresh()
               Ticket()
               Exec("Insert Into Arappointhead(Docno,Days,Arcode,Arname) Values ('A001',CURDATE(),'C07','Appointed Co')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnCellcenter.PerformClick()
                   Dim c As Frm_callcenter = xMain.MdiChildren.OfType(Of Frm_callcenter)().Single()
                   c.TxtDocno.Text = "C001"
                   Raise(c.TxtDocno, "OnLeave", EventArgs.Empty)
                   Dim xShown As String = Nothing
                   ' Opens the task screen from a button, records the customer name and reference
                   ' it shows, and saves one task with a detail line. When xTyped is set, it types
                   ' that number and saves again. The screen is closed in Finally, and WaitFor
                   ' blocks until the task screen has reported and closed.
                   Dim xTask = Sub(xButton As Button, xTyped As String)
                                   xShown = Nothing
                                   OnForm(Of Frm_task)(Sub(t)
                                                           Try
                                                               xShown = t.TxtArname.Text & "|" & t.TxtRefdoc.Text
                                                               t.BtnAutorun.PerformClick()
                                                               t.TxtTasksubject.Text = "Deliver the desk"
                                                               t.GridViewDetail.FocusedRowHandle = 0
                                                               t.GridViewDetail.SetFocusedRowCellValue(t.GridViewDetail.Columns("Taskdes"), "Pack it")
                                                               t.ToolStripSave.PerformClick()
                                                               ' The second save with a typed number stores another
                                                               ' task, so both "00001" and "T-9" exist afterwards.
                                                               If xTyped <> "" Then t.TxtDocno.Text = xTyped : t.ToolStripSave.PerformClick()
                                                           Finally
                                                               t.Close()
                                                           End Try
                                                       End Sub)
                                   xButton.PerformClick()
                                   WaitFor(Function() xShown IsNot Nothing AndAlso Application.OpenForms.OfType(Of Frm_task)().Count = 0)
                               End Sub
                   xTask(c.BtnTask, "T-9")
                   Assert.Equal("Acme Ltd|C001", xShown)
                   Assert.Equal("00001,T-9", Row("Select Group_concat(Docno Order By Docno) From Taskhead"))
                   ' Row needs exactly one joined row, so only one of the two tasks has a detail
                   ' line. That task took its reference, type 1, and its customer from the ticket.
                   Assert.Equal("00001|1|C001|C01|Acme Ltd|1 Main Road|Pack it", Row("Select h.Docno,Refdoctype,Refdoc,Arcode,Arname,Araddr1,d.Taskdes From Taskhead h Join Taskdetail d On d.Docno=h.Docno"))

                   ' From the appointment the task keeps its number.
                   xMain.ToolsBtnArcode.PerformClick()
                   Raise(Child(Of Frm_arcode)(xMain).GridViewArappoint, "OnDoubleClick")
                   Dim a As Frm_arappoint = Child(Of Frm_arappoint)(xMain)
                   a.TxtDocno.Text = "A001"
                   Raise(a.TxtDocno, "OnLeave", EventArgs.Empty)
                   ' No number is typed here, so the task keeps the automatic number "00002".
                   xTask(a.BtnTask, "")
                   Assert.Equal("Appointed Co|A001", xShown)
                   ' Reference type 2 is the appointment, and its customer code comes from the
                   ' appointment row.
                   Assert.Equal("2|A001|C07", Row("Select Refdoctype,Refdoc,Arcode From Taskhead Where Docno='00002'"))

                   xMain.ToolsBtnTask.PerformClick()
                   Dim f As Frm_task = xMain.MdiChildren.OfType(Of Frm_task)().Single()
                   f.ComboRefdoctype.SelectedIndex = 1
                   f.TxtRefdoc.Text = "A001"
                   ' Index 1 with A001 looks up the appointment's customer when the box is left.
                   Raise(f.TxtRefdoc, "OnLeave", EventArgs.Empty)
                   Assert.Equal("C07|Appointed Co", f.TxtArcode.Text & "|" & f.TxtArname.Text)
                   ' F3 with no document loaded is refused with a message.
                   Press(f, Keys.F3)
                   Assert.Equal("ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !", Messages.Last())
                   OnForm(Of Frm_seektask)(Sub(s) PickFirst(s, s.GridView))
                   f.BtnSeekCallcenter.PerformClick()
                   Assert.Equal({"00001", "Acme Ltd", "Deliver the desk"}, {f.TxtDocno.Text, f.TxtArname.Text, f.TxtTasksubject.Text})
                   Press(f, Keys.F5)
                   Dim xReport As StiReport = Preview()
                   Assert.EndsWith("Rep_task.mrt", xReport.ReportFile)
                   Assert.Equal(1, TableRows(xReport, "View_task"))
                   ' A file row with a description but no path (a null cell) is saved by the edit.
                   f.GridViewFile.AddNewRow()
                   f.GridViewFile.SetFocusedRowCellValue(f.GridViewFile.Columns("Taskfileitem"), 1)
                   f.GridViewFile.SetFocusedRowCellValue(f.GridViewFile.Columns("Taskfiledes"), "Floor plan")
                   Press(f, Keys.F2)
                   ' MySQL CONCAT returns NULL if any argument is NULL. The expected text
                   ' therefore shows that the path was saved as an empty string.
                   Assert.Equal("Floor plan|", Row("Select Concat(Taskfiledes,'|',Taskfilepath) From Taskfile Where Docno='00001'"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub TrackOfATicketSavesItsDetailAndIsFoundAndPrinted()
        Ui(Sub()
               Fresh()
               Ticket()
               Exec("Insert Into Trackcode(Trackcode,Trackdes,Opportunities) Values ('01','Offer sent',50)")
               Dim xMain As Frm_main = StartMain()
               Try
                   ' The track screen opens from BtnQ3. Leaving the reference box loads the
                   ' ticket's customer and the current user.
                   xMain.BtnQ3.PerformClick()
                   Dim f As Frm_track = xMain.MdiChildren.OfType(Of Frm_track)().Single()
                   f.TxtRefdoc.Text = "C001"
                   Raise(f.TxtRefdoc, "OnLeave", EventArgs.Empty)
                   Assert.Equal({"Acme Ltd", myUserCode}, {f.TxtArname.Text, f.TxtUsercode.Text})
                   f.TxtTrackcode.Text = "01"
                   ' Leaving the track code box copies that code's opportunity percentage.
                   Raise(f.TxtTrackcode, "OnLeave", EventArgs.Empty)
                   Assert.Equal(50D, f.TxtOpportunities.Value)
                   f.GridViewDetail.FocusedRowHandle = 0
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Part"), "Called, will order")
                   ' A line added in the grid with its date only has no Part and is not saved.
                   f.GridViewDetail.AddNewRow()
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Trackday"), Date.Today)
                   Press(f, Keys.F2)
                   ' The save is refused while the opportunity value is empty, and nothing is
                   ' written.
                   Assert.Equal("ไม่มีการป้อนมูลค่า โปรดตรวจสอบ ! ", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Trackhead").Rows.Count)

                   f.TxtOppvalue.Value = 90000
                   Press(f, Keys.F2)
                   ' Single() shows that only the line with a Part was saved. DATEDIFF giving 2
                   ' means the last day is set two days after today.
                   Assert.Equal("C001|Acme Ltd|01|Y|90000.00|2|Called, will order", Row("Select h.Refdoc,Arname,Trackcode,Trackstatus,Oppvalue,DATEDIFF(Lastday,CURDATE()),Part From Trackhead h Join Trackdetail d On d.Refdoc=h.Refdoc"))

                   OnForm(Of Frm_seektrack)(Sub(s)
                                                 ' The ninth radio button searches by reference, and
                                                 ' "C00" is a partial match for C001.
                                                 s.RadioButton9.Checked = True
                                                 s.TxtSeek.Text = "C00"
                                                 PickFirst(s, s.GridView)
                                             End Sub)
                   f.BtnSeekTrack.PerformClick()
                   Assert.Equal({"C001", "Acme Ltd"}, {f.TxtRefdoc.Text, f.TxtArname.Text})
                   Assert.Equal(90000D, f.TxtOppvalue.Value)
                   Press(f, Keys.F5)
                   Dim xReport As StiReport = Preview()
                   Assert.EndsWith("Rep_track.mrt", xReport.ReportFile)
                   Assert.Equal(1, TableRows(xReport, "View_track"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub ServiceCardSavesItsLinesAndIsFoundAndPrinted()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnServicecard.PerformClick()
                   Dim f As Frm_servicecard = xMain.MdiChildren.OfType(Of Frm_servicecard)().Single()
                   f.TxtArname.Text = "Acme Ltd"
                   f.GridViewDetail.FocusedRowHandle = 0
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Description"), "Clean the printer")
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Servicemoney"), 500)
                   Press(f, Keys.F2)
                   ' The save is refused without a document number, even though a line is filled
                   ' in.
                   Assert.Equal("ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Servicecardhead").Rows.Count)

                   f.TxtDocno.Text = "SC001"
                   f.TxtDaybegincontract.DateTime = New Date(2025, 1, 1)
                   f.TxtDayendcontract.DateTime = New Date(2025, 12, 31)
                   Press(f, Keys.F2)
                   Assert.Equal("SC001|Acme Ltd|Clean the printer|500.00", Row("Select h.Docno,Arname,Description,Servicemoney From Servicecardhead h Join Servicecarddetail d On d.Docno=h.Docno"))

                   ' The opened card shows its contract period, and saving it again keeps it.
                   OnForm(Of Frm_seekservicecard)(Sub(s) PickFirst(s, s.GridView))
                   f.BtnSeekCallcenter.PerformClick()
                   Assert.Equal({"SC001", "Acme Ltd"}, {f.TxtDocno.Text, f.TxtArname.Text})
                   ' Only the date part is compared, so time values in the pickers do not matter.
                   Assert.Equal({New Date(2025, 1, 1), New Date(2025, 12, 31)}, {f.TxtDaybegincontract.DateTime.Date, f.TxtDayendcontract.DateTime.Date})
                   Assert.Equal(1, f.GridViewDetail.RowCount)
                   Press(f, Keys.F5)
                   Dim xReport As StiReport = Preview()
                   Assert.EndsWith("Rep_servicecard.mrt", xReport.ReportFile)
                   Assert.Equal(1, TableRows(xReport, "View_servicecard"))
                   Press(f, Keys.F2)
                   ' The second save keeps the contract period that was loaded with the card.
                   Assert.Equal("2025-01-01|2025-12-31", Row("Select Date_Format(Daybegincontract,'%Y-%m-%d'),Date_Format(Dayendcontract,'%Y-%m-%d') From Servicecardhead"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
