Imports System.Reflection
Imports Stimulsoft.Report

''' <summary>Call-center tickets, phone list and product/service information, from the main window.</summary>
Public Class CallCenterTests

    ''' <summary>Focuses the first row of a grid view and double-clicks it.</summary>
    Private Sub Pick(ByVal xGridView As Object)
        ' The grid view comes in as Object, so these member calls are late-bound, and one helper
        ' serves every form's grid.
        xGridView.FocusedRowHandle = 0
        Raise(xGridView, "OnDoubleClick")
    End Sub

    ''' <summary>The rows of a table in the report the last print previewed (closed here).</summary>
    Private Function Printed(ByVal xTable As String) As Integer
        ' Single throws if no viewer is open or more than one is, so each print has to be read
        ' before the next one is started.
        Dim xForm As StiReportForm = Application.OpenForms.OfType(Of StiReportForm)().Single()
        xForm.Close()
        Return xForm.Report.DataSets.Single().Tables(xTable).Rows.Count
    End Function

    Private Function Cell(ByVal xSql As String) As String
        ' Convert.ToString turns a DBNull cell into an empty string, so a null result compares as
        ' "".
        Return Convert.ToString(Rows(xSql).Rows(0)(0))
    End Function

    <Fact>
    Public Sub TicketWithTwoItemsTakesItsNumberFromDocnoIsFoundAndPrinted()
        Ui(Sub()
               Fresh()
               ' With the prefix 'CC' and a counter of 41, the next autorun number is CC plus 42
               ' padded to five digits: 'CC00042'.
               Rows("Update Docno Set Callcenterdocref='CC',Callcenterdocrun=41")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnCellcenter.PerformClick()
                   Dim f As Frm_callcenter = xMain.MdiChildren.OfType(Of Frm_callcenter)().Single()
                   f.BtnAutorun.PerformClick()
                   Assert.Equal("CC00042", f.TxtDocno.Text)
                   f.TxtArname.Text = "Acme Ltd"
                   f.ComboCallstatus.Text = "N"
                   f.ComboRemote.Text = "Y"
                   For i = 0 To 1
                       f.GridViewDetail.FocusedRowHandle = i
                       f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Calldes"), "Item " & i)
                   Next
                   f.GridViewPolicy.FocusedRowHandle = 0
                   f.GridViewPolicy.SetFocusedRowCellValue(f.GridViewPolicy.Columns("Personcode"), "admin")
                   Press(f, Keys.F2)
                   ' Docno is a one-row table, so the unjoined cross product adds its counter to
                   ' the ticket, and 42 shows that the save moved the counter on.
                   Assert.Equal("Acme Ltd|N|Y|42", Cell("Select Concat_ws('|',Arname,Callstatus,Remoteservice,Callcenterdocrun) From Callcenterhead,Docno Where Docno='CC00042'"))
                   ' The two detail rows come back in item order as number and text pairs: items 1
                   ' and 2 hold the texts of grid rows 0 and 1.
                   Assert.Equal("1|Item 0|2|Item 1", Cell("Select Group_concat(CallItem,'|',Calldes Order By CallItem Separator '|') From Callcenterdetail Where Docno='CC00042'"))
                   Assert.Equal("admin", Cell("Select Personcode From Callcenterpolicy Where Docno='CC00042'"))
                   ' A successful save clears the form, which the next step builds on by typing a
                   ' new ticket from blank.
                   Assert.Equal("", f.TxtDocno.Text)
                   ' A typed number and apostrophes in the name and problem must reach the table
                   ' unchanged; the check query doubles the quote.
                   f.TxtDocno.Text = "CALL-900" : f.TxtArname.Text = "O'Neil" : f.TxtProblemdes.Text = "can't print" : f.ComboCallstatus.Text = "N" : f.ComboRemote.Text = "Y" : Press(f, Keys.F2)
                   Assert.Equal("CALL-900|can't print", Cell("Select Concat(Docno,'|',Problemdes) From Callcenterhead Where Arname='O''Neil'"))

                   ' The search steps run on the search form that the click at 516 opens: F7
                   ' searches for 'Acme' and the first hit is picked.
                   OnForm(Of Frm_seekcallcenter)(Sub(s)
                                                      s.TxtSeek.Text = "Acme"
                                                      Press(s, Keys.F7)
                                                      Pick(s.GridView)
                                                  End Sub)
                   f.BtnSeekCallcenter.PerformClick()
                   Assert.Equal({"CC00042", "Acme Ltd", "N"}, {f.TxtDocno.Text, f.TxtArname.Text, f.ComboCallstatus.Text})
                   Assert.Equal(2, f.GridViewDetail.RowCount)
                   Press(f, Keys.F5)
                   ' The print carries both detail rows of the ticket in View_callcenter.
                   Assert.Equal(2, Printed("View_callcenter"))
                   f.TxtArname.Text = "Acme's" : f.GridViewDetail.FocusedRowHandle = 0
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Calldes"), "Don't ring")
                   Raise(f.BtnAdditemfile, "OnClick", EventArgs.Empty)
                   f.GridViewFile.SetFocusedRowCellValue(f.GridViewFile.Columns("Attnfilepath"), "C:\Bob's\a.pdf")
                   Press(f, Keys.F2)
                   ' Name, first detail and file path, each with an apostrophe, are read back
                   ' through one join to show the edit kept all three.
                   Assert.Equal("Acme's|Don't ring|C:\Bob's\a.pdf", Cell("Select Concat_ws('|',Arname,Calldes,Attnfilepath) From Callcenterhead h Join Callcenterdetail d On d.Docno=h.Docno And CallItem=1 Join Callcenterfile a On a.Docno=h.Docno Where h.Docno='CC00042'"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub HandOnNeedsACustomerNameAndFillsTheQuotationAndTheCallersHistory()
        Ui(Sub()
               Fresh()
               ' Two earlier tickets without a customer code differ by phone, so a history search
               ' by phone should list only 'C1'.
               Exec("Insert Into Callcenterhead(Docno,Days,Arcode,Arname,Artel) Values ('C1',CURDATE(),'','Acme Ltd','02-123456'),('C2',CURDATE(),'','Bolt','02-777-8888')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.BtnQ2.PerformClick()
                   Dim f As Frm_callcenter = xMain.MdiChildren.OfType(Of Frm_callcenter)().Single()
                   ' With no name entered, the task button is refused with a message and no
                   ' Frm_task opens.
                   f.BtnTask.PerformClick()
                   Wait()
                   Assert.Equal("ไม่สามารถบันทึกงานได้เนื่องจากไม่มีการป้อนชื่อ โปรดตรวจสอบ !", Messages.Last())
                   Assert.Empty(Application.OpenForms.OfType(Of Frm_task)())

                   f.TxtArname.Text = "Acme Ltd"
                   f.TxtArtel.Text = "02-123456"
                   Dim xListed As String = Nothing
                   ' The search form records its search text, row count and first document number
                   ' and then closes itself, so the test can check them after the click.
                   OnForm(Of Frm_seeknonarcode)(Sub(s)
                                                     xListed = s.TxtSeek.Text & "|" & s.GridView.RowCount & "|" & s.GridView.GetRowCellValue(0, "Docno")
                                                     s.Close()
                                                 End Sub)
                   f.BtnShowCallhistory.PerformClick()
                   Assert.Equal("02-123456|1|C1", xListed)
                   f.BtnQuotation.PerformClick()
                   ' The quotation form is waited for rather than taken as open right after the
                   ' click; it must carry the caller's name and phone.
                   WaitFor(Function() xMain.MdiChildren.OfType(Of Frm_quotation)().Any())
                   Dim q As Frm_quotation = xMain.MdiChildren.OfType(Of Frm_quotation)().Single()
                   Assert.Equal({"Acme Ltd", "02-123456"}, {q.TxtArname.Text, q.TxtArtel.Text})
                   ' Both customers have a null fax and a null contact title, so the lookup must
                   ' fill the sector and contact without tripping on nulls.
                   Exec("Insert Into Arcode(Arcode,Arfax,Arsectorcode,Policylevel) Values ('A1',NULL,'S1','1'),('A2',NULL,'S2','1'); Insert Into Arcontact(Arcode,Arcontacttitle,Arcontactname) Values ('A1',NULL,'Ann'),('A2',NULL,'Bob')")
                   f.TxtArcontactname.Text = "" : f.TxtArcode.Text = "A1" : Raise(f.TxtArcode, "OnLeave", EventArgs.Empty)
                   Assert.Equal({"S1", "Ann"}, {f.TxtArsectorcode.Text, f.TxtArcontactname.Text})
                   ' The same lookup is repeated with myUserLevel set to 'N' and must still fill
                   ' both boxes.
                   myUserLevel = "N" : f.TxtArcontactname.Text = "" : f.TxtArcode.Text = "A2" : Raise(f.TxtArcode, "OnLeave", EventArgs.Empty)
                   Assert.Equal({"S2", "Bob"}, {f.TxtArsectorcode.Text, f.TxtArcontactname.Text})
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub PhoneListShowsTheCallsAndOpensATicketForOne()
        Ui(Sub()
               Fresh()
               ' The call is dated today, which puts it in the phone list the main window opens.
               Rows("Insert Into Phonelist(Days,Times,Phoneno,Arname) Values (CURDATE(),'09:00','02-123456','O''Neil')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.BtnQ5.PerformClick()
                   Dim p As Frm_showphonelist = xMain.MdiChildren.OfType(Of Frm_showphonelist)().Single()
                   Assert.Equal(1, p.GridView.RowCount)
                   Pick(p.GridView)
                   WaitFor(Function() xMain.MdiChildren.OfType(Of Frm_callcenter)().Any())
                   Dim f As Frm_callcenter = xMain.MdiChildren.OfType(Of Frm_callcenter)().Single()
                   ' The double-clicked call opens a ticket with the caller's name and phone and a
                   ' call status of 'Y'.
                   Assert.Equal({"O'Neil", "02-123456", "Y"}, {f.TxtArname.Text, f.TxtArtel.Text, f.ComboCallstatus.Text})
                   f.TxtDocno.Text = "C001"
                   f.ComboRemote.Text = "N"
                   Press(f, Keys.F2)
                   ' Saving the ticket writes back to the phone list row: the ticket number into
                   ' Refdoc and 'Y' into Callcenteradd.
                   Assert.Equal("C001|Y|O'Neil", Cell("Select Concat(Refdoc,'|',Callcenteradd,'|',Arname) From Phonelist"))

                   ' F4 reloads the list so that it shows the new reference.
                   Press(p, Keys.F4)
                   Assert.Equal("C001", p.GridView.GetRowCellValue(0, "Refdoc"))
                   Press(p, Keys.F5)
                   Assert.Equal(1, Printed("Phonelist"))
                   ' A second call three days old is added before F3.
                   Exec("Insert Into Phonelist(Days,Times,Phoneno,Arname) Values (CURDATE() - Interval 3 Day,'09:00','02-123456','Old call')")
                   Press(p, Keys.F3)
                   Assert.Equal(0, p.GridView.RowCount)
                   ' After F3 the grid is empty and the table holds only the older call: today's
                   ' row is gone, and a call three days old isn't listed.
                   Assert.Equal("Old call", Cell("Select Group_concat(Arname) From Phonelist"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub InformationIsSavedPrintedAndFound()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnCallcenterinfomation.PerformClick()
                   Dim f As Frm_callcenterinformation = xMain.MdiChildren.OfType(Of Frm_callcenterinformation)().Single()
                   f.TxtInfotopic.Text = "Printer setup"
                   f.TxtInfodes.Text = "Install the driver first"
                   ' The path points to a file that doesn't exist, so that opening it later fails
                   ' in a known way.
                   f.TxtInfofilepath.Text = "/no/such/manual.pdf"
                   Press(f, Keys.F2)
                   Assert.Equal("Printer setup|/no/such/manual.pdf", Cell("Select Concat(Infotopic,'|',Infofilepath) From Callcenterinformation"))
                   Press(f, Keys.F5)
                   Assert.Equal(1, Printed("Callcenterinformation"))
                   ' F7 with no search text still finds the saved topic, and the first row is
                   ' picked.
                   OnForm(Of Frm_seekcallcenterinformation)(Sub(s)
                                                                 Press(s, Keys.F7)
                                                                 Pick(s.GridView)
                                                             End Sub)
                   f.BtnSeek.PerformClick()
                   Assert.Equal({"Printer setup", "Install the driver first"}, {f.TxtInfotopic.Text, f.TxtInfodes.Text})

                   xMain.ToolsBtnShowcallcenter.PerformClick()
                   Dim s2 As Frm_showcallcenter = xMain.MdiChildren.OfType(Of Frm_showcallcenter)().Single()
                   ' The search word occurs only in the description, so a match shows that the
                   ' description is searched.
                   s2.TxtSeek.Text = "driver"
                   Press(s2, Keys.F7)
                   Assert.Equal(1, s2.GridView.RowCount)
                   Raise(s2.GridView, "OnClick")
                   ' After the row is selected, F2 tries to open the stored file; because the file
                   ' doesn't exist, the last message is checked by its start.
                   Press(s2, Keys.F2)
                   Assert.Equal("/no/such/manual.pdf", s2.TxtInfofilepath.Text)
                   Assert.StartsWith("ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก", Messages.Last())
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
