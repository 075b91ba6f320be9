Imports System.IO

''' <summary>
''' Starts the main window the way the program does: DatabaseOption.txt names the test database,
''' Frm_main.Load runs as the default instance, TimerLogin connects and opens Frm_login.
''' </summary>
Public Module MainWindow

    Public Function OptionFile(ByVal xName As String) As String
        Return Path.Combine(Application.StartupPath, xName)
    End Function

    Public Sub WriteDatabaseOption()
        File.WriteAllLines(OptionFile("DatabaseOption.txt"), {"2", "", "127.0.0.1", TestDb.Name, "aldevio", "aldevio", "1", "S", ""})
    End Sub

    ''' <summary>Runs xAction on the next form of type T to be shown, modal dialogs included.</summary>
    Public Sub OnForm(Of T As Form)(ByVal xAction As Action(Of T))
        ' A polling WinForms Timer is used because a modal ShowDialog blocks its caller. Tick
        ' events still run on the UI thread's message loop while a modal dialog is open, so the
        ' handler can reach the dialog every 100 ms.
        Dim xTimer As New Timer With {.Interval = 100}
        AddHandler xTimer.Tick, Sub()
                                    Dim xForm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                    ' Ticks are ignored until a form of type T is both open and
                                    ' visible, so an instance that has been created but not yet
                                    ' shown is left alone.
                                    If xForm Is Nothing OrElse Not xForm.Visible Then Exit Sub
                                    ' The timer is disposed before the action runs, so the action
                                    ' fires only once. If the action opened a modal dialog itself,
                                    ' a live timer would keep ticking inside that dialog's loop
                                    ' and run the action again.
                                    xTimer.Dispose()
                                    xAction(xForm)
                                End Sub
        xTimer.Start()
    End Sub

    ''' <summary>
    ''' Polls until xDone returns True or xSeconds pass, calling TestDb.Wait(50) between checks. A
    ''' timeout returns silently, so the callers' asserts after the wait are what fail.
    ''' </summary>
    Public Sub WaitFor(ByVal xDone As Func(Of Boolean), Optional ByVal xSeconds As Integer = 10)
        Dim xEnd As Date = Now.AddSeconds(xSeconds)
        While Not xDone() AndAlso Now < xEnd
            TestDb.Wait(50)
        End While
    End Sub

    Public Sub LoginAs(ByVal xUser As String, ByVal xPassword As String)
        ' Only arms a one-shot handler. It must be called before the step that shows Frm_login,
        ' and it acts on the first visible login form.
        OnForm(Of Frm_login)(Sub(f)
                                 f.TxtPersoncode.Text = xUser
                                 f.TxtPasswords.Text = xPassword
                                 f.BtnOK.PerformClick()
                             End Sub)
    End Sub

    ''' <summary>The started main window, once its status strip shows the logged-in user.</summary>
    Public Function StartMain(Optional ByVal xUser As String = "admin", Optional ByVal xPassword As String = "admin") As Frm_main
        ' The option file must exist and the login handler must be armed before Show, because
        ' showing the window leads to the connection and the login form.
        WriteDatabaseOption()
        LoginAs(xUser, xPassword)
        ' Uses the My.Forms default instance. Once that instance is closed and disposed, the next
        ' access creates a new one, which the restart steps in these tests rely on.
        Dim xMain As Frm_main = AldeVio.My.MyProject.Forms.Frm_main
        xMain.Show()
        ' A blank UserStatus means the login has not finished. After 10 seconds the window is
        ' returned anyway and the caller's asserts report the failure.
        WaitFor(Function() xMain.UserStatus.Text <> "")
        Return xMain
    End Function
End Module

