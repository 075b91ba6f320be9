Imports MySql.Data.MySqlClient

''' <summary>The seek dialogs, each through a screen that opens it.</summary>
Public Class SeekTests

    ''' <summary>The values of the picked column that the last dialog listed, joined by "|".</summary>
    Private mListed As String

    ''' <summary>On the next dialog T: fills it, searches with F7, keeps the listed values of
    ''' xColumn and double-clicks row xRow.</summary>
    Private Sub Pick(Of T As Form)(ByVal xColumn As String, ByVal xRow As Integer, Optional ByVal xFill As Action(Of T) = Nothing)
        ' OnForm hands the handler the next T that opens, so Pick must run before the click that
        ' opens the dialog.
        OnForm(Of T)(Sub(s)
                         If xFill IsNot Nothing Then xFill(s)
                         ' F7 runs the dialog's search, and the grid then lists the matching rows
                         ' that are read next.
                         Press(s, Keys.F7)
                         Dim xView As Object = Ctl(s, "GridView")
                         ' xView is late-bound, so RowCount and GetRowCellValue are resolved at
                         ' run time. All rows 0 to RowCount-1 are read before the focus moves.
                         mListed = String.Join("|", Enumerable.Range(0, xView.RowCount).Select(Function(i) CStr(xView.GetRowCellValue(i, xColumn))))
                         xView.FocusedRowHandle = xRow
                         ' The grid's non-public OnDoubleClick is invoked by reflection to act
                         ' like a double-click on the focused row, which sends that row back to
                         ' the calling screen.
                         xView.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(xView, Nothing)
                     End Sub)
    End Sub

    ''' <summary>A form's Friend control by name.</summary>
    Private Shared Function Ctl(ByVal xForm As Object, ByVal xName As String) As Object
        ' VB turns WithEvents controls into properties, so a Friend control is found as a
        ' non-public instance property. A wrong name makes GetProperty return Nothing and the call
        ' fail.
        Return xForm.GetType().GetProperty(xName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(xForm)
    End Function

    ''' <summary>Each code + description editor (from its main-window item) opens its seek dialog with
    ''' BtnSeek: a description text leaves the matching row, whose code and description come back.</summary>
    <Theory>
    <InlineData(GetType(Frm_seekstcode), "Stcode", "Stdes")>
    <InlineData(GetType(Frm_seekmediacode), "Mediacode", "Mediades")>
    <InlineData(GetType(Frm_seektaskcode), "Taskcode", "Taskdes")>
    <InlineData(GetType(Frm_seekcontactcode), "Contactcode", "Contactdes")>
    <InlineData(GetType(Frm_seekappointcode), "Appointcode", "Appointdes")>
    <InlineData(GetType(Frm_seekproblemcode), "Problemcode", "Problemdes")>
    <InlineData(GetType(Frm_seeksaleteam), "Saleteam", "Saleteamdes")>
    <InlineData(GetType(Frm_seektrackcode), "Trackcode", "Trackdes")>
    <InlineData(GetType(Frm_seekargroup), "Argroup", "Argroupdes")>
    <InlineData(GetType(Frm_seekarlevelcode), "Arlevelcode", "Arleveldes")>
    <InlineData(GetType(Frm_seekarsectorcode), "Arsectorcode", "Arsectordes")>
    <InlineData(GetType(Frm_seekbusinesscode), "Businesscode", "Businessdes")>
    <InlineData(GetType(Frm_seeklikecode), "Likecode", "Likedes")>
    <InlineData(GetType(Frm_seekunlikecode), "Unlikecode", "Unlikedes")>
    Public Sub CodeFoundByDescriptionLandsInItsEditor(ByVal xDialog As Type, ByVal xTable As String, ByVal xDes As String)
        Ui(Sub()
               Fresh()
               ' The table and its code column share a name. Only "Beta" contains "et", so the
               ' search should list just B2.
               Exec("Insert Into " & xTable & "(" & xTable & "," & xDes & ") Values ('A1','Alpha'),('B2','Beta')")
               Dim xMain As Frm_main = StartMain()
               Try
                   ' The main-window item is named "mnu" plus the table name.
                   Ctl(xMain, "mnu" & xTable).PerformClick()
                   Dim f As Form = xMain.MdiChildren.Single()
                   ' Pick is generic in the dialog type, which is known here only as a Type, so it
                   ' is called through MakeGenericMethod. Action(Of Form) is accepted where
                   ' Action(Of T) is expected because Action is contravariant.
                   Me.GetType().GetMethod("Pick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).MakeGenericMethod(xDialog).
                       Invoke(Me, {xTable, 0, New Action(Of Form)(Sub(s) Ctl(s, "TxtSeek").Text = "et")})
                   ' The pick was set up before this click, so its handler runs on the dialog that
                   ' BtnSeek opens.
                   Ctl(f, "BtnSeek").PerformClick()
                   Assert.Equal("B2", mListed)
                   ' The editor's boxes are named "Txt" plus the table name and the description
                   ' column name.
                   Assert.Equal({"B2", "Beta"}, {CStr(Ctl(f, "Txt" & xTable).Text), CStr(Ctl(f, "Txt" & xDes).Text)})
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub PersonFoundByNameLandsInTheTaskReportWhichFindsNoTaskOfHers()
        Ui(Sub()
               Fresh()
               ' TK1 is assigned only to S01, so once S02 is picked the report finds no task.
               Exec("Insert Into Personcode(Personcode,Persontitle,Personname) Values ('S01','Mr','Somchai'),('S02','Ms','Suda');" &
                    "Insert Into Taskhead(Docno,Days,Dateupdate) Values ('TK1',CURDATE(),CURDATE());Insert Into Taskpolicy(Docno,Personcode) Values ('TK1','S01')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.mnuReptask.PerformClick()
                   Dim f As Frm_reptask = xMain.MdiChildren.OfType(Of Frm_reptask)().Single()
                   f.RadioButton7.PerformClick()
                   ' "sud" matches only Suda, so row 0 is S02.
                   Pick(Of Frm_seekpersoncode)("Personcode", 0, Sub(s) s.TxtSeek.Text = "sud")
                   f.BtnSeek1.PerformClick()
                   ' LabelDes shows the title and name joined by a space.
                   Assert.Equal({"S02", "Ms Suda"}, {f.TxtCode1.Text, f.LabelDes.Text})
                   Press(f, Keys.F5)
                   ' The whole message list is the single no-data message, so nothing else was
                   ' shown along the way.
                   Assert.Equal({"ไม่พบข้อมูล โปรดตรวจสอบ !"}, Messages)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub ContactOfTheTasksCustomerIsPicked()
        Ui(Sub()
               Fresh()
               ' Only C01's contacts should be listed: Anan as item 1 and Bua as item 2. Chai of
               ' C02 stays out, and row 1 picks Bua with her title.
               Exec("Insert Into Arcontact(Arcode,Arcontactitem,Arcontacttitle,Arcontactname) Values ('C01',1,'Mr','Anan'),('C02',1,'Mr','Chai'),('C01',2,'Ms','Bua')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnTask.PerformClick()
                   Dim f As Frm_task = xMain.MdiChildren.OfType(Of Frm_task)().Single()
                   f.TxtArcode.Text = "C01"
                   Pick(Of Frm_seekarcontact)("Arcontactname", 1)
                   f.BtnSeekArcontact.PerformClick()
                   Assert.Equal("Anan|Bua", mListed)
                   Assert.Equal({"Ms", "Bua"}, {f.TxtArcontacttitle.Text, f.TxtArcontactname.Text})
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub TaskSearchByDatesListsTheUsersOwnAndOpenTasksOfThePeriod()
        Ui(Sub()
               Fresh()
               ' U1 logs in below with password pw. TK1 and TK4 are U1's, TK2 belongs only to S09
               ' at policy level 2, and TK3 is at level 1.
               Exec("Insert Into Personcode(Personcode,Personname,Prguser,Passwords,Personlevel) Values ('U1','Udom','Y','pw','U');" &
                    "Insert Into Taskhead(Docno,Days,Dateline,Tasksubject,Policylevel) Values ('TK1',CURDATE()-INTERVAL 9 DAY,CURDATE(),'Mine','2')," &
                    "('TK2',CURDATE()-INTERVAL 9 DAY,CURDATE(),'Others','2'),('TK3',CURDATE()-INTERVAL 8 DAY,CURDATE(),'Open to all','1'),('TK4',CURDATE(),CURDATE(),'Mine today','2');" &
                    "Insert Into Taskpolicy(Docno,Personcode) Values ('TK1','U1'),('TK1','S09'),('TK2','S09'),('TK3','S09'),('TK4','U1')")
               Dim xMain As Frm_main = StartMain("U1", "pw")
               Try
                   xMain.ToolsBtnTask.PerformClick()
                   Dim f As Frm_task = xMain.MdiChildren.OfType(Of Frm_task)().Single()
                   Pick(Of Frm_seektask)("Docno", 1, Sub(s)
                                                         ' The range ends yesterday, so TK4 of today drops
                                                         ' out. TK2 is another person's level-2 task, which
                                                         ' leaves TK1 and TK3, and row 1 picks TK3.
                                                         s.TxtBeginday.DateTime = Today.AddDays(-10)
                                                         s.TxtEndday.DateTime = Today.AddDays(-1)
                                                     End Sub)
                   f.BtnSeekCallcenter.PerformClick()
                   Assert.Equal("TK1|TK3", mListed)
                   Assert.Equal({"TK3", "Open to all"}, {f.TxtDocno.Text, f.TxtTasksubject.Text})
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
