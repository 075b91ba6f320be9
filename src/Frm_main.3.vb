' Sets fixed default values on the shared module fields, then loads option files, picks the
' language and finishes setting up the main window. ReadProgramOptionFile sets myLanguage, and
' SetLanguage then uses it to choose a report folder and a flag image. The "SS" version always
' forces Thai. Help controls are shown only for Thai.
Imports System.IO

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub Frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        myModule.myCompanyName = "Example Trading Co."
        myModule.myCompanySName = "EC"
        myModule.myCompanyAddr1 = "เลขที่ 1/1 หมู่ 1 ตำบล ตัวอย่าง"
        myModule.myCompanyAddr2 = "อำเภอ ตัวอย่าง จังหวัดตัวอย่าง 10000"
        myModule.myCompanyTel = "000-000000"
        myModule.myCompanyFax = "000-000001"
        myModule.myCompanyMail = "info@company.example"
        myModule.myCompanyWeb = "http://www.company.example"
        myModule.myCompanyTax = "0 00 0 00000 0"
        myModule.myCompanyReg = "0000000000000"
        myModule.myTaxrate = 7
        myModule.myRunDoc = "Y"
        myModule.myRunDigit = "5"
        myModule.myDatebegin = #1/1/2012#
        myModule.myClearText = "Y"
        myModule.myFormcolor = "1"
        myModule.mySeekauto = "Y"
        myModule.myLogclear = 15
        myModule.myUserCode = "001"
        myModule.myUserName = "Admin"
        myModule.myMaincurrency = "BAHT"
        myModule.mySubcurrency = "SATANG"
        UserStatus.Text = ""

        ' The order matters: SetLanguage reads the myLanguage value that ReadProgramOptionFile has
        ' just set.
        ReadDatabaseOptionFile()
        ReadProgramOptionFile()
        SetLanguage()
        SetFilepath()
        CreateFile(myModule.myXFile)
        ReadFile(myModule.myXFile)

        ' By this point ReadProgramOptionFile has already forced TH for "SS", so the report path
        ' chosen earlier matches Thai.
        If myModule.myVersion = "SS" Then
            myModule.myLanguage = "TH"
            ControlBtnLang.Visible = False
        Else
            ControlBtnLang.Visible = True
        End If

        If myModule.myLanguage = "TH" Then
            ControlBtnHelp.Visible = True
            ButtonItemHelp.Visible = True
        Else
            ControlBtnHelp.Visible = False
            ButtonItemHelp.Visible = False
        End If

        TimerShow.Enabled = False
        ' The login timer fires after 2000 ms, which is two seconds after load.
        TimerLogin.Interval = 2000
        TimerLogin.Enabled = True
        ButtonItemUnregis.Visible = False

        MainRibbonControl.Focus()
        MainRibbonControl.SelectFirstVisibleRibbonTab()
        Try
            ' Any navigation exception is swallowed so the form still finishes loading.
            WebBrowser.Navigate("http://www.company.example")
        Catch
        End Try
    End Sub

    Private Sub ReadProgramOptionFile()
        Try
            Dim myfile As String = Application.StartupPath & "\ProgramOption.txt"
            ' With no option file, myLanguage keeps its current value unless the version check sets it.
            If Not File.Exists(myfile) Then
                Return
            End If
            Using Str As StreamReader = File.OpenText(myfile)
                Dim input_line As String = Str.ReadLine()
                Dim spliteditem() As String
                Dim mykey As String
                Dim myvalue As String
                While Not (input_line Is Nothing)
                    ' Each line is key=value; for example, "Language = EN" gives key "Language"
                    ' and value "EN". A line without "=" throws on spliteditem(1), and the empty
                    ' Catch then ends reading.
                    spliteditem = Split(input_line, "=")
                    mykey = Trim(spliteditem(0))
                    myvalue = Trim(spliteditem(1))
                    If mykey = "Language" Then
                        myModule.myLanguage = myvalue
                    End If

                    input_line = Str.ReadLine()
                    ' VB's Trim turns Nothing into "", so both end of file and the first blank
                    ' line stop the loop.
                    If Trim(input_line).Length = 0 Then
                        Exit While
                    End If
                End While
                Str.Close()
            End Using

        Catch
        Finally
            'CHECK VERSION
            If myModule.myVersion = "SS" Then
                ' Finally runs even after the early Return or a caught error, so an "SS" version
                ' always ends up with TH.
                myModule.myLanguage = "TH"
            End If
        End Try
    End Sub
    Private Sub SetLanguage()
        ' Each code is checked on its own. Any other value leaves the report path and button image
        ' unchanged, but ReadLanguageFile still runs.
        If myModule.myLanguage = "TH" Then
            myModule.myReportPath = Application.StartupPath & "\ReportsTH"
            ControlBtnLang.Image = Bitmap.FromFile(Application.StartupPath & "/Language/th.png")
        End If
        If myModule.myLanguage = "EN" Then
            myModule.myReportPath = Application.StartupPath & "\ReportsEN"
            ControlBtnLang.Image = Bitmap.FromFile(Application.StartupPath & "/Language/us.png")
        End If
        If myModule.myLanguage = "OT" Then
            myModule.myReportPath = Application.StartupPath & "\ReportsOT"
            ControlBtnLang.Image = Bitmap.FromFile(Application.StartupPath & "/Language/ot.png")
        End If
        ReadLanguageFile()
    End Sub

End Class
