Imports System.IO
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first line of myFilepath &amp; xFile and decodes it by lowering each
    ''' character code by 13. It then takes fields from fixed positions in the decoded text: a
    ''' two-digit counter at 27–28, four three-character groups at 29–40, and a two-character flag
    ''' at 42–43. Depending on the flag, it either closes the form, returns, or raises the counter,
    ''' checks it against myActivatecount, re-encodes the line with +13 and rewrites the file.
    ''' </summary>
    Private Sub ReadFile(ByVal xFile As String)
        Try
            Dim bCheckFile As String = ""
            Dim bNO As Integer = 0
            Dim bChrW As String
            Dim bCheck As String = ""
            Dim bCheckLicen As String = ""
            Dim xChr As String = ""
            Dim xi As Integer = 0
            Dim bFile As String
            Dim bChr As String = ""
            Dim bA As String = ""
            Dim bB As String = ""
            Dim bA1 As String = ""
            Dim bA2 As String = ""
            Dim bA3 As String = ""
            Dim bA4 As String = ""
            Dim bHddID As String = ""
            Dim bPrisarix As String = ""
            Dim bCountActivate As String = ""
            Dim bEncodeString As String = ""

            ' A missing file gets the same result as an exhausted counter: myActivate becomes "Y"
            ' and nothing is written.
            bFile = myFilepath & xFile
            If System.IO.File.Exists(bFile) = False Then
                myActivate = "Y"
                Exit Sub
            End If
            ' Every line is read, but only line index 0 is kept; the loop just drains the rest. An
            ' empty file leaves bCheckFile as "", so decoding is skipped and every field stays "".
            Using objReader As StreamReader = File.OpenText(bFile)
                Dim bLine As String = objReader.ReadLine
                While Not bLine Is Nothing
                    If xi = 0 Then
                        bCheckFile = bLine
                    End If
                    xi += 1
                    bLine = objReader.ReadLine
                End While
                objReader.Close()
            End Using
            ' Each pass appends one decoded character to xChr and re-extracts all fields from the
            ' text built so far, so only the last pass's values matter. Mid returns "" or a
            ' shorter string when a start position is past the end, so a short line gives empty or
            ' partial fields rather than an error.
            For xFor As Integer = 1 To bCheckFile.Length
                bChr = Mid(bCheckFile, xFor, 1)
                ' The shift is a fixed −13 per UTF-16 code unit, so a stored "N" (78) decodes to
                ' "A" (65). The number passes through the String bChrW before ChrW turns it back
                ' into a character.
                bChrW = AscW(bChr) - 13
                xChr = xChr & ChrW(bChrW)
                bCheck = Mid(xChr, 27, 2)
                bA1 = Mid(xChr, 29, 3)          '' A1
                bA2 = Mid(xChr, 32, 3)          '' A2
                bA3 = Mid(xChr, 35, 3)          '' A3
                bA4 = Mid(xChr, 38, 3)          '' A4
                bCheckLicen = Mid(xChr, 42, 2)
                bA = Mid(xChr, 64, 2)
                bB = Mid(xChr, 18, 4)
                ' With a decoded line of at least 40 characters, mySN ends up as four
                ' three-character groups joined by dashes, for example "123-456-789-012".
                mySN = bA1 & "-" & bA2 & "-" & bA3 & "-" & bA4

            Next

            ' The flag at positions 42–43 picks the path. "un" arms TimerClose so that
            ' TimerClose_Tick closes the form after 2000 ms, and the file is not rewritten.
            If bCheckLicen = "un" Then
                TimerClose.Interval = 2000
                TimerClose.Enabled = True
                Exit Sub
            End If

            ' "ok" returns with the file and myActivate left as they are.
            If bCheckLicen = "ok" Then
                Exit Sub
            End If

            ' CInt throws on an empty or non-numeric counter, such as from a short line, and the
            ' Catch then sets myActivate to "Y". Example: a stored "04" becomes 5, and with
            ' myActivatecount = 4 the test 5 > 4 sets myActivate to "Y" and pins the counter at
            ' 99.
            bNO = CInt(bCheck) + 1
            If bNO > myActivatecount Then
                myActivate = "Y"
                bNO = 99
            End If
            ' Pads single digits so the counter keeps exactly two characters and the later fields
            ' keep their positions: 5 becomes "05", while 12 and 99 stay as they are.
            If bNO < 10 Then
                bCheck = "0" & bNO
            Else
                bCheck = bNO
            End If

            ' The groups are joined here without dashes, unlike mySN, so they take exactly
            ' positions 29–40 in the rebuilt line.
            bHddID = bA1 & bA2 & bA3 & bA4
            ' The fixed prefix is 26 characters long, which puts the counter at 27–28 and the
            ' groups at 29–40, matching where the decoder reads them. The "-" of the suffix then
            ' sits at 41 and "no" at 42–43, so a rewritten line carries neither "un" nor "ok". Any
            ' change to the prefix length moves every field.
            bPrisarix = "ProgrambyPrisarix1999since" & bCheck & bHddID & "-noactivate22062520160907"
            ' Mirrors the decode step: each character's code is raised by 13 and the results are
            ' appended in order.
            For xFor As Integer = 1 To bPrisarix.Length
                bCountActivate = Mid(bPrisarix, xFor, 1)
                bChrW = AscW(bCountActivate) + 13
                bEncodeString = bEncodeString & Chr(bChrW)
            Next
            Using sw As StreamWriter = File.CreateText(bFile)
                sw.WriteLine(bEncodeString)
                ' Writes the same fourteen fixed lines sixteen times (224 lines) after the encoded
                ' line; ReadFile skips all of them when reading.
                For xi = 0 To 15
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                sw.Close()
            End Using

        Catch em As Exception
            ' Any failure while reading, parsing or writing, including CInt on a bad counter, ends
            ' here with myActivate set to "Y".
            myActivate = "Y"
        End Try
    End Sub
    ''' <summary>
    ''' Reads DatabaseOption.txt by line index: 0 database type, 1 Access file, 2 server, 3
    ''' database, 4 user, 5 password, 6 connect-on-startup flag, 7 authentication flag, 8 SQL Server
    ''' version. It then builds myStrConn, test-opens a connection, sets the status text and shows
    ''' the login dialog.
    ''' </summary>
    Private Sub TimerLogin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLogin.Tick
        ' Disabling first makes the tick run once per enabling, even while the modal login dialog
        ' below keeps the message loop running.
        TimerLogin.Enabled = False
        Dim xFile As String
        Dim xAccessFile As String = ""
        Dim xServerName As String = ""
        Dim xDatabaseName As String = ""
        Dim xUsername As String = ""
        Dim xPassword As String = ""
        Dim xStatusDirect As String = ""
        ' Defaults to "S", so an options file with fewer than eight lines uses SQL login
        ' authentication for SQL Server.
        Dim xStop As String = "S"
        xFile = Application.StartupPath & "\DatabaseOption.txt"
        ' With no options file nothing happens: no connection string, no status text and no login
        ' prompt.
        If System.IO.File.Exists(xFile) = False Then
        Else
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Using objReader As System.IO.StreamReader = System.IO.File.OpenText(xFile)
                Dim a As Integer = 0
                Dim bLine As String = objReader.ReadLine
                While Not bLine Is Nothing
                    If a = 0 Then
                        If bLine = "0" Then
                            myDatabasetype = 0 ''--> Access
                        End If
                        If bLine = "1" Then
                            myDatabasetype = 1 ''--> SQLServer
                        End If
                        If bLine = "2" Then
                            myDatabasetype = 2 ''--> MySQL
                        End If
                    End If
                    If a = 1 Then
                        xAccessFile = bLine '' AccessDatabase
                    End If
                    If a = 2 Then
                        xServerName = bLine ''--> ServerName
                    End If
                    If a = 3 Then
                        xDatabaseName = bLine ''--> DatabaseName
                    End If
                    If a = 4 Then
                        xUsername = bLine   ''--> Username
                    End If
                    If a = 5 Then
                        xPassword = bLine   ''--> Password
                    End If
                    If a = 6 Then
                        ' xStatusDirect is a String, so this stores "0" or "1". A file with fewer
                        ' than seven lines leaves it "", which is not "0", so the connection
                        ' attempt still runs.
                        If bLine = "0" Then
                            xStatusDirect = 0
                        Else
                            xStatusDirect = 1
                        End If
                    End If
                    If a = 7 Then
                        xStop = bLine
                    End If
                    If a = 8 Then
                        mySQLServerVersion = bLine ''--> SQL Server Version
                    End If
                    bLine = objReader.ReadLine
                    a = a + 1
                End While
                objReader.Close()
            End Using

            ''--------------------- CheckDatabaseon startup Y/N--------------------
            If xStatusDirect = "0" Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ''----------------------------------------------------------------------
            ''--------------------- connectionstring -------------------------------
            If myDatabasetype = 0 Then
                myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & xAccessFile
            End If
            If myDatabasetype = 1 Then
                If xStop = "S" Then
                    Dim tx As Integer = 0
                    Dim ty As Integer = 0
                    ' tx becomes 1 when the server name starts with a digit 0–9 or has ":" as its
                    ' fifth character. A name beginning with a digit, such as a numeric address,
                    ' therefore gets the TCP form below, while a plain host or instance name gets
                    ' the simple form.
                    For ty = 0 To 9
                        If Mid(xServerName, 1, 1) = CStr(ty) Then  '' Servername start 1 number
                            tx = 1
                        End If
                    Next
                    If Mid(xServerName, 5, 1) = ":" Then
                        tx = 1
                    End If
                    If tx = 0 Then
                        myStrConn = "Data Source=" & xServerName & ";Initial Catalog=" & xDatabaseName & ";"
                        myStrConn = myStrConn & "Persist Security Info=True;User ID=" & xUsername & ";Password=" & xPassword
                    Else
                        ' The ",1433" appends the port to the server name, and DBMSSOCN selects
                        ' the TCP/IP network library.
                        myStrConn = "Data Source=" & xServerName & ",1433;Network Library=DBMSSOCN;"
                        myStrConn = myStrConn & "Initial Catalog=" & xDatabaseName & ";User ID=" & xUsername & ";Password=" & xPassword & ";"
                    End If
                Else
                    myStrConn = "Data Source=" & xServerName & ";"
                    myStrConn = myStrConn & "Initial Catalog=" & xDatabaseName & ";"
                    myStrConn = myStrConn & "integrated Security=SSPI;"
                    myStrConn = myStrConn & "Persist Security info=False;"
                    myStrConn = myStrConn & "Trusted_Connection=Yes;"
                End If
            End If
            If myDatabasetype = 2 Then ''--> MySQL
                myStrConn = "Server=" & xServerName & ";Port=3306;Database=" & xDatabaseName & ";"
                myStrConn = myStrConn & "Uid=" & xUsername & ";Pwd=" & xPassword & ";"
            End If
            ''-------------------------------------------------------------------------------
            Try
                ' When myDatabasetype is none of 0, 1 or 2, myConn is not replaced here and
                ' myStrConn was not rebuilt above.
                Select Case myDatabasetype
                    Case 0
                        myConn = New OleDb.OleDbConnection
                    Case 1
                        myConn = New SqlClient.SqlConnection
                    Case 2
                        myConn = New MySql.Data.MySqlClient.MySqlConnection
                End Select
                ' Opens the connection only as a test and closes it right after. Any failure in
                ' Open jumps to the Catch, which marks the status as not connected.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                myConn.Close()
                ' ReadCompany runs on a new Frm_company only after the test open succeeded; an
                ' exception from it also lands in the Catch.
                Call New Frm_company().ReadCompany()
                ' The leading "C" here, or "N" in the Catch, is what the button handlers test
                ' before opening database forms.
                DataStatus.ForeColor = Color.Green
                If myDatabasetype = 0 Then ' Access 
                    DataStatus.Text = "C-Database Status : Access Database [ " + xAccessFile & " ]"
                End If
                If myDatabasetype = 1 Then ' SQL
                    DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " + xServerName & " ]" & "  [ Database Name : " & xDatabaseName & " ]"
                End If
                If myDatabasetype = 2 Then ' MySQL
                    DataStatus.Text = "C-Database Status : MySQL [ Server Name : " + xServerName & " ]" & "  [ Database Name : " & xDatabaseName & " ]"
                End If
                Cursor.Current = System.Windows.Forms.Cursors.Default
                ' When CheckForm reports an open Frm_login, the login step and the today form are
                ' skipped.
                If CheckForm("Frm_login") = False Then
                    Dim v As New Frm_login
                    v.Location = New Point(129, 101)
                    v.ShowDialog(Me)
                    ' The dialog is modal. An empty myFormParameterStrA after it closes counts as
                    ' no login and closes the main form.
                    If myFormParameterStrA.Length = 0 Then
                        Me.Close()
                    Else
                        UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"

                        ' Frm_showtoday opens as an MDI child only after a successful login and
                        ' only when myShowtoday is "Y".
                        If myShowtoday = "Y" Then
                            Dim v1 As New Frm_showtoday()
                            With v1
                                .MdiParent = Me
                                .Show()
                            End With
                        End If
                    End If
                End If
            Catch ex As Exception
                ' The "N" prefix makes the database buttons refuse to open forms until a later
                ' successful connection changes the status.
                DataStatus.ForeColor = Color.Red
                DataStatus.Text = "N-Database Status : No Connection"
                UserStatus.Text = ""
                MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Fires once, 2000 ms after ReadFile found the "un" flag, and closes the main form.
    ''' </summary>
    Private Sub TimerClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClose.Tick
        TimerClose.Enabled = False
        Me.Close()
    End Sub

    Private Sub TimerShowLang_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShowLang.Tick
        ShowLang()
    End Sub

    ''' <summary>
    ''' Opens the connection settings form as an MDI child only when CheckForm returns False. It
    ''' needs no database, so the "N" status is not checked.
    ''' </summary>
    Private Sub ButtonItemConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemConn.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim v As New Frm_datalogin
            With v
                .MdiParent = Me
                .Show()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Runs the same login sequence as TimerLogin_Tick, but only when the status does not start
    ''' with "N" and OpenPermission returns "Y". An empty user name after the dialog closes the main
    ''' form.
    ''' </summary>
    Private Sub ButtonItemLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemLogin.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_login") = "Y" Then
            If CheckForm("Frm_login") = False Then
                Dim v As New Frm_login
                v.Location = New Point(129, 101)
                v.ShowDialog(Me)
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                    Exit Sub
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the calculator as an MDI child when CheckForm returns False; no connection or
    ''' permission check applies.
    ''' </summary>
    Private Sub ButtonItemCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim v As New Frm_calculator
            With v
                .MdiParent = Me
                .Show()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Process.Start hands CRMHelp.pdf in the startup folder to the shell, which opens it with the
    ''' associated program. A missing file or a missing association raises an exception that is
    ''' shown with mErrorMsg.
    ''' </summary>
    Private Sub ButtonItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemHelp.Click
        Try
            Dim mFilename As String = Application.StartupPath + "\CRMHelp.pdf"
            Dim myBrowser As Process = Process.Start(mFilename)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the about form as an MDI child when CheckForm returns False.
    ''' </summary>
    Private Sub ButtonItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemAbout.Click
        If CheckForm("Frm_about") = False Then
            Dim v As New Frm_about
            With v
                .MdiParent = Me
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cycles Black → Blue → Silver → Black. The Exit Sub after each change stops the next test
    ''' from advancing the style again in the same click, and any other style is left unchanged.
    ''' </summary>
    Private Sub ButtonItemColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemColor.Click
        If StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black Then
            StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
            Exit Sub
        End If
        If StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue Then
            StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Silver
            Exit Sub
        End If
        If StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Silver Then
            StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Passes the fixed web address to the shell, which opens it in the default browser; no
    ''' exception handling surrounds it.
    ''' </summary>
    Private Sub ButtonItemWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemWeb.Click
        System.Diagnostics.Process.Start("http://www.crmvendor.example")

    End Sub

    Private Sub ButtonItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same behaviour as ButtonItemAbout_Click, reached from the control bar.
    ''' </summary>
    Private Sub ControlBtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnAbout.Click
        If CheckForm("Frm_about") = False Then
            Dim v As New Frm_about
            With v
                .MdiParent = Me
                .Show()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same help-file opening as ButtonItemHelp_Click, with the same error message on failure.
    ''' </summary>
    Private Sub ControlBtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHelp.Click
        Try
            Dim mFilename As String = Application.StartupPath + "\CRMHelp.pdf"
            Dim myBrowser As Process = Process.Start(mFilename)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub ControlBtnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim v As New Frm_calculator
            With v
                .MdiParent = Me
                .Show()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Hides the form and shows NotifyIcon with the form's icon and title, plus a balloon using a
    ''' 20 ms timeout value. NotifyIcon_Click is the way back.
    ''' </summary>
    Private Sub ControlBtnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHide.Click
        Me.Hide()
        NotifyIcon.Icon = Me.Icon
        NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon.Visible = True
        NotifyIcon.Text = Me.Text
        NotifyIcon.BalloonTipTitle = "Message"
        NotifyIcon.BalloonTipText = Me.Text
        NotifyIcon.ShowBalloonTip(20)

    End Sub

    ''' <summary>
    ''' Restores the form and hides the tray icon again, so the icon is visible only while the form
    ''' is hidden.
    ''' </summary>
    Private Sub NotifyIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click
        Me.Show()
        NotifyIcon.Visible = False
    End Sub

    Private Sub ControlBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each quick button follows the same gates in order: refuse when the status starts with "N",
    ''' then require OpenPermission "Y" for that form name, then open it as an MDI child when
    ''' CheckForm returns False.
    ''' </summary>
    Private Sub BtnQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ1.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If OpenPermission("Frm_arcode") = "Y" Then
            If CheckForm("Frm_arcode") = False Then
                Dim v As New Frm_arcode
                With v
                    .MdiParent = Me
                    .Show()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gates as BtnQ1_Click, applied to Frm_callcenter.
    ''' </summary>
    Private Sub BtnQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ2.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_callcenter") = "Y" Then
            If CheckForm("Frm_callcenter") = False Then
                Dim v As New Frm_callcenter
                With v
                    .MdiParent = Me
                    .Show()
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same gates as BtnQ1_Click, applied to Frm_track.
    ''' </summary>
    Private Sub BtnQ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ3.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_track") = "Y" Then
            If CheckForm("Frm_track") = False Then
                Dim v As New Frm_track
                With v
                    .MdiParent = Me
                    .Show()
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Like ButtonItemConn_Click, this skips the status check so connection settings can be entered
    ''' while disconnected.
    ''' </summary>
    Private Sub BtnQConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQConnect.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim v As New Frm_datalogin
            With v
                .MdiParent = Me
                .Show()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same login sequence and gates as ButtonItemLogin_Click, including closing the main form when
    ''' no user name comes back.
    ''' </summary>
    Private Sub BtnQLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQLogin.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_login") = "Y" Then
            If CheckForm("Frm_login") = False Then
                Dim v As New Frm_login
                v.Location = New Point(129, 101)
                v.ShowDialog(Me)
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                    Exit Sub
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggles WebBrowser between visible and docked to fill the client area, and hidden and
    ''' undocked.
    ''' </summary>
    Private Sub MainStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainStatus.Click
        If WebBrowser.Visible = True Then
            WebBrowser.Dock = DockStyle.None
            WebBrowser.Visible = False
        Else
            WebBrowser.Dock = DockStyle.Fill
            WebBrowser.Visible = True
        End If
    End Sub
End Class
