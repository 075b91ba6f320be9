''' <summary>
''' The code-table screens, each started from its main-window menu item. The thirteen
''' code + description editors share one path: Frm_mediacode's test walks it all by its keys, a Theory
''' takes each other one from its menu item; Frm_stcode adds its numbers. The one-column lists likewise.
''' </summary>
Public Class CodeTableTests

    ''' <summary>Leaving the code box, as the user does with Tab or a click elsewhere.</summary>
    Private Shared Sub Leave(ByVal xBox As Control)
        ' Invokes the protected Control.OnLeave through reflection with empty event args, so the
        ' box's Leave handlers run as they would when focus moves away, without any real change of
        ' focus. The tests use it after typing a code, because the screens load an existing record
        ' only at that point.
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(xBox, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Flattens a query's result into one string: the values of each row are joined by "/" and the
    ''' rows are joined by ",". For example, rows (TV, TV spots) and (RD, Radio) give "TV/TV
    ''' spots,RD/Radio", and no rows give "". A null cell is a DBNull, which prints as an empty
    ''' string, so it shows only as an extra "/".
    ''' </summary>
    Private Shared Function Table(ByVal xSql As String) As String
        Return String.Join(",", Rows(xSql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray)))
    End Function

    ''' <summary>The text of the newest report preview, which is then closed.</summary>
    Private Shared Function Preview() As String
        ' Last() takes the most recently opened preview and throws if none is open. The window is
        ' closed before its text is read. A designer window yields "", so a following Contains
        ' check fails instead of matching designer text.
        Dim xForm = Application.OpenForms.OfType(Of Stimulsoft.Report.StiReportForm)().Last()
        xForm.Close()
        Return If(xForm.IsDesigner, "", xForm.Page.Text)
    End Function

    ''' <summary>A screen's control or the main window's item, by its name.</summary>
    Private Shared Function Part(ByVal xObject As Object, ByVal xName As String) As Object
        ' Looks up a non-public instance property by name. For an unknown name GetProperty returns
        ' Nothing and GetValue throws, so a misspelled control or menu name fails the test at this
        ' point. The result is typed Object, so callers reach Text and PerformClick through late
        ' binding.
        Return xObject.GetType().GetProperty(xName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(xObject)
    End Function

    ''' <summary>
    ''' Shared frame for every test in this class. It starts from fresh data, opens the main window,
    ''' clicks the menu item chosen by xItem and hands the opened MDI child to xBody. Single()
    ''' requires exactly one child of type T, so the menu item must open one such screen. The main
    ''' window is closed in Finally, so a failing assertion still leaves no window open.
    ''' </summary>
    Private Shared Sub Run(Of T As Form)(ByVal xItem As Func(Of Frm_main, DevComponents.DotNetBar.ButtonItem), ByVal xBody As Action(Of T))
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xItem(xMain).PerformClick()
                   xBody(xMain.MdiChildren.OfType(Of T)().Single())
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub CodeEditorAddsEditsDeletesPrintsAndRefusesEmptyOrDuplicateCodes()
        ' Walks the whole code editor from its keys: F2 saves, F3 deletes, F5 prints.
        Run(Of Frm_mediacode)(Function(m) m.mnuMediacode,
            Sub(f)
                f.TxtMediacode.Text = "TV" : f.TxtMediades.Text = "Television" : Press(f, Keys.F2)
                f.TxtMediacode.Text = "RD" : f.TxtMediades.Text = "Radio" : Press(f, Keys.F2)
                ' Typing an existing code and leaving the box loads its record, which is how the
                ' screen switches from adding to editing.
                f.TxtMediacode.Text = "TV" : Leave(f.TxtMediacode)
                Assert.Equal("Television", f.TxtMediades.Text)
                ' With TV loaded, this F2 rewrites its description rather than adding a second TV
                ' row.
                f.TxtMediades.Text = "TV spots" : Press(f, Keys.F2)
                ' RD is loaded first, because F3 deletes the record the screen is showing.
                f.TxtMediacode.Text = "RD" : Leave(f.TxtMediacode) : Press(f, Keys.F3)
                Assert.Equal("TV/TV spots", Table("Select * From Mediacode"))
                Press(f, Keys.F5)
                Assert.Contains("TV spots", Preview())
                ' Each action is logged in order as an event letter with the code it touched. The
                ' two saves give A/TV and A/RD, the edit gives E/TV, the delete gives D/RD, and
                ' the print gives P with an empty Refdoc.
                Assert.Equal("A/TV,A/RD,E/TV,D/RD,P/", Table("Select Eventdata, Refdoc From Programlog Where Formname='Frm_mediacode' Order By Item"))
                ' Messages is emptied so that the exact-list check below sees only the prompts
                ' from the next two saves.
                Messages.Clear()
                ' F2 here uses the boxes as the delete and print left them, and it produces the
                ' first expected message.
                Press(f, Keys.F2)
                ' TV is typed but not left, so the screen stays in add mode. The save asks for
                ' confirmation and is then refused as a duplicate.
                f.TxtMediacode.Text = "TV" : f.TxtMediades.Text = "Other" : Press(f, Keys.F2)
                ' The check is on the exact list, so any extra or missing message, or a change in
                ' order, fails the test.
                Assert.Equal({"ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "ต้องการบันทึกข้อมูลนี้หรือไม่ ? ", "ช้อมูลซ้ำ โปรดตรวจสอบ !"}, Messages)
                ' The refused save left the stored TV row unchanged.
                Assert.Equal("TV/TV spots", Table("Select * From Mediacode"))
            End Sub)
    End Sub

    ''' <summary>The other code + description editors, each from its menu item (mnu + table) to its screen
    ''' (Frm_ + table), code box Txt + table, description box Txt + description column.</summary>
    <Theory>
    <InlineData("Taskcode", "Taskdes")>
    <InlineData("Contactcode", "Contactdes")>
    <InlineData("Appointcode", "Appointdes")>
    <InlineData("Saleteam", "Saleteamdes")>
    <InlineData("Trackcode", "Trackdes", "/0.00")>
    <InlineData("Argroup", "Argroupdes")>
    <InlineData("Arlevelcode", "Arleveldes")>
    <InlineData("Arsectorcode", "Arsectordes")>
    <InlineData("Businesscode", "Businessdes")>
    <InlineData("Likecode", "Likedes")>
    <InlineData("Unlikecode", "Unlikedes")>
    Public Sub CodeEditorFromItsMenuAddsTwoDeletesOneAndPrintsTheOneLeft(ByVal xTable As String, ByVal xDes As String, Optional ByVal xMore As String = "")
        ' The screen type differs per row of data, so Run works with Form. Its Single() then
        ' requires that the menu item leaves only one MDI child of any kind open.
        Run(Of Form)(Function(m) Part(m, "mnu" & xTable),
            Sub(f)
                ' The screen's name must be "Frm_" plus the table name in lower case, so
                ' "Saleteam" expects "Frm_saleteam".
                Assert.Equal("Frm_" & LCase(xTable), f.Name)
                ' These editors are driven through the tool strip's Save and Delete buttons
                ' instead of F2 and F3.
                Part(f, "Txt" & xTable).Text = "A1" : Part(f, "Txt" & xDes).Text = "First" : Part(f, "ToolStripSave").PerformClick()
                Part(f, "Txt" & xTable).Text = "B2" : Part(f, "Txt" & xDes).Text = "Second" : Part(f, "ToolStripSave").PerformClick()
                ' A1 is loaded by leaving the code box, and Delete then removes the loaded record.
                Part(f, "Txt" & xTable).Text = "A1" : Leave(Part(f, "Txt" & xTable)) : Part(f, "ToolStripDel").PerformClick()
                ' xMore covers tables with extra columns. For Trackcode the third column reads
                ' "0.00", giving "B2/Second/0.00".
                Assert.Equal("B2/Second" & xMore, Table("Select * From " & xTable))
                Press(f, Keys.F5)
                Dim xText As String = Preview()
                ' The preview must list the remaining row and must not show the deleted one.
                Assert.Contains("Second", xText) : Assert.DoesNotContain("First", xText)
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductCodeKeepsUnitPriceAndCommission()
        ' The product code editor stores a unit, a price and a commission flag in addition to the
        ' code and description.
        Run(Of Frm_stcode)(Function(m) m.mnuStcode,
            Sub(f)
                f.TxtStcode.Text = "P01" : f.TxtStdes.Text = "Pen" : f.TxtStcount.Text = "box"
                f.TxtPrice.Value = 12.5D : f.CkbCommission.Checked = True : f.ToolStripSave.PerformClick()
                ' The stored row holds the code, description, unit, commission flag and price. The
                ' checked box is saved as "Y" and the decimal 12.5 reads back as "12.50".
                Assert.Equal("P01/Pen/box/Y/12.50", Table("Select * From Stcode"))
                ' Reloading the record by leaving the code box must bring the stored price back
                ' into the numeric box.
                f.TxtStcode.Text = "P01" : Leave(f.TxtStcode)
                Assert.Equal(12.5D, f.TxtPrice.Value)
                f.CkbCommission.Checked = False : f.ToolStripSave.PerformClick()
                ' Unchecking saves "N", and the price stays as stored.
                Assert.Equal("P01/Pen/box/N/12.50", Table("Select * From Stcode"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProblemCodeAddsEditsDeletesAndPrints()
        ' The problem code screen keeps several solution boxes per code.
        Run(Of Frm_problemcode)(Function(m) m.mnuProblemcode,
            Sub(f)
                f.TxtProblemcode.Text = "P1" : f.TxtProblemdes.Text = "No power" : f.TxtProblemsol1.Text = "Plug in" : f.ToolStripSave.PerformClick()
                f.TxtProblemcode.Text = "P2" : f.TxtProblemdes.Text = "No paper" : f.ToolStripSave.PerformClick()
                ' The second solution is added to the loaded P1, so the save edits P1 and keeps
                ' its first solution.
                f.TxtProblemcode.Text = "P1" : Leave(f.TxtProblemcode)
                f.TxtProblemsol2.Text = "Check the fuse" : f.ToolStripSave.PerformClick()
                f.TxtProblemcode.Text = "P2" : Leave(f.TxtProblemcode) : f.ToolStripDel.PerformClick()
                ' The row has eight columns. The four trailing "/" are solution columns that were
                ' never filled, which print as empty strings.
                Assert.Equal("P1/No power/Plug in/Check the fuse////", Table("Select * From Problemcode"))
                f.ToolStripPrint.PerformClick()
                Assert.Contains("Check the fuse", Preview())
                Messages.Clear()
                ' P1 is typed without leaving the box, so the screen treats the save as a new
                ' record and refuses it as a duplicate.
                f.TxtProblemcode.Text = "P1" : f.ToolStripSave.PerformClick()
                Assert.Contains("ช้อมูลซ้ำ โปรดตรวจสอบ !", Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub OneColumnListReplacesTheTableAndPrints()
        ' One-column list screens edit the whole table in a grid. A save makes the table equal to
        ' the grid's rows.
        Run(Of Frm_occupation)(Function(m) m.mnuOccupation,
            Sub(f)
                f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Occupation"), "Farmer")
                ' BtnAddItem adds a row and focuses it, so the next SetFocusedRowCellValue fills
                ' the new row.
                f.BtnAddItem.PerformClick() : f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Occupation"), "Teacher")
                f.BtnAddItem.PerformClick() : f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Occupation"), "Nurse")
                f.ToolStripSave.PerformClick()
                ' After Clear, the rows removed and saved below are the ones that had been stored,
                ' so the table shrinks from three rows to two.
                f.ToolStripClear.PerformClick()
                ' MoveLast focuses the third row, the one added last, so it is the row removed
                ' before the save.
                f.GridView.MoveLast() : f.BtnRemoveItem.PerformClick() : f.ToolStripSave.PerformClick()
                Assert.Equal("Farmer,Teacher", Table("Select * From Occupation"))
                f.ToolStripPrint.PerformClick()
                Assert.Contains("Teacher", Preview())
                ' Delete empties the whole table rather than a single row.
                f.ToolStripDel.PerformClick()
                Assert.Equal("", Table("Select * From Occupation"))
                Messages.Clear()
                ' Printing an empty table gives exactly one message and no preview.
                f.ToolStripPrint.PerformClick()
                Assert.Equal({"ไม่พบข้อมูล โปรดตรวจสอบ !"}, Messages)
            End Sub)
    End Sub

    ''' <summary>The other one-column lists, each from its menu item; the grid's column is named as the table.</summary>
    <Theory>
    <InlineData("Hobby")>
    <InlineData("Province")>
    <InlineData("Origin")>
    <InlineData("Nationality")>
    <InlineData("Relegation")>
    Public Sub OneColumnListFromItsMenuSavesTwoLinesAndPrintsBoth(ByVal xTable As String)
        ' Same path as the occupation test, driven by name for each list. Here F2 and F5 are used
        ' instead of tool strip buttons.
        Run(Of Form)(Function(m) Part(m, "mnu" & xTable),
            Sub(f)
                Assert.Equal("Frm_" & LCase(xTable), f.Name)
                ' The grid is held as Object, so SetFocusedRowCellValue and Columns are called
                ' through late binding.
                Dim xGrid As Object = Part(f, "GridView")
                xGrid.SetFocusedRowCellValue(xGrid.Columns(xTable), "Alpha")
                Part(f, "BtnAddItem").PerformClick() : xGrid.SetFocusedRowCellValue(xGrid.Columns(xTable), "Beta")
                Press(f, Keys.F2)
                ' The rows come back in the order they were entered.
                Assert.Equal("Alpha,Beta", Table("Select * From " & xTable))
                Press(f, Keys.F5)
                Dim xText As String = Preview()
                Assert.Contains("Alpha", xText) : Assert.Contains("Beta", xText)
            End Sub)
    End Sub

    <Fact>
    Public Sub DepartmentListIsAddedThenRewrittenInEditModeAndLogged()
        ' Department saves switch the screen to edit mode, so a second save rewrites the list
        ' instead of adding to it.
        Run(Of Frm_department)(Function(m) m.mnuDepartment,
            Sub(f)
                f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Department"), "Sales")
                f.BtnAddItem.PerformClick() : f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Department"), "Service")
                f.ToolStripSave.PerformClick()
                ' ChkMode reads the mode from the window caption. "E" shows that the first save
                ' left the screen editing.
                Assert.Equal("E", ChkMode(f.Text))
                f.GridView.MoveFirst() : f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Department"), "Marketing")
                f.ToolStripSave.PerformClick()
                ' Ordering by name makes the check independent of storage order. Sales was
                ' renamed, so it must be gone.
                Assert.Equal("Marketing,Service", Table("Select * From Department Order By Department"))
                f.ToolStripPrint.PerformClick()
                Assert.Contains("Marketing", Preview())
                ' The log holds one add for the first save, one edit for the second and one print.
                Assert.Equal("A,E,P", Table("Select Eventdata From Programlog Where Formname='Frm_department' Order By Item"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DepartmentListEditedAfterTheFirstSaveIsSavedWhenTheScreenIsNotReloaded()
        ' Same edit as above, but with the shared myClearText set to "N".
        Run(Of Frm_department)(Function(m) m.mnuDepartment,
            Sub(f)
                ' myClearText is shared state read outside this test. It is restored to "Y" in
                ' Finally so that other tests see the usual value even if an assertion fails.
                myClearText = "N"
                Try
                    f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Department"), "Sales")
                    f.ToolStripSave.PerformClick()
                    f.GridView.MoveFirst() : f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Department"), "Marketing")
                    f.ToolStripSave.PerformClick()
                    ' Only one row may remain, so the second save replaced Sales instead of adding
                    ' Marketing beside it.
                    Assert.Equal("Marketing", Table("Select * From Department"))
                Finally
                    myClearText = "Y"
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub StaffGetsAnAutoNumberIsEditedDeletedPrintedAndNotDuplicated()
        ' Staff codes can be typed or taken from an automatic number.
        Run(Of Frm_personcode)(Function(m) m.mnuPersoncode,
            Sub(f)
                f.TxtPersoncode.Text = "S2" : f.TxtPersonname.Text = "Somsri" : f.ToolStripSave.PerformClick()
                Messages.Clear()
                ' Saving S2 a second time, without leaving the box, is refused as a duplicate.
                f.TxtPersoncode.Text = "S2" : f.ToolStripSave.PerformClick()
                Assert.Contains("ช้อมูลซ้ำ โปรดตรวจสอบ !", Messages)
                ' The automatic number fills the code box. It is "00001" here, which is the code
                ' deleted below.
                f.BtnAutorun.PerformClick()
                f.TxtPersonname.Text = "Somchai" : f.TxtPasswords.Text = "pw" : f.ToolStripSave.PerformClick()
                ' S2 is reloaded, so the position is saved as an edit of S2.
                f.TxtPersoncode.Text = "S2" : Leave(f.TxtPersoncode)
                f.TxtPositions.Text = "Manager" : f.ToolStripSave.PerformClick()
                f.TxtPersoncode.Text = "00001" : Leave(f.TxtPersoncode) : f.ToolStripDel.PerformClick()
                f.TxtPersoncode.Text = "S3" : f.TxtPersonname.Text = "Sompong" : f.ToolStripSave.PerformClick()
                ' The admin row is excluded from the query. S3 was saved without a position, so it
                ' ends in an empty string.
                Assert.Equal("S2/Somsri/Manager,S3/Sompong/", Table("Select Personcode, Personname, Positions From Personcode Where Personcode<>'admin'"))
                ' The counter stays at 1. Deleting "00001" does not roll it back, and typed codes
                ' do not advance it.
                Assert.Equal("1", Table("Select Personcoderun From Docno"))
                f.TxtPersoncode.Text = "S2" : Leave(f.TxtPersoncode) : f.ToolStripPrint.PerformClick()
                Assert.Contains("Somsri", Preview())
            End Sub)
    End Sub

    <Fact>
    Public Sub SalesTargetIsSetForAStaffMemberEditedAndPrinted()
        ' A sales target is kept per staff code, and the staff name is looked up when the code box
        ' is left.
        Run(Of Frm_persontarget)(Function(m) m.mnuPersontarget,
            Sub(f)
                ' admin is looked up by leaving the box, and its name is filled in from the staff
                ' table.
                f.TxtPersoncode.Text = "admin" : Leave(f.TxtPersoncode)
                Assert.Equal("Administrator", f.TxtPersonname.Text)
                f.TxtTarget_month.Value = 1000 : f.ToolStripSave.PerformClick()
                ' The target is reloaded before the year is set, so this save edits the stored
                ' row.
                f.TxtPersoncode.Text = "admin" : Leave(f.TxtPersoncode)
                f.TxtTarget_year.Value = 12000.5D : f.ToolStripSave.PerformClick()
                ' The month target survives the second save, and the quarter, which was never set,
                ' is stored as 0.00.
                Assert.Equal("admin/Administrator/1000.00/0.00/12000.50", Table("Select Personcode, Personname, Target_month, Target_quarter, Target_year From Persontarget"))
                f.ToolStripPrint.PerformClick()
                Assert.Contains("12000.50", Preview())
                Messages.Clear()
                ' Saving admin again without leaving the box is refused as a duplicate.
                f.TxtPersoncode.Text = "admin" : f.ToolStripSave.PerformClick()
                Assert.Contains("ช้อมูลซ้ำ โปรดตรวจสอบ !", Messages)
                ' A second staff member is inserted directly, outside the screen.
                Exec("Insert Into Personcode(Personcode,Personname) Values ('S1','Somsri')")
                ' admin is loaded first and the code is then switched to S1, so the screen moves
                ' from an edit to a new target.
                f.TxtPersoncode.Text = "admin" : Leave(f.TxtPersoncode)
                f.TxtPersoncode.Text = "S1" : Leave(f.TxtPersoncode)
                f.TxtTarget_month.Value = 500 : f.ToolStripSave.PerformClick()
                ' Only S1's row is checked. It takes the name from the staff table and the new
                ' month target.
                Assert.Equal("S1/Somsri/500.00", Table("Select Personcode, Personname, Target_month From Persontarget Where Personcode='S1'"))
            End Sub)
    End Sub
End Class
