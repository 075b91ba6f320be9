Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

''' <summary>Customers and quick search: Frm_arcode, Frm_arhistory, Frm_seekarcode, Frm_fastdata.</summary>
Public Class CustomerTests

    ''' <summary>The main window with customer C01 "Acme Ltd" and its customer screen showing it.</summary>
    Private Function OpenAcme(ByRef xMain As Frm_main) As Frm_arcode
        ' Seeds one customer with one contact, opens the customer screen from BtnQ1 and types the
        ' code. The main window is returned ByRef so that the calling test can close it in its
        ' Finally.
        Exec("Insert Into Arcode(Arcode,Artype,Arname,Artel,Policylevel) Values ('C01','1','Acme Ltd','02-123456','1')")
        Exec("Insert Into Arcontact(Arcode,Arcontactitem,Arcontactname) Values ('C01',1,'Somchai')")
        xMain = StartMain()
        xMain.BtnQ1.PerformClick()
        Dim f As Frm_arcode = Child(Of Frm_arcode)(xMain)
        f.TxtArcode.Text = "C01"
        ' Moving focus off the code box is what takes the screen from the typed code to the stored
        ' customer.
        f.TxtArname.Focus()
        Return f
    End Function

    <Fact>
    Public Sub CustomerWithContactsLikesCommentsAndPolicyIsSavedAndReadBack()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Likecode Values ('L1','Golf')")
               Exec("Insert Into Unlikecode Values ('U1','Noise')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnArcode.PerformClick()
                   Dim f As Frm_arcode = Child(Of Frm_arcode)(xMain)
                   f.TxtArname.Text = "Acme Ltd"
                   ' F2 is refused when there is no customer code, and nothing is written.
                   Press(f, Keys.F2)
                   Assert.Equal("ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !", Messages.Last())
                   Assert.Equal(0, Rows("Select * From Arcode").Rows.Count)

                   ' The automatic number gives "00001", the code asserted after the save.
                   f.BtnAutorun.PerformClick()
                   f.TabControl.SelectedTab = f.TabPage2
                   ' Each added contact gets the next item number, which gives 1 and 2.
                   For Each xName As String In {"Somchai", "Suda"}
                       f.TxtArcontactname.Text = xName
                       f.BtnAddContactitem.PerformClick()
                   Next
                   ' The dialog's actions are set up first, and the button that opens it is
                   ' clicked afterwards.
                   OnForm(Of Frm_arhistory)(Sub(h)
                                                h.ComboOccupation.Text = "Sales, retail"
                                                Press(h, Keys.F2)
                                            End Sub)
                   f.BtnAddHistory.PerformClick()
                   f.GridViewLike.SetFocusedRowCellValue(f.GridViewLike.Columns("Likecode"), "L1")
                   ' U9 is not in Unlikecode. It is overwritten in the same cell by U1, whose
                   ' description must then be looked up.
                   For Each xCode As String In {"U9", "U1"}
                       f.GridViewUnlike.SetFocusedRowCellValue(f.GridViewUnlike.Columns("Unlikecode"), xCode)
                   Next
                   Assert.Equal("Noise", f.GridViewUnlike.GetFocusedRowCellValue("Unlikedes"))
                   f.GridViewComments.SetFocusedRowCellValue(f.GridViewComments.Columns("Arcomments"), "Pays on time")
                   f.GridViewDoclink.SetFocusedRowCellValue(f.GridViewDoclink.Columns("Doclinkfilepath"), "C:\Docs\contract.pdf")
                   ' Index 1 is stored as Policylevel "2".
                   f.ComboPolicylevel.SelectedIndex = 1
                   f.GridViewPolicy.SetFocusedRowCellValue(f.GridViewPolicy.Columns("Personcode"), "admin")
                   Press(f, Keys.F2)
                   ' One F2 writes the customer and every tab's rows: contacts, likes, history,
                   ' comments, document link and policy.
                   Assert.Equal({"00001", "Acme Ltd", "2"}, Rows("Select Arcode,Arname,Policylevel From Arcode").Rows(0).ItemArray)
                   Assert.Equal({"1 Somchai", "2 Suda"}, Rows("Select Concat(Arcontactitem,' ',Arcontactname) From Arcontact Order By 1").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
                   Assert.Equal({"L1", "Golf"}, Rows("Select Likecode,Likedes From Arlike").Rows(0).ItemArray)
                   ' The history dialog set no hobby, so the hobby is stored as an empty string
                   ' rather than null.
                   Assert.Equal({"Sales, retail", ""}, Rows("Select Occupation,Hobby From Arhistory").Rows(0).ItemArray)
                   Assert.Equal({1, "Pays on time"}, Rows("Select Arcommentsitem,Arcomments From Arcomments").Rows(0).ItemArray)
                   Assert.Equal("C:\Docs\contract.pdf", Rows("Select Doclinkfilepath From Ardoclink").Rows(0)(0))
                   ' The policy row stores the staff name looked up from the code admin.
                   Assert.Equal("Administrator", Rows("Select Personname From Arpolicy Where Arcode='00001'").Rows(0)(0))

                   ' After F4, typing the saved code and leaving the box must reload it in edit
                   ' mode, with its contact and comment rows.
                   Press(f, Keys.F4)
                   f.TxtArcode.Text = "00001"
                   Raise(f.TxtArcode, "OnLeave", EventArgs.Empty)
                   Assert.Equal({"Acme Ltd", "E"}, {f.TxtArname.Text, ChkMode(f.Text)})
                   Assert.Equal("Suda", f.GridViewContact.GetRowCellValue(1, "Arcontactname"))
                   Assert.Equal("Pays on time", f.GridViewComments.GetRowCellValue(0, "Arcomments"))
                   ' The apostrophe must be saved verbatim, and the edit must keep the document
                   ' link row.
                   f.TxtArname.Text = "O'Neil Co"
                   Press(f, Keys.F2)
                   Assert.Equal({"O'Neil Co", "C:\Docs\contract.pdf"}, {Rows("Select Arname From Arcode").Rows(0)(0), Rows("Select Doclinkfilepath From Ardoclink").Rows(0)(0)})
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub PersonalProfileIsSavedWithTheCustomer()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Hobby Values ('Golf')")
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ToolsBtnArcode.PerformClick()
                   Dim f As Frm_arcode = Child(Of Frm_arcode)(xMain)
                   f.TxtArcode.Text = "P01"
                   f.TxtArname.Text = "Suda"
                   ' The combo indexes are stored as codes: customer type index 1, sex "F" and
                   ' marital status "2".
                   f.ComboArtype.SelectedIndex = 1
                   OnForm(Of Frm_arhistory)(Sub(h)
                                                h.ComboSex.SelectedIndex = 1
                                                h.ComboMarrystatus.SelectedIndex = 1
                                                ' Index 0 is the only hobby seeded above.
                                                h.ComboHobby.SelectedIndex = 0
                                                h.TxtIDCardNo.Text = "3100"
                                                h.ComboOccupation.Text = "Sales, retail"
                                                Press(h, Keys.F2)
                                            End Sub)
                   f.BtnHistory.PerformClick()
                   Press(f, Keys.F2)
                   Assert.Equal({"P01", "F", "2", "Golf", "3100", "Sales, retail"}, Rows("Select Arcode,Sex,Marrystatus,Hobby,IDCardNo,Occupation From Arhistory").Rows(0).ItemArray)
                   ' The customer row links to the saved history by its id, 1.
                   Assert.Equal(1, Rows("Select HistorylinkID From Arcode").Rows(0)(0))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub CustomerCardPrintsThePreview()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = Nothing
               Try
                   ' F5 on the loaded customer prints its card, and exactly one preview must open.
                   Press(OpenAcme(xMain), Keys.F5)
                   Dim xViewer As StiReportForm = Application.OpenForms.OfType(Of StiReportForm)().Single()
                   ' The viewer is closed first, and its report is still read afterwards.
                   xViewer.Close()
                   Assert.EndsWith("Rep_arcode.mrt", xViewer.Report.ReportFile)
                   ' The report's data carries the contact seeded by OpenAcme.
                   Assert.Equal("Somchai", xViewer.Report.DataSets.Single().Tables("Arcontact").Rows(0)("Arcontactname"))
                   ' The print is the only logged event, with the letter "P".
                   Assert.Equal("P", Rows("Select Eventdata From Programlog").Rows(0)(0))
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub AppointmentTabListsTheCustomersAppointmentsAndOpensOne()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Arappointhead(Docno,Days,Subject,Arcode,Arname,Usercode,Policylevel) Values ('AP1',CurDate(),'Demo','C01','Acme Ltd','admin','1')")
               Dim xMain As Frm_main = Nothing
               Try
                   Dim f As Frm_arcode = OpenAcme(xMain)
                   ' The appointment tab lists the appointments of the loaded customer, and a
                   ' double-click opens the selected one.
                   f.TabControl.SelectedTab = f.TabPage7
                   Assert.Equal("Demo", f.GridViewArappoint.GetRowCellValue(0, "Subject"))
                   Raise(f.GridViewArappoint, "OnDoubleClick")
                   Assert.Equal("AP1", Child(Of Frm_arappoint)(xMain).TxtDocno.Text)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub SeekDialogHandsTheCustomerBack()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Arcode(Arcode,Arname) Values ('C02','Bolt Co')")
               Dim xMain As Frm_main = Nothing
               Try
                   Dim f As Frm_arcode = OpenAcme(xMain)
                   OnForm(Of Frm_seekarcode)(Sub(s)
                                                 s.TxtSeek.Text = "Bolt"
                                                 ' F7 searches for "Bolt", which matches only the
                                                 ' second customer, and the double-click hands the
                                                 ' first row back.
                                                 Press(s, Keys.F7)
                                                 s.GridView.FocusedRowHandle = 0
                                                 Raise(s.GridView, "OnDoubleClick")
                                             End Sub)
                   f.BtnSeekAr.PerformClick()
                   ' The picked customer replaces the loaded one in both boxes.
                   Assert.Equal({"C02", "Bolt Co"}, {f.TxtArcode.Text, f.TxtArname.Text})
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub QuickSearchFindsAndOpensACustomer()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Arcode(Arcode,Arname) Values ('C01','Acme Ltd'),('C02','Bolt Co')")
               Dim xMain As Frm_main = StartMain()
               Try
                   ' The quick search screen opens from BtnQ4. F7 searches, and F2 opens the found
                   ' customer.
                   xMain.BtnQ4.PerformClick()
                   Dim q As Frm_fastdata = Child(Of Frm_fastdata)(xMain)
                   q.TxtSeekArcode.Text = "Bolt"
                   Press(q, Keys.F7)
                   Assert.Equal(1, q.GridViewArcode.RowCount)
                   Press(q, Keys.F2)
                   Assert.Equal("Bolt Co", Child(Of Frm_arcode)(xMain).TxtArname.Text)
                   ' No message may appear along the way.
                   Assert.Empty(Messages)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub SectorLevelGroupAndBusinessAreLookedUpByButtonAndOnLeave()
        Ui(Sub()
               Fresh()
               Exec("Insert Into Arsectorcode Values ('S1','Retail')")
               Exec("Insert Into Arlevelcode Values ('V1','Gold')")
               Dim xMain As Frm_main = Nothing
               Try
                   Dim f As Frm_arcode = OpenAcme(xMain)
                   ' The sector is picked through its seek dialog, and the level is looked up when
                   ' its box is left. Both descriptions come from the codes seeded above.
                   OnForm(Of Frm_seekarsectorcode)(Sub(s)
                                                       Press(s, Keys.F7)
                                                       s.GridView.FocusedRowHandle = 0
                                                       Raise(s.GridView, "OnDoubleClick")
                                                   End Sub)
                   f.BtnArsector.PerformClick()
                   f.TxtArlevelcode.Text = "V1"
                   Raise(f.TxtArlevelcode, "OnLeave", EventArgs.Empty)
                   Assert.Equal({"S1", "Retail", "Gold"}, {f.TxtArsectorcode.Text, f.TxtArsectordes.Text, f.TxtArleveldes.Text})
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
