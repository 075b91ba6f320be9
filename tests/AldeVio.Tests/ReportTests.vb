Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

''' <summary>
''' Report screens and analysis charts, opened from the main window's report
''' drop-downs: the conditions select rows into the preview, the analyses hold the sums.
''' </summary>
Public Class ReportTests

    ''' <summary>Customers and documents of each kind: the "1" and "3" ones today, the "2" ones
    ''' 400 days back.</summary>
    Private Sub Seed(Optional ByVal xMore As String = "")
        ' Rows dated 400 days back are the ones the reports below leave out, while CURDATE() rows
        ' fall inside. xMore is appended after the last semicolon, so a test can add statements
        ' that run in the same command.
        Const xOld As String = "CURDATE()-INTERVAL 400 DAY"
        Using xConn As New MySqlConnection(TestDb.ConnStr)
            xConn.Open()
            ' Sector S1 holds two customers (AR1, AR3) and S2 holds one. Q1 (1000) and Q3 (250)
            ' are today, and Q2 (500, AR1) is old. These are the numbers the analysis tests add
            ' up.
            Call New MySqlCommand(
                "Insert Into Arcode(Arcode,Arname,Arsectorcode,Arsectordes) Values ('AR1','Acme','S1','Retail'),('AR2','Bolt','S2','Bank'),('AR3','Coco','S1','Retail');" &
                "Insert Into Callcenterhead(Docno,Days,Arcode) Values ('CC1',CURDATE(),'AR1'),('CC2'," & xOld & ",'AR2');" &
                "Insert Into Trackhead(Refdoc,Refday) Values ('TR1',CURDATE()),('TR2'," & xOld & ");" &
                "Insert Into Trackdetail(Refdoc,Item,Trackday) Values ('TR1',1,CURDATE()),('TR2',1," & xOld & ");" &
                "Insert Into Arappointhead(Docno,Days,Arcode) Values ('AP1',CURDATE(),'AR1'),('AP2'," & xOld & ",'AR2');" &
                "Insert Into Quotationhead(Docno,Days,Arcode,Arname,Totalall,Presalestatus) Values ('Q1',CURDATE(),'AR1','Acme',1000,'3'),('Q2'," & xOld & ",'AR1','Acme',500,'3'),('Q3',CURDATE(),'AR2','Bolt',250,'3');" &
                "Insert Into Stcode(Stcode) Values ('ST1');Insert Into Quotationdetail(Docno,Item,Stcode,Amount) Values ('Q1',1,'ST1',1000),('Q2',1,'ST1',500),('Q3',1,'ST2',250);" &
                "Insert Into Taskhead(Docno,Days,Dateupdate,Taskstatus) Values ('TK1',CURDATE(),CURDATE(),'1'),('TK2'," & xOld & "," & xOld & ",'1');" &
                "Insert Into Servicecardhead(Docno,Days) Values ('SV1',CURDATE()),('SV2'," & xOld & ");" &
                "Insert Into Notehead(Docno,Days) Values ('N1',CURDATE()),('N2'," & xOld & ");" & xMore, xConn).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Opens the screen of a main-window item, checks a report type, fills its code box
    ''' (and both dates), presses the key and closes the screen; returns the report of the window
    ''' the key opened (closed too), or Nothing.</summary>
    Private Function Print(ByVal xMain As Frm_main, ByVal xItem As Object, ByVal xRadio As String, Optional ByVal xCode As String = "",
                           Optional ByVal xKey As Keys = Keys.F5, Optional ByVal xDay As Date = Nothing) As StiReport
        ' xItem is typed Object, so PerformClick is resolved late, and a menu item and a toolbar
        ' button both work.
        xItem.PerformClick()
        ' Single requires exactly one MDI child, so each call must close its screen, which it does
        ' after pressing the key.
        Dim f As Form = xMain.MdiChildren.Single()
        CType(f.Controls.Find(xRadio, True).Single(), RadioButton).PerformClick()
        ' Frm_reparcode names its code box TxtCodebegin; the other screens used here name it
        ' TxtCode1.
        If xCode <> "" Then f.Controls.Find(If(TypeOf f Is Frm_reparcode, "TxtCodebegin", "TxtCode1"), True).Single().Text = xCode
        ' An omitted xDay stays at the Date default, so the date boxes keep the screen's own
        ' values. A given day goes into both the begin and end boxes.
        If xDay <> Nothing Then
            For Each xName In {"Txtdaybegin", "Txtdayend"}
                CType(f.Controls.Find(xName, True).Single(), DevExpress.XtraEditors.DateEdit).DateTime = xDay
            Next
        End If
        ' In these tests F5 opens the preview and F6 the design window. That window outlives the
        ' screen and is picked up by Preview.
        Press(f, xKey)
        f.Close()
        Return Preview()
    End Function

    ''' <summary>The report of the preview or design window that is open (closed now), or Nothing.</summary>
    Private Function Preview() As StiReport
        ' SingleOrDefault fails if two report windows are open, which is why each window is closed
        ' as soon as it is read.
        Dim xView As StiReportForm = Application.OpenForms.OfType(Of StiReportForm)().SingleOrDefault()
        If xView Is Nothing Then Return Nothing
        ' The report is read after its window closes and still holds the data sets Cells reads.
        xView.Close()
        Return xView.Report
    End Function

    ''' <summary>The rows of the report's first table: the given columns joined by "|", rows by ";".</summary>
    Private Function Cells(ByVal xReport As StiReport, ByVal ParamArray xColumns() As Object) As String
        ' Columns may be indexes or names. A row Q1/AR1 with columns "Docno","Arcode" gives
        ' "Q1|AR1"; rows AR1 and AR3 with column 0 give "AR1;AR3".
        Return String.Join(";", xReport.DataSets(0).Tables(0).Rows.Cast(Of DataRow).Select(
                           Function(r) String.Join("|", xColumns.Select(Function(c) Convert.ToString(r(c))))))
    End Function

    ''' <summary>Twelve months, the value in this month and 0 in the others.</summary>
    Private Function ThisMonth(ByVal xValue As String) As String
        ' In March, ThisMonth("1") gives "0;0;1;0;0;0;0;0;0;0;0;0".
        Return String.Join(";", Enumerable.Range(1, 12).Select(Function(m) If(m = Today.Month, xValue, "0")))
    End Function

    <Fact>
    Public Sub ReportScreensPreviewTheRowsTheirConditionsSelect()
        Ui(Sub()
               Fresh()
               ' The extra statements give Q1 the sales code P1 and mark its detail row for
               ' commission, which the RadioButton11 check below relies on.
               Seed("Insert Into Personcode(Personcode,Personname) Values ('P1','Pim');Update Quotationhead Set Salecode='P1' Where Docno='Q1';Update Quotationdetail Set Commission='Y' Where Docno='Q1'")
               Dim xMain As Frm_main = StartMain()
               Try
                   ' Sector S1 holds AR1 and AR3, so both come back and AR2 of S2 stays out.
                   Assert.Equal("AR1;AR3", Cells(Print(xMain, xMain.mnuReparcode, "RadioButton7", "S1"), 0))
                   Assert.Equal("CC1", Cells(Print(xMain, xMain.mnuRepcallcenter, "RadioButton3", "AR1"), 0))
                   Assert.Equal("CC1", Cells(Print(xMain, xMain.mnuRepcallcenter, "RadioButton13"), 0))
                   Assert.Equal("CC1", Cells(Print(xMain, xMain.mnuRepcallcenterdetail, "RadioButton1"), 0))
                   Assert.Equal("TR1", Cells(Print(xMain, xMain.mnuReptrack, "RadioButton1"), 0))
                   Assert.Equal("AP1", Cells(Print(xMain, xMain.mnuRepappoint, "RadioButton3", "AR1"), 0))
                   ' The person's appointments of other days stay out of the day's range.
                   Exec("Insert Into Arappointpolicy(Docno,Personcode) Values ('AP1','admin'),('AP2','admin')")
                   Assert.Equal("AP1", Cells(Print(xMain, xMain.mnuRepappoint, "RadioButton6", "admin"), 0))
                   Assert.Equal("AP1", Cells(Print(xMain, xMain.mnuRepappointdetail, "RadioButton1"), 0))
                   ' Q2 is dated 400 days back and drops out, leaving today's two quotations.
                   Assert.Equal("Q1;Q3", Cells(Print(xMain, xMain.mnuRepquotation, "RadioButton1"), 0))
                   ' The commission report by sales code keeps each row's customer code.
                   Assert.Equal("Q1|AR1", Cells(Print(xMain, xMain.mnuRepquotation, "RadioButton11", "P1"), "Docno", "Arcode"))
                   Assert.Equal("Q1", Cells(Print(xMain, xMain.mnuRepquotationdetail, "RadioButton2", "ST1"), 0))
                   Assert.Equal("TK1", Cells(Print(xMain, xMain.mnuReptask, "RadioButton1"), 0))
                   Assert.Equal("TK1", Cells(Print(xMain, xMain.mnuReptaskdetail, "RadioButton1"), 0))
                   Assert.Equal("SV1", Cells(Print(xMain, xMain.ToolsBtnRepservicecard, "RadioButton1"), 0))
                   ' F6 opens the design window instead of the preview. Its report still holds the
                   ' rows and names the template file.
                   Dim xDesign As StiReport = Print(xMain, xMain.mnuRepnote, "RadioButton1", xKey:=Keys.F6)
                   Assert.Equal("N1", Cells(xDesign, 0))
                   Assert.EndsWith("\Rep_notebyday.mrt", xDesign.ReportFile)

                   ' Setting both dates to yesterday excludes TK1 (today) and TK2 (400 days back).
                   ' No window opens, so Print returns Nothing after the no-data message.
                   Assert.Null(Print(xMain, xMain.mnuReptask, "RadioButton1", xDay:=Today.AddDays(-1)))
                   Assert.Equal("ไม่พบข้อมูล โปรดตรวจสอบ !", Messages.Last())

                   ' Address labels for the customer range picked with the two seek buttons.
                   xMain.mnuRepquotation.PerformClick()
                   Dim q As Frm_repquotation = xMain.MdiChildren.OfType(Of Frm_repquotation)().Single()
                   q.RadioButton14.PerformClick()
                   ' Each OnForm handler is set up before its click, so it is waiting when the
                   ' seek dialog opens. The value it leaves in myFormParameterStrA is the code
                   ' that button takes.
                   For Each xPick In {"AR2", "AR3"}
                       OnForm(Of Frm_seekarcode)(Sub(s)
                                                     myFormParameterStrA = xPick
                                                     s.Close()
                                                 End Sub)
                       If xPick = "AR2" Then q.BtnSeek2.PerformClick() Else q.BtnSeek3.PerformClick()
                   Next
                   Press(q, Keys.F5)
                   q.Close()
                   Assert.Equal("AR2;AR3", Cells(Preview(), 0))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub CallCenterAndTrackReportsOpenOnceBesideTheirScreens()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   ' The two quick buttons open screens first, so the report screens open beside
                   ' them. Clicking each report item twice must still leave one instance of each.
                   xMain.BtnQ2.PerformClick()
                   xMain.BtnQ3.PerformClick()
                   For i = 1 To 2
                       xMain.mnuRepcallcenter.PerformClick()
                       xMain.mnuReptrack.PerformClick()
                   Next
                   Assert.Single(xMain.MdiChildren.OfType(Of Frm_repcallcenter)())
                   Assert.Single(xMain.MdiChildren.OfType(Of Frm_reptrack)())
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub AnalysisReportsHoldTheCountsAndSumsOfThePeriod()
        Ui(Sub()
               Fresh()
               ' Q4 for AR3 is dated two years less a day back. It stays out of this period's sums
               ' but is the last purchase the RadioButton11 analysis reads.
               Seed("Insert Into Quotationhead(Docno,Days,Arcode,Arname,Totalall,Presalestatus) Values ('Q4',CURDATE()-INTERVAL 2 YEAR+INTERVAL 1 DAY,'AR3','Coco',100,'3')")
               Dim xMain As Frm_main = StartMain()
               Try
                   ' AR1 and AR3 are in S1 and AR2 is in S2, giving counts 2 and 1.
                   Assert.Equal("S1|2;S2|1", Cells(Print(xMain, xMain.mnuReparcodeanalysis, "RadioButton6"), "Arsectorcodes", "Totalcount"))
                   Assert.Equal(ThisMonth("1"), Cells(Print(xMain, xMain.mnuRepcallcenteranalysis, "RadioButton2"), "Totalcount"))
                   Assert.Equal(ThisMonth("1"), Cells(Print(xMain, xMain.mnuRepappointanalysis, "RadioButton2"), "Totalcount"))
                   ' Only Q1 (1000) and Q3 (250) fall in this month, so it holds 1250.00 and the
                   ' other eleven months hold 0.
                   Assert.Equal(ThisMonth("1250.00"), Cells(Print(xMain, xMain.mnuRepquotationanalysis, "RadioButton4"), "ShowTotalall"))
                   ' TK1 of today is counted once in the first of five rows; TK2 of 400 days back
                   ' is not counted.
                   Assert.Equal("1;0;0;0;0", Cells(Print(xMain, xMain.mnuReptaskanalysis, "RadioButton1"), "Showquan"))

                   ' The last purchase, two years less a day ago, is 1 year and 11 months old.
                   xMain.mnuRepquotationanalysis.PerformClick()
                   Dim s As Frm_repsaleanalysis = xMain.MdiChildren.OfType(Of Frm_repsaleanalysis)().Single()
                   s.RadioButton11.PerformClick()
                   s.TxtCode1.Text = "AR3"
                   s.TxtCode2.Text = "AR3"
                   Press(s, Keys.F5)
                   s.Close()
                   Assert.Equal("AR3|1|11", Cells(Preview(), "ShowArcode", "ShowYearCal", "ShowMonthCal"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Theory>
    <InlineData("Y")>
    <InlineData("N")>
    Public Sub AnalysisChartsHoldTheYearsSumsAndPrintOnlyWithThePrintRight(ByVal xCanprint As String)
        Ui(Sub()
               Fresh()
               ' The inserted row gives admin "Y" in every Frm_showanalysis column except the one
               ' taken from xCanprint, so the two cases differ only there.
               Seed("Insert Into Permission Values ('admin','Frm_showanalysis','Y','Y','Y','Y','" & xCanprint & "','Y')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.BtnQ6.PerformClick()
                   Dim f As Frm_showanalysis = xMain.MdiChildren.OfType(Of Frm_showanalysis)().Single()
                   ' A zero point is written as "0" without its argument, so the month chart can
                   ' be compared with ThisMonth. Nonzero points read "argument=value".
                   Dim xPoints = Function(c As DevExpress.XtraCharts.ChartControl) String.Join(";",
                       c.Series(0).Points.Select(Function(p) If(p.Values(0) = 0, "0", p.Argument & "=" & p.Values(0))))
                   ' The month argument has two digits, so in March the third slot expects
                   ' "03=1250".
                   Assert.Equal(ThisMonth(Format(Today.Month, "00") & "=1250"), xPoints(f.ChartQsale))
                   ' Q2's 500 lies outside the year, so AR1 keeps only Q1's 1000. The sector chart
                   ' counts customers by description: two Retail and one Bank.
                   Assert.Equal("AR1=1000;AR2=250", xPoints(f.ChartArsale))
                   Assert.Equal("Retail=2;Bank=1", xPoints(f.ChartARSector))
                   Press(f, Keys.F5)
                   ' The print preview is found by its window name. It opens only when the print
                   ' right is "Y".
                   Dim xPage As Form = Application.OpenForms.Cast(Of Form).SingleOrDefault(Function(x) x.Name = "PrintFormPreview")
                   Assert.Equal(xCanprint = "Y", xPage IsNot Nothing)
                   If xPage IsNot Nothing Then xPage.Close()
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
