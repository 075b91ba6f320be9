Imports System.IO
Imports System.Reflection

''' <summary>Settings screens: caption editor, permissions, company, document numbering, program log.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' Returns Nothing when no screen of type T is open, which lets a test check that a screen was
    ''' refused.
    ''' </summary>
    Private Function Screen(Of T As Form)(ByVal xMain As Frm_main) As T
        Return xMain.MdiChildren.OfType(Of T)().SingleOrDefault()
    End Function

    <Fact>
    Public Sub CaptionEditedWithCtrlLShowsWhenTheScreenOpensAgain()
        Ui(Sub()
               Fresh()
               Dim xFile As String = Path.Combine(Application.StartupPath, "Language", "Frm_docno.ns")
               ' Removing the caption file makes the screen's load write a fresh one, whose first
               ' line is the form's own entry.
               File.Delete(xFile)
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnDocno.PerformClick()
                   ' The handler is set up before Ctrl+L opens the caption editor. It changes the
                   ' TH text of the first row, the screen's caption, and saves.
                   OnForm(Of Frm_language)(Sub(f)
                                               f.GridView.MoveFirst()
                                               f.GridView.SetFocusedRowCellValue(f.GridView.Columns("LangTH"), "เลขที่เอกสารใหม่")
                                               f.ToolStripSave.PerformClick()
                                           End Sub)
                   Press(Screen(Of Frm_docno)(xMain), Keys.Control Or Keys.L)
                   ' The file's first line starts with FRM and the form name; this is the row the
                   ' editor changed.
                   Assert.StartsWith("FRM,Frm_docno,", File.ReadAllLines(xFile)(0))
                   Screen(Of Frm_docno)(xMain).Close()
                   ' The new caption shows only on a new instance, so the screen is closed and
                   ' opened again.
                   xMain.ToolsBtnDocno.PerformClick()
                   Assert.Equal("เลขที่เอกสารใหม่", Screen(Of Frm_docno)(xMain).Text)
                   ' The shared parameter is left empty once the editor has closed.
                   Assert.Equal("", myFormParameterStrA)
               Finally
                   xMain.Close()
                   File.Delete(xFile)
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub RightSetToNStopsTheMenuAndDisablesTheToolbarButton()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnPermit.PerformClick()
                   Dim xForm As Frm_permission = Screen(Of Frm_permission)(xMain)
                   xForm.TxtPersoncode.Text = "admin"
                   xForm.GridView.MoveFirst()
                   ' The loop walks the grid by focus, moving on after each check, so every row is
                   ' read through the focused-row calls.
                   For i As Integer = 0 To xForm.GridView.RowCount - 1
                       If xForm.GridView.GetFocusedRowCellValue("Formname") = "Frm_programlog" Then xForm.GridView.SetFocusedRowCellValue(xForm.GridView.Columns("Canopen"), "N")
                       If xForm.GridView.GetFocusedRowCellValue("Formname") = "Frm_docno" Then xForm.GridView.SetFocusedRowCellValue(xForm.GridView.Columns("Canadd"), "N")
                       xForm.GridView.MoveNext()
                   Next
                   xForm.ToolStripSave.PerformClick()
                   ' Saving writes 66 rows for the person and one Add entry in the program log for
                   ' the permission screen.
                   Assert.Equal(66, Rows("Select * From Permission Where Personcode='ADMIN'").Rows.Count)
                   Assert.Equal(1, Rows("Select * From Programlog Where Formname='Frm_permission' And Eventdata='A'").Rows.Count)

                   xMain.ToolsBtnProgramlog.PerformClick()
                   ' A Canopen of "N" stops the log screen from opening at all. A Canadd of "N"
                   ' lets Frm_docno open but with its Add button disabled.
                   Assert.Null(Screen(Of Frm_programlog)(xMain))
                   xMain.ToolsBtnDocno.PerformClick()
                   Assert.False(Screen(Of Frm_docno)(xMain).ToolStripAdd.Enabled)

                   ' F3 removes the person's rows, and every right is "Y" again.
                   xMain.ToolsBtnPermit.PerformClick()
                   xForm = Screen(Of Frm_permission)(xMain)
                   ' The code is typed in upper case while the rows were saved from "admin", and
                   ' F3 still empties the whole table.
                   xForm.TxtPersoncode.Text = "ADMIN"
                   Press(xForm, Keys.F3)
                   Assert.Equal(0, Rows("Select * From Permission").Rows.Count)
                   xMain.ToolsBtnProgramlog.PerformClick()
                   Assert.NotNull(Screen(Of Frm_programlog)(xMain))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub CompanySettingsAreSavedAndReadAtTheNextStart()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnCompany.PerformClick()
                   Dim xForm As Frm_company = Screen(Of Frm_company)(xMain)
                   ' After Fresh, the company row holds "Example Trading Co.".
                   Assert.Equal("Example Trading Co.", xForm.TxtCompanyname.Text)
                   xForm.TxtCompanyname.Text = "บริษัท ทดสอบ จำกัด"
                   xForm.ComboRunningdigit.Text = "6"
                   xForm.ComboShowtoday.Text = "Y"
                   ' F2 saves and closes the screen, which is why it is disposed. Runningdigit is
                   ' read back as the number 6, although it was typed as text.
                   Press(xForm, Keys.F2)
                   Assert.True(xForm.IsDisposed)
                   Dim xRow As DataRow = Rows("Select * From Company").Rows(0)
                   Assert.Equal("บริษัท ทดสอบ จำกัด", xRow("Companyname"))
                   Assert.Equal(6, xRow("Runningdigit"))
                   xMain.Close()

                   ' A new start reads the saved row into myCompanyName, myRunDigit and
                   ' myShowtoday, so the settings outlast the window.
                   xMain = StartMain()
                   Assert.Equal("บริษัท ทดสอบ จำกัด", myCompanyName)
                   Assert.Equal("6", myRunDigit)
                   Assert.Equal("Y", myShowtoday)
                   xMain.ToolsBtnCompany.PerformClick()
                   xForm = Screen(Of Frm_company)(xMain)
                   Assert.Equal("บริษัท ทดสอบ จำกัด", xForm.TxtCompanyname.Text)

                   ' A mistake the screen checks: no digit count is refused with the error
                   ' message, and the saved row stays.
                   xForm.ComboRunningdigit.Text = ""
                   xForm.ToolStripAdd.PerformClick()
                   Assert.StartsWith("ไม่สามารถจัดการข้อมูล เนื่องจาก ", Messages.Last())
                   Assert.False(xForm.IsDisposed)
                   Assert.Equal(6, Rows("Select * From Company").Rows(0)("Runningdigit"))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub DocumentPrefixIsUsedByTheNextNewNumber()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnDocno.PerformClick()
                   Dim xForm As Frm_docno = Screen(Of Frm_docno)(xMain)
                   xForm.TxtPersoncoderef.Text = "EMP"
                   ' The counter is stored as 41 and the new code uses 42, so the next number is
                   ' the stored counter plus one. RunDigit pads it to the company width.
                   xForm.TxtPersoncoderun.Value = 41
                   Press(xForm, Keys.F2)
                   Assert.True(xForm.IsDisposed)

                   xMain.mnuPersoncode.PerformClick()
                   Dim xPerson As Frm_personcode = Screen(Of Frm_personcode)(xMain)
                   xPerson.BtnAutorun.PerformClick()
                   Assert.Equal("EMP" & RunDigit(42), xPerson.TxtPersoncode.Text)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub LogRowsAreFoundByDateAndDeleted()
        Ui(Sub()
               Fresh()
               Using xConn As New MySql.Data.MySqlClient.MySqlConnection(ConnStr)
                   xConn.Open()
                   ' Two rows fall in March (both C001) and one in April, so the March range below
                   ' lists two rows.
                   Call New MySql.Data.MySqlClient.MySqlCommand("Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode,Formname) Values " &
                       "('บันทึกลูกค้า','C001','2024-03-05','09:00','A','admin','Frm_arcode')," &
                       "('บันทึกลูกค้า','C001','2024-03-06','10:00','E','admin','Frm_arcode')," &
                       "('บันทึกลูกค้า','C002','2024-04-01','11:00','A','admin','Frm_arcode')", xConn).ExecuteNonQuery()
               End Using
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnProgramlog.PerformClick()
                   Dim xForm As Frm_programlog = Screen(Of Frm_programlog)(xMain)
                   xForm.TxtBeginday.DateTime = New Date(2024, 3, 1)
                   xForm.TxtEndday.DateTime = New Date(2024, 3, 31)
                   xForm.BtnSeek.PerformClick()
                   Assert.Equal(2, xForm.GridView.RowCount)
                   ' Delete removes the rows the seek listed, so only C002 of April remains.
                   xForm.ToolStripDel.PerformClick()
                   Assert.Equal({"C002"}, Rows("Select Refdoc From Programlog").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub LogPrintListsTheRowsOfTheConditionOrSaysNoneAreFound()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode,Formname) Values " &
                    "('บันทึกลูกค้า','C001','2024-03-05','09:00','A','admin','Frm_arcode'),('บันทึกลูกค้า','C002','2024-03-06','10:00','E','admin','Frm_arcode')," &
                    "('บันทึกลูกค้า','C003','2024-04-01','11:00','E','admin','Frm_arcode')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnProgramlog.PerformClick()
                   Dim xForm As Frm_programlog = Screen(Of Frm_programlog)(xMain)
                   xForm.TxtBeginday.DateTime = New Date(2024, 3, 1)
                   xForm.TxtEndday.DateTime = New Date(2024, 3, 31)
                   ' With the E filter in March only C002 matches, because C001 is an Add and C003
                   ' is in April.
                   xForm.ComboEventdata.Text = "E = Edit"
                   Press(xForm, Keys.F5)
                   ' Single fails unless exactly one preview window opened. The window is closed
                   ' before its page text is read.
                   Dim xPreview = Application.OpenForms.OfType(Of Stimulsoft.Report.StiReportForm)().Single()
                   xPreview.Close()
                   Assert.Contains("Programlog (1)", xPreview.Page.Text)
                   Assert.Contains("C002", xPreview.Page.Text)
                   xForm.ComboEventdata.Text = "D = Delete"
                   ' No row has D, so the screen shows the no-data message and opens no preview.
                   Press(xForm, Keys.F5)
                   Assert.Equal("ไม่พบข้อมูล โปรดตรวจสอบ !", Messages.Last())
                   Assert.Empty(Application.OpenForms.OfType(Of Stimulsoft.Report.StiReportForm)())
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub BackupButtonDumpsTheDatabaseBesideTheProgram()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Dim xFolder As String = Path.Combine(Application.StartupPath, "Backup")
               ' Dumps already in the folder are set aside, so only the file this click writes is
               ' taken.
               Dim xBefore As String() = Directory.GetFiles(xFolder, "*.sql")
               Dim xDump As String = ""
               Try
                   xMain.ToolsBtnBackup.PerformClick()
                   ' WaitFor polls, with 30 as its limit, until a new file named after the test
                   ' database exists and contains "Administrator". This keeps a file still being
                   ' written from being read too early.
                   WaitFor(Function()
                               xDump = Directory.GetFiles(xFolder, TestDb.Name & "_*.sql").Except(xBefore).FirstOrDefault()
                               Return xDump IsNot Nothing AndAlso File.ReadAllText(xDump).Contains("Administrator")
                           End Function, 30)
                   ' On failure, the messages shown are joined into the assertion text.
                   Assert.True(xDump IsNot Nothing, String.Join(" ", Messages))
                   ' The pattern requires a CREATE TABLE statement for the Personcode table, with
                   ' no backtick between the two.
                   Assert.Matches("CREATE TABLE[^`]*`Personcode`", File.ReadAllText(xDump))
               Finally
                   ' The dump is removed so the Backup folder does not grow with every run.
                   If xDump IsNot Nothing Then File.Delete(xDump)
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