''' <summary>
''' xUnit creates a new instance of this class for every test and calls Dispose after each one, so
''' no test inherits the previous test's DatabaseOption.txt.
''' </summary>
Public Class MainTests
    Implements IDisposable

    ''' <summary>Leaves the test host's folder without a DatabaseOption.txt, as it was.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(OptionFile("DatabaseOption.txt"))
    End Sub

    <Fact>
    Public Sub StartConnectsAndLogsInTheSeededUser()
        Ui(Sub()
               Fresh()
               ' The globals are cleared so that the asserts below show they were set by this
               ' login and not carried over from an earlier test.
               myUserCode = "" : myUserLevel = ""
               Dim xMain As Frm_main = StartMain()
               Try
                   Assert.Equal("[ User Name : Administrator ]", xMain.UserStatus.Text)
                   Assert.StartsWith("C-Database Status : MySQL", xMain.DataStatus.Text)
                   Assert.Equal("admin", myUserCode)
                   Assert.Equal("A", myUserLevel)
                   Assert.Contains(xMain.mnuStcode, xMain.ToolsBtnCodegen.SubItems)
               Finally
                   ' Closing in Finally keeps a failed assert from leaving the main window open
                   ' for the next test.
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndCancelClosesTheProgram()
        Ui(Sub()
               Fresh()
               WriteDatabaseOption()
               Dim xRefused As Boolean
               OnForm(Of Frm_login)(Sub(f)
                                        f.TxtPersoncode.Text = "admin"
                                        f.TxtPasswords.Text = "ADMIN"
                                        f.BtnOK.PerformClick()
                                        ' "ADMIN" differs from the seeded password only in case.
                                        ' The form staying visible with its password box emptied
                                        ' is taken as the refusal, and it is captured before
                                        ' Cancel changes the form.
                                        xRefused = f.Visible And f.TxtPasswords.Text = ""
                                        ' Cancel is pressed inside the same callback, so one
                                        ' handler covers both steps. The wait below then detects
                                        ' the program closing as xMain being disposed.
                                        f.BtnCancel.PerformClick()
                                    End Sub)
               Dim xMain As Frm_main = AldeVio.My.MyProject.Forms.Frm_main
               xMain.Show()
               WaitFor(Function() xMain.IsDisposed)
               Assert.True(xRefused)
               Assert.Contains("รหัสผู้ใช้หรือรหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ !", Messages)
               Assert.True(xMain.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub ConnectionDialogWritesTheFileTheNextConnectReads()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ButtonItemConn.PerformClick()
                   ' Single fails if the dialog is missing or was opened twice as an MDI child.
                   Dim xDialog As Frm_datalogin = xMain.MdiChildren.OfType(Of Frm_datalogin)().Single()
                   ' The dialog is filled from the file StartMain wrote, so it shows TestDb.Name.
                   Assert.Equal(TestDb.Name, xDialog.TxtDatabasename.Text)
                   xDialog.TxtServername.Text = "localhost"
                   ' Armed before OK, so that a login form shown by the reconnect that OK triggers
                   ' is answered.
                   LoginAs("admin", "admin")
                   xDialog.BtnOK.PerformClick()
                   Assert.Equal({"2", "", "localhost", TestDb.Name, "aldevio", "aldevio", "1", "S", ""}, File.ReadAllLines(OptionFile("DatabaseOption.txt")))
                   ' The status can change after OK returns, so it is polled instead of asserted
                   ' at once.
                   WaitFor(Function() xMain.DataStatus.Text.Contains("localhost"))
                   Assert.StartsWith("C-Database Status : MySQL [ Server Name : localhost ]", xMain.DataStatus.Text)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub LanguageSwitchWritesProgramOptionAndChangesCaptions()
        Ui(Sub()
               Fresh()
               ' Dispose touches only DatabaseOption.txt, so this file is saved here and written
               ' back in Finally.
               Dim xSaved As String = File.ReadAllText(OptionFile("ProgramOption.txt"))
               Dim xMain As Frm_main = StartMain()
               Try
                   Assert.Equal("รหัสสินค้า/บริการ", xMain.mnuStcode.Text)
                   ' Armed before ControlBtnLang is clicked, because the click is what shows the
                   ' language dialog.
                   OnForm(Of Frm_setlanguage)(Sub(f)
                                                  f.RadioButtonEN.Checked = True
                                                  f.BtnOK.PerformClick()
                                              End Sub)
                   xMain.ControlBtnLang.PerformClick()
                   ' After English is chosen the main window closes itself. The wait ends once it
                   ' is disposed.
                   WaitFor(Function() xMain.IsDisposed)
                   Assert.Equal({"Language=EN"}, File.ReadAllLines(OptionFile("ProgramOption.txt")))
                   ' A second StartMain gets a new default instance, which starts with the
                   ' captions for "Language=EN".
                   xMain = StartMain()
                   Assert.Equal("Products/Services", xMain.mnuStcode.Text)
                   Assert.Equal("Master Data", xMain.RibbonTabItem1.Text)
               Finally
                   File.WriteAllText(OptionFile("ProgramOption.txt"), xSaved)
                   ' The global is reset along with the file, so later tests in the same process
                   ' start in Thai.
                   myLanguage = "TH"
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub AboutAndCalculatorOpenFromTheirMenuItems()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.ButtonItemAbout.PerformClick()
                   Dim xAbout As Frm_about = xMain.MdiChildren.OfType(Of Frm_about)().Single()
                   Assert.Equal("NCMNM", xAbout.LabelVersion.Text)
                   Assert.Equal(mySN, xAbout.LabelSN.Text)
                   xMain.ControlBtnCal.PerformClick()
                   Dim xCalc As Frm_calculator = xMain.MdiChildren.OfType(Of Frm_calculator)().Single()
                   ' Keys are typed as 12 + 3 * 2 =. The expected 30 shows left-to-right
                   ' evaluation: 12+3 gives 15, then 15*2 gives 30. Operator precedence would have
                   ' given 18.
                   For Each xKey As String In {"1", "2", "+", "3", "*", "2", "="}
                       ' Single fails if no button, or more than one button, carries the key's
                       ' text.
                       xCalc.Controls.OfType(Of Button)().Single(Function(b) b.Text = xKey).PerformClick()
                   Next
                   Assert.Equal("30", xCalc.TxtDisplay.Text)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub UnregisterMarksTheLicenceFileSoTheNextStartCloses()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Dim xFile As String = myFilepath & myXFile
               ' The raw bytes restore the file exactly in Finally, while the lines are used for
               ' the comparisons.
               Dim xSaved() As Byte = File.ReadAllBytes(xFile)
               Dim xBefore() As String = File.ReadAllLines(xFile)
               Try
                   xMain.ButtonItemUnregis.PerformClick()
                   Dim xForm As Frm_unregister = xMain.MdiChildren.OfType(Of Frm_unregister)().Single()
                   Assert.Equal(mySN, xForm.LabelSN.Text)
                   xForm.BtnOK.PerformClick()
                   xMain.Close()
                   Dim xAfter() As String = File.ReadAllLines(xFile)
                   ' Every line after the first must be unchanged by unregistering.
                   Assert.Equal(xBefore.Skip(1), xAfter.Skip(1))
                   ' On the first line, only the two characters starting at index 41 may change.
                   ' Removing them from both versions must leave equal strings.
                   Assert.Equal(xBefore(0).Remove(41, 2), xAfter(0).Remove(41, 2))
                   ' The closed window was disposed, so this access yields a new instance. With
                   ' the marked file, that instance closes itself, which the wait detects.
                   xMain = AldeVio.My.MyProject.Forms.Frm_main
                   xMain.Show()
                   WaitFor(Function() xMain.IsDisposed)
                   Assert.True(xMain.IsDisposed)
               Finally
                   ' Writing the saved bytes back leaves the licence file as it was before the
                   ' test.
                   File.WriteAllBytes(xFile, xSaved)
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub LoginAgainSwitchesToAUserMadeOnTheStaffScreen()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   xMain.mnuPersoncode.PerformClick()
                   Dim xPerson As Frm_personcode = Child(Of Frm_personcode)(xMain)
                   xPerson.TxtPersoncode.Text = "S2" : xPerson.TxtPersonname.Text = "Somsri"
                   xPerson.ComboPrguser.Text = "Y" : xPerson.TxtPasswords.Text = "pw" : xPerson.ToolStripSave.PerformClick()
                   ' Armed before ButtonItemLogin is clicked, because that click shows the login
                   ' form. The asserts follow the click with no wait.
                   LoginAs("S2", "pw")
                   xMain.ButtonItemLogin.PerformClick()
                   Assert.Equal("[ User Name : Somsri ]", xMain.UserStatus.Text)
                   Assert.Equal("S2", myUserCode)
                   ' The new user ends up with level "N", although no level was typed on the staff
                   ' screen.
                   Assert.Equal("N", myUserLevel)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub StatusStripColourTrayAndExitWorkOnTheMainWindow()
        Ui(Sub()
               Fresh()
               Dim xMain As Frm_main = StartMain()
               Try
                   ' Two clicks on MainStatus toggle the web browser between visible and filling
                   ' the window, and then hidden and undocked.
                   Raise(xMain.MainStatus, "OnClick", EventArgs.Empty)
                   Assert.True(xMain.WebBrowser.Visible And xMain.WebBrowser.Dock = DockStyle.Fill)
                   Raise(xMain.MainStatus, "OnClick", EventArgs.Empty)
                   Assert.False(xMain.WebBrowser.Visible Or xMain.WebBrowser.Dock = DockStyle.Fill)
                   ' Each press of ButtonItemColor moves to the next entry in this order, starting
                   ' from the style in effect after login. Comparing tuples checks the style and
                   ' the ribbon colour together.
                   For Each xStep In {(DevComponents.DotNetBar.eStyle.Office2007Blue, Color.LightSteelBlue), (DevComponents.DotNetBar.eStyle.Office2007Silver, Color.Gainsboro), (DevComponents.DotNetBar.eStyle.Office2007Black, Color.DarkGray)}
                       xMain.ButtonItemColor.PerformClick()
                       Assert.Equal(xStep, (xMain.StyleManager.ManagerStyle, xMain.MainRibbonControl.BackColor))
                   Next
                   xMain.ControlBtnHide.PerformClick()
                   Assert.False(xMain.Visible)
                   ' Hiding removes the window from view, and clicking the tray icon shows it
                   ' again.
                   Raise(xMain.NotifyIcon, "OnClick", EventArgs.Empty)
                   Assert.True(xMain.Visible)
                   xMain.ButtonItemExit.PerformClick()
                   Assert.True(xMain.IsDisposed)
               Finally
                   xMain.Close()
               End Try
           End Sub)
    End Sub
End Class
