Imports System.IO
Imports System.Threading
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests' helper: makes a fresh database from the schema, points the program's shared
''' connection state at it, and answers message boxes. Every test runs its body through Ui, on the
''' one thread that owns the program's forms (default instances such as Frm_main are per thread).
''' </summary>
Public Module TestDb

    Public ReadOnly Name As String = If(Environment.GetEnvironmentVariable("ALDEVIO_TESTDB"), "aldevio_test")
    Public ReadOnly ConnStr As String = "Server=127.0.0.1;Port=3306;Database=" & Name & ";Uid=aldevio;Pwd=aldevio;"
    ''' <summary>The texts of the message boxes answered, newest last.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The buttons to press on the next message boxes; when empty, "Yes" or else "OK".</summary>
    Public ReadOnly Answers As New Queue(Of String)

    Private mUi As Control
    Private WithEvents mTimer As Windows.Forms.Timer

    ''' <summary>Drops and makes the test database from src/Database/aldevio.sql, and points
    ''' myDatabasetype, myStrConn and myConn at it.</summary>
    Public Sub Fresh()
        Dim xSql As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "aldevio.sql"))
        xSql = xSql.Substring(xSql.IndexOf("USE aldevio;") + "USE aldevio;".Length)
        Using xConn As New MySqlConnection(ConnStr.Replace("Database=" & Name & ";", ""))
            xConn.Open()
            Dim xCmd As New MySqlCommand("DROP DATABASE IF EXISTS " & Name & "; CREATE DATABASE " & Name & " CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci; USE " & Name & ";", xConn)
            xCmd.ExecuteNonQuery()
            Dim xScript As New MySqlScript(xConn, xSql)
            xScript.Execute()
        End Using
        myDatabasetype = 2
        myStrConn = ConnStr
        myConn = New MySqlConnection(myStrConn)
        myUserCode = "admin" : myUserName = "Administrator" : myUserLevel = "A"
        Messages.Clear()
        Answers.Clear()
    End Sub

    ''' <summary>Reads rows for an assertion.</summary>
    Public Function Rows(ByVal xSql As String) As DataTable
        Dim xTable As New DataTable
        Using xAdapter As New MySqlDataAdapter(xSql, ConnStr)
            xAdapter.Fill(xTable)
        End Using
        Return xTable
    End Function

    ''' <summary>Runs a test's body on the UI thread, where message boxes get answered.</summary>
    Public Sub Ui(ByVal xBody As Action)
        If mUi Is Nothing Then
            Dim xReady As New ManualResetEvent(False)
            Dim xThread As New Thread(Sub()
                                          mUi = New Control
                                          mUi.CreateControl()
                                          Dim xHandle = mUi.Handle
                                          mTimer = New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                          LinkStartupFiles()
                                          xReady.Set()
                                          Application.Run()
                                      End Sub)
            xThread.SetApartmentState(ApartmentState.STA)
            xThread.IsBackground = True
            xThread.Start()
            xReady.WaitOne()
        End If
        Dim xError As Exception = Nothing
        mUi.Invoke(Sub()
                       Try
                           xBody()
                       Catch ex As Exception
                           xError = ex
                       End Try
                   End Sub)
        If xError IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(xError).Throw()
    End Sub

    ''' <summary>Under dotnet test the program's StartupPath is the test host's folder: the files
    ''' that the program reads beside its .exe are linked there from the test's output folder.</summary>
    Private Sub LinkStartupFiles()
        For Each xName In {"Language", "ReportsTH", "ReportsEN", "ReportsOT", "ProgramOption.txt", "Backup", "Blank.gif", "Appoint.bmp", "Outoffice.bmp", "Metting.bmp", "Busy.bmp"}
            Dim xFrom = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, xName)
            Dim xTo = Path.Combine(Application.StartupPath, xName)
            ' The backup program reads the DatabaseOption.txt beside its real folder: that one is copied.
            Dim xHow As String = If(xName = "Backup", "cp -r", "ln -s")
            If Directory.Exists(xFrom) OrElse File.Exists(xFrom) Then
                Process.Start("sh", "-c ""rm -rf '" & xTo & "' && " & xHow & " '" & xFrom & "' '" & xTo & "'""").WaitForExit()
            End If
        Next
    End Sub

    ''' <summary>Lets the UI thread work (timers, hand-offs) for the given time.</summary>
    Public Sub Wait(Optional ByVal xMilliseconds As Integer = 300)
        Dim xEnd As Date = Now.AddMilliseconds(xMilliseconds)
        While Now < xEnd
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Runs SQL on the test database (a test's own rows).</summary>
    Public Sub Exec(ByVal xSql As String)
        Using xConn As New MySqlConnection(ConnStr)
            xConn.Open()
            Call New MySqlCommand(xSql, xConn).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Raises an event the way the control itself does (Leave, DoubleClick, KeyDown).</summary>
    Public Sub Raise(ByVal xObject As Object, ByVal xMethod As String, ByVal ParamArray xArgs() As Object)
        xObject.GetType().GetMethod(xMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic, Nothing,
                                    xArgs.Select(Function(a) a.GetType()).ToArray(), Nothing).Invoke(xObject, xArgs)
    End Sub

    ''' <summary>Presses a key on a form or control as the user does (SendKeys doesn't reach
    ''' the windows under Xvfb): its KeyDown handlers run.</summary>
    Public Sub Press(ByVal xControl As Control, ByVal xKey As Keys)
        Raise(xControl, "OnKeyDown", New KeyEventArgs(xKey))
    End Sub

    ''' <summary>The main window's child screen of type T, once it is open.</summary>
    Public Function Child(Of T As Form)(ByVal xMain As Form) As T
        Dim xEnd As Date = Now.AddSeconds(10)
        While Not xMain.MdiChildren.OfType(Of T)().Any() AndAlso Now < xEnd
            Wait(50)
        End While
        Return xMain.MdiChildren.OfType(Of T)().Single()
    End Function

    Private Sub mTimer_Tick(sender As Object, e As EventArgs) Handles mTimer.Tick
        For Each xForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If xForm.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim xField = xForm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(If(xField Is Nothing, xForm.Text, CStr(xField.GetValue(xForm))))
            Dim xButtons = xForm.Controls.OfType(Of Button)().ToList()
            Dim xWant As String = If(Answers.Count > 0, Answers.Dequeue(), If(xButtons.Any(Function(b) b.Text = "Yes"), "Yes", "OK"))
            xButtons.First(Function(b) b.Text = xWant).PerformClick()
        Next
    End Sub
End Module
