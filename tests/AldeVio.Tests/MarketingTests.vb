Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Marketing plans, direct mail, messages and notes, from the main window.</summary>
Public Class MarketingTests

    ''' <summary>The one row of a query, its values joined by "|".</summary>
    Private Function Row(ByVal xSql As String) As String
        ' Single throws unless the query returns exactly one row, so every use also asserts the
        ' row count. Values that GROUP_CONCAT has already joined with "|" flatten into the same
        ' string, for example "00001|New year|1|1:Mail the catalogue|2:Call back".
        Return String.Join("|", Rows(xSql).Rows.Cast(Of DataRow).Single().ItemArray)
    End Function

    ''' <summary>Types the texts into the first rows of a detail grid.</summary>
    Private Sub Lines(ByVal xView As GridView, ByVal xField As String, ByVal ParamArray xTexts() As String)
        ' Row handles 0, 1 and onward are focused in turn before each cell is set. With two texts,
        ' rows 0 and 1 receive them and any later rows keep their values.
        For i = 0 To xTexts.Length - 1
            xView.FocusedRowHandle = i
            xView.SetFocusedRowCellValue(xView.Columns(xField), xTexts(i))
        Next
    End Sub

    ''' <summary>Double-clicks the first row the seek dialog T lists when it opens (auto-seek).</summary>
    Private Sub PickFirst(Of T As Form)(ByVal xGrid As Func(Of T, GridView))
        ' Must be armed before the seek button is clicked. The grid's non-public OnDoubleClick is
        ' called through reflection with row 0 focused, so the seek form acts on that row without
        ' a mouse.
        OnForm(Of T)(Sub(s)
                         Dim xView As GridView = xGrid(s)
                         xView.FocusedRowHandle = 0
                         xView.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(xView, Nothing)
                     End Sub)
    End Sub

    ''' <summary>Presses F5 and closes the preview it opened: its layout file and the rows of each table.</summary>
    Private Function Print(ByVal xForm As Form) As String
        Press(xForm, Keys.F5)
        ' Single fails unless F5 opened exactly one report viewer.
        Dim xViewer As StiReportForm = Application.OpenForms.OfType(Of StiReportForm)().Single()
        xViewer.Close()
        ' The report is still read after its viewer is closed. For example, "Rep_makplan.mrt:1,2"
        ' means the data sets held two tables, with 1 and 2 rows, in data-set order.
        Return IO.Path.GetFileName(xViewer.Report.ReportFile.Replace("\", "/")) & ":" &
               String.Join(",", xViewer.Report.DataSets.SelectMany(Function(d) d.Tables.Cast(Of DataTable)).Select(Function(t) t.Rows.Count))
    End Function

    <Fact>
    Public Sub MarketingPlanWithTwoLinesIsSavedFoundAndPrinted()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnMakplan.PerformClick()
                   Dim f As Frm_makplan = xMain.MdiChildren.OfType(Of Frm_makplan)().Single()
                   f.BtnAutorun.PerformClick()
                   f.TxtPlantopic.Text = "New year"
                   ' Saving with a topic but no detail lines is refused, and the head table stays
                   ' empty.
                   Press(f, Keys.F2)
                   Assert.Equal("โปรดตรวจสอบการป้อนรายละเอียดแผนการตลาด ! ", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Makplanhead").Rows.Count)

                   Lines(f.GridViewDetail, "Plandes", "Mail the catalogue", "Call back")
                   Press(f, Keys.F2)
                   ' The same Docno is saved again with row 0 changed to "Copy". The refusal
                   ' leaves the stored lines unchanged, so the query below still shows the first
                   ' two lines.
                   f.TxtDocno.Text = "00001" : Lines(f.GridViewDetail, "Plandes", "Copy") : Press(f, Keys.F2)
                   Assert.Equal("ช้อมูลซ้ำ โปรดตรวจสอบ !", Messages.Last())
                   ' Makplandocrun is 1 and the items are numbered 1 and 2 in the order they were
                   ' typed.
                   Assert.Equal("00001|New year|1|1:Mail the catalogue|2:Call back", Row("Select h.Docno,Plantopic,Makplandocrun,GROUP_CONCAT(Planitem,':',Plandes Order By Planitem Separator '|') From Makplanhead h Join Makplandetail d On d.Docno=h.Docno,Docno"))

                   PickFirst(Of Frm_seekmakplan)(Function(s) s.GridView)
                   f.BtnSeek.PerformClick()
                   Assert.Equal({"00001", "New year"}, {f.TxtDocno.Text, f.TxtPlantopic.Text})
                   Assert.Equal(2, f.GridViewDetail.RowCount)
                   ' One head row and two detail rows went into the report.
                   Assert.Equal("Rep_makplan.mrt:1,2", Print(f))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub DirectMailListIsFilledFromCustomersSavedFoundAndPrinted()
        Ui(Sub()
               Fresh()
               ' C03 differs from the kept customers only by Artype, and C04 only by province.
               Exec("Insert Into Province(Province) Values ('Bangkok'),('Chiang Mai')")
               Exec("Insert Into Arcode(Arcode,Artype,Artitle,Arname,Armailprovince) Values " &
                    "('C01','1','Mr','Acme','Bangkok'),('C02','1','Ms','Beta','Bangkok'),('C03','2','Mr','Gamma','Bangkok'),('C04','1','Mr','Delta','Chiang Mai')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnDirectmail.PerformClick()
                   Dim f As Frm_directmail = xMain.MdiChildren.OfType(Of Frm_directmail)().Single()
                   f.TxtBegin.Text = "C01"
                   f.TxtEnd.Text = "C04"
                   f.ComboArtype.SelectedIndex = 1
                   f.CheckProvince.Checked = True
                   f.ComboArmailprovince.SelectedItem = "Bangkok"
                   ' The filters set above narrow C01 to C04 down to the C01 and C02 expected in
                   ' the saved list: C03 drops out by its type and C04 by its province.
                   f.BtnSeekArcode.PerformClick()
                   Press(f, Keys.F2)
                   ' Without a direct mail code the save is refused, even though customers are
                   ' listed.
                   Assert.Equal("ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! ", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Directmailhead").Rows.Count)

                   f.TxtDirectmailcode.Text = "DM1"
                   f.TxtDirectmaildes.Text = "Catalogue"
                   Press(f, Keys.F2)
                   Assert.Equal("DM1|Catalogue|C01:Acme|C02:Beta", Row("Select h.*,GROUP_CONCAT(Arcode,':',Arname Order By Arcode Separator '|') From Directmailhead h Join Directmaildetail d On d.Directmailcode=h.Directmailcode"))

                   PickFirst(Of Frm_seekdirectmail)(Function(s) s.GridView)
                   f.BtnSeek.PerformClick()
                   Assert.Equal({"DM1", "Catalogue"}, {f.TxtDirectmailcode.Text, f.TxtDirectmaildes.Text})
                   Assert.Equal(2, f.GridViewDetail.RowCount)
                   ' The direct mail report gets a single table holding the two listed customers.
                   Assert.Equal("Rep_directmail.mrt:2", Print(f))

                   ' A cleared customer cell holds no value: nothing is looked up.
                   f.GridViewDetail.FocusedRowHandle = 0
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Arcode"), Nothing)
                   ' Appending "" turns a missing value into an empty string for the comparison.
                   Assert.Equal("", f.GridViewDetail.GetFocusedRowCellValue("Arcode") & "")
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub MessageWithTwoLinesIsSavedFoundPrintedAndCountedToday()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnMessage.PerformClick()
                   Dim f As Frm_message = xMain.MdiChildren.OfType(Of Frm_message)().Single()
                   f.TxtMessagesubject.Text = "Closed on Friday"
                   Press(f, Keys.F2)
                   ' The first refusal is for the missing document number. Once BtnAutorun fills
                   ' it, the refusal below is for the missing detail lines.
                   Assert.Equal("ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! ", Messages.Last())
                   f.BtnAutorun.PerformClick()
                   Press(f, Keys.F2)
                   Assert.Equal("ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! ", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Messagehead").Rows.Count)

                   Lines(f.GridView, "Messagedes", "Office closed", "Back on Monday")
                   Press(f, Keys.F2)
                   f.TxtDocno.Text = "00001" : Lines(f.GridView, "Messagedes", "Copy") : Press(f, Keys.F2)
                   Assert.Equal("ช้อมูลซ้ำ โปรดตรวจสอบ !", Messages.Last())
                   ' Messagedocrun is 1 and only the two lines from the first successful save are
                   ' stored.
                   Assert.Equal("00001|Closed on Friday|1|1:Office closed|2:Back on Monday", Row("Select h.Docno,Messagesubject,Messagedocrun,GROUP_CONCAT(Messageitem,':',Messagedes Order By Messageitem Separator '|') From Messagehead h Join Messagedetail d On d.Docno=h.Docno,Docno"))

                   PickFirst(Of Frm_seekmessage)(Function(s) s.GridView)
                   f.BtnSeek.PerformClick()
                   Assert.Equal({"00001", "Closed on Friday"}, {f.TxtDocno.Text, f.TxtMessagesubject.Text})
                   Assert.Equal(2, f.GridView.RowCount)
                   Assert.Equal("Rep_message.mrt:2", Print(f))

                   xMain.Close()
                   ' Showtoday is set after closing, so the next start opens Frm_showtoday. Its
                   ' label reports 1, which matches the single message saved today.
                   Exec("Update Company Set Showtoday='Y'")
                   xMain = StartMain()
                   Assert.Equal("1", xMain.MdiChildren.OfType(Of Frm_showtoday)().Single().LabelMessage.Text)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub NoteWithTwoLinesIsSavedFoundAndPrinted()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.mnuNote.PerformClick()
                   Dim f As Frm_note = xMain.MdiChildren.OfType(Of Frm_note)().Single()
                   f.TxtNotesubject.Text = "Visit"
                   Lines(f.GridViewDetail, "Notedes", "Bring samples", "Ask for a quote")
                   Press(f, Keys.F2)
                   ' Detail lines are already present, so the refusal is for the missing document
                   ' number.
                   Assert.Equal("ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! ", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Notehead").Rows.Count)

                   f.BtnAutorun.PerformClick()
                   Press(f, Keys.F2)
                   f.TxtDocno.Text = "00001" : Lines(f.GridViewDetail, "Notedes", "Copy") : Press(f, Keys.F2)
                   Assert.Equal("ช้อมูลซ้ำ โปรดตรวจสอบ !", Messages.Last())
                   ' Both Noteactive and Notedocrun are stored as 1 for the first note.
                   Assert.Equal("00001|Visit|1|1|1:Bring samples|2:Ask for a quote", Row("Select h.Docno,Notesubject,Noteactive,Notedocrun,GROUP_CONCAT(Noteitem,':',Notedes Order By Noteitem Separator '|') From Notehead h Join Notedetail d On d.Docno=h.Docno,Docno"))

                   PickFirst(Of Frm_seeknote)(Function(s) s.GridView)
                   f.BtnSeek.PerformClick()
                   Assert.Equal({"00001", "Visit"}, {f.TxtDocno.Text, f.TxtNotesubject.Text})
                   Assert.Equal(2, f.GridViewDetail.RowCount)
                   Assert.Equal("Rep_note.mrt:2", Print(f))

                   ' After the first line is removed, a line added takes the next number, not one in use.
                   f.GridViewDetail.FocusedRowHandle = 0
                   f.BtnRemoveItem.PerformClick()
                   f.BtnAddItem.PerformClick()
                   f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Notedes"), "Send the quote")
                   Press(f, Keys.F2)
                   ' Items 1 and 2 were saved. Removing 1 and adding a line leaves 2 and 3, and
                   ' item 1 no longer exists in Notedetail after the save.
                   Assert.Equal("2:Ask for a quote|3:Send the quote", Row("Select GROUP_CONCAT(Noteitem,':',Notedes Order By Noteitem Separator '|') From Notedetail"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub PrivateNoteIsNotPrintedForAUserNotOnItsList()
        Ui(Sub()
               Fresh()
               ' One Exec runs three statements: it seeds user U1 at level 'U' and a note by admin
               ' with Policylevel '2' whose policy list holds only admin.
               Exec("Insert Into Personcode(Personcode,Personname,Prguser,Passwords,Personlevel) Values ('U1','Udom','Y','pw','U');" &
                    "Insert Into Notehead(Docno,Days,Notesubject,Usercode,Policylevel) Values ('00001',CURDATE(),'Salaries','admin','2');" &
                    "Insert Into Notepolicy(Docno,Personcode) Values ('00001','admin')")
               ' Logging in as U1 puts the current user outside the note's policy list.
               Dim xMain As Frm_main = StartMain("U1", "pw")
               Try
                   xMain.mnuNote.PerformClick()
                   Dim f As Frm_note = xMain.MdiChildren.OfType(Of Frm_note)().Single()
                   f.TxtDocno.Text = "00001"
                   Press(f, Keys.F5)
                   Assert.Equal("ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน ! ", Messages.Last())
                   ' No report viewer may open when printing is refused.
                   Assert.Empty(Application.OpenForms.OfType(Of StiReportForm)())
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
