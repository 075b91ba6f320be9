Imports System.IO
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads this form's translation file and sets the Text of menu items, buttons, ribbon tabs and
    ''' tool buttons, plus two message strings, for the language in myLanguage. Each line is one
    ''' comma-separated record: field 0 is the group code, field 1 is the control or message key,
    ''' and fields 3, 4 and 5 hold the TH, EN and OT texts.
    ''' </summary>
    Private Sub ReadLanguageFile()
        ' The file sits in a Language folder beside the executable and is named after this form,
        ' so a form named Frm_main reads Language\Frm_main.ns.
        Dim xFile As String = Application.StartupPath() & "\Language\" & Me.Name & ".ns"
        Dim xStr As String
        Dim xCode, xFormat, xItem As String
        ' With no file, the controls keep the text they already have.
        If System.IO.File.Exists(xFile) = False Then Exit Sub
        Dim fs As IO.StreamReader = IO.File.OpenText(xFile)
        Using (fs)
            xStr = fs.ReadLine
            Do While Not xStr Is Nothing
                ' This is a plain comma split with no quoting, so a translated text cannot contain
                ' a comma; anything after a comma moves into the next field.
                Dim xStrArr() = Split(xStr, ",")
                xCode = Trim(xStrArr(0))
                ' The text is reset for each line, so a language code other than TH, EN or OT
                ' gives an empty string, and any control matched on that line gets blank text.
                ' Only the column for the active language is indexed, so a record with fewer
                ' fields than that column throws.
                xFormat = ""
                If myLanguage = "TH" Then xFormat = Trim(xStrArr(3))
                If myLanguage = "EN" Then xFormat = Trim(xStrArr(4))
                If myLanguage = "OT" Then xFormat = Trim(xStrArr(5))
                ' The name field is trimmed before comparison, so padding around it is allowed. A
                ' key that matches no control in its group is ignored.
                If xCode = "MNU" Then
                    If Trim(xStrArr(1)) = "mnuStcode" Then mnuStcode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuMediacode" Then mnuMediacode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuTaskcode" Then mnuTaskcode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuContactcode" Then mnuContactcode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuAppointcode" Then mnuAppointcode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuProblemcode" Then mnuProblemcode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuDepartment" Then mnuDepartment.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuSaleteam" Then mnuSaleteam.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuPersoncode" Then mnuPersoncode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuPersontarget" Then mnuPersontarget.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuTrackcode" Then mnuTrackcode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuArgroup" Then mnuArgroup.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuArlevelcode" Then mnuArlevelcode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuArsectorcode" Then mnuArsectorcode.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuBusinesscode" Then mnuBusinesscode.Text = xFormat


                    If Trim(xStrArr(1)) = "mnuLikecode" Then mnuLikecode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuUnlikecode" Then mnuUnlikecode.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuHobby" Then mnuHobby.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuProvince" Then mnuProvince.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuNationality" Then mnuNationality.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuOrigin" Then mnuOrigin.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRelegation" Then mnuRelegation.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuOccupation" Then mnuOccupation.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuReparcode" Then mnuReparcode.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuReparcodeanalysis" Then mnuReparcodeanalysis.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuRepcallcenter" Then mnuRepcallcenter.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRepcallcenterdetail" Then mnuRepcallcenterdetail.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRepcallcenteranalysis" Then mnuRepcallcenteranalysis.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuReptrack" Then mnuReptrack.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuRepappoint" Then mnuRepappoint.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRepappointdetail" Then mnuRepappointdetail.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRepappointanalysis" Then mnuRepappointanalysis.Text = xFormat


                    If Trim(xStrArr(1)) = "mnuRepquotation" Then mnuRepquotation.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRepquotationdetail" Then mnuRepquotationdetail.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRepquotationanalysis" Then mnuRepquotationanalysis.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuReptask" Then mnuReptask.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuReptaskdetail" Then mnuReptaskdetail.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuReptaskanalysis" Then mnuReptaskanalysis.Text = xFormat

                    If Trim(xStrArr(1)) = "mnuNote" Then mnuNote.Text = xFormat
                    If Trim(xStrArr(1)) = "mnuRepnote" Then mnuRepnote.Text = xFormat

                End If
                ' Button, ribbon tab and tool button records work the same way as menu records,
                ' and each group is selected by its own code in field 0: BTN, RTI or TBN.
                If xCode = "BTN" Then
                    If Trim(xStrArr(1)) = "BtnQ1" Then BtnQ1.Text = xFormat
                    If Trim(xStrArr(1)) = "BtnQ2" Then BtnQ2.Text = xFormat
                    If Trim(xStrArr(1)) = "BtnQ3" Then BtnQ3.Text = xFormat
                    If Trim(xStrArr(1)) = "BtnQ4" Then BtnQ4.Text = xFormat
                    If Trim(xStrArr(1)) = "BtnQ5" Then BtnQ5.Text = xFormat
                    If Trim(xStrArr(1)) = "BtnQ6" Then BtnQ6.Text = xFormat

                End If
                If xCode = "RTI" Then
                    If Trim(xStrArr(1)) = "RibbonTabItem1" Then RibbonTabItem1.Text = xFormat
                    If Trim(xStrArr(1)) = "RibbonTabItem2" Then RibbonTabItem2.Text = xFormat
                    If Trim(xStrArr(1)) = "RibbonTabItem3" Then RibbonTabItem3.Text = xFormat
                    If Trim(xStrArr(1)) = "RibbonTabItem4" Then RibbonTabItem4.Text = xFormat
                    If Trim(xStrArr(1)) = "RibbonTabItem5" Then RibbonTabItem5.Text = xFormat
                End If
                If xCode = "TBN" Then
                    ' The file key must be written as ToolsBtnCodeGen, as spelled in the string,
                    ' while the control identifier resolves regardless of case.
                    If Trim(xStrArr(1)) = "ToolsBtnCodeGen" Then ToolsBtnCodegen.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnPermit" Then ToolsBtnPermit.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnCompany" Then ToolsBtnCompany.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnDocno" Then ToolsBtnDocno.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnArbasic" Then ToolsBtnArbasic.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnShowcallcenter" Then ToolsBtnShowcallcenter.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnArcode" Then ToolsBtnArcode.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnCellcenter" Then ToolsBtnCellcenter.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnArappoint" Then ToolsBtnArappoint.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnQuotation" Then ToolsBtnQuotation.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnTask" Then ToolsBtnTask.Text = xFormat

                    If Trim(xStrArr(1)) = "ToolsBtnCallcenterinfomation" Then ToolsBtnCallcenterinfomation.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnMakplan" Then ToolsBtnMakplan.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnServicecard" Then ToolsBtnServicecard.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnMessage" Then ToolsBtnMessage.Text = xFormat

                    If Trim(xStrArr(1)) = "ToolsBtnRepservicecard" Then ToolsBtnRepservicecard.Text = xFormat

                    If Trim(xStrArr(1)) = "ToolsBtnDirectmail" Then ToolsBtnDirectmail.Text = xFormat

                    If Trim(xStrArr(1)) = "ToolsBtnRepAR" Then ToolsBtnRepAR.Text = xFormat

                    If Trim(xStrArr(1)) = "ToolsBtnRepcallcenter" Then ToolsBtnRepcallcenter.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnRepappoint" Then ToolsBtnRepappoint.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnRepquotation" Then ToolsBtnRepquotation.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnReptask" Then ToolsBtnReptask.Text = xFormat

                    If Trim(xStrArr(1)) = "ToolsBtnRepservicecard" Then ToolsBtnRepservicecard.Text = xFormat
                    If Trim(xStrArr(1)) = "ToolsBtnNote" Then ToolsBtnNote.Text = xFormat
                End If
                ' For message records, field 1 is not trimmed, so the key must be NDB or ERR with
                ' no surrounding spaces. ShowLangMSG gets the key and the whole field array, and
                ' its result is kept in mConnectMsg or mErrorMsg.
                If xCode = "MSG" Then
                    If xStrArr(1) = "NDB" Then
                        mConnectMsg = ShowLangMSG(xStrArr(1), xStrArr)

                    End If
                    If xStrArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(xStrArr(1), xStrArr)

                    End If

                End If
                ' The next line is read before the check so that both end of file and a blank line
                ' stop the loop. At end of file ReadLine returns Nothing, which Trim turns into an
                ' empty string. Records after the first blank line are never applied.
                xStr = fs.ReadLine

                If Trim(xStr).Length = 0 Then
                    Exit Do
                End If
            Loop
            fs.Close()
        End Using
    End Sub
    Private Sub Frm_main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+L opens the language dialog modally unless myVersion is SS. The test only looks at
        ' Control and L, so Ctrl+Alt+L or Ctrl+Shift+L opens it too. The form's name is put into
        ' the shared myFormParameterStrA before the dialog is shown.
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim Frm_language As Frm_language = New Frm_language
                Frm_language.Location = New System.Drawing.Point(129, 101)
                Frm_language.ShowDialog()
            End If

        End If
        ' Ctrl+Alt+U is checked separately from the test above and opens the unregister dialog
        ' modally, owned by this form, whatever the value of myVersion.
        If e.Control = True And e.Alt = True And e.KeyCode = Keys.U Then
            Dim FU As New Frm_unregister

            FU.ShowDialog(Me)
        End If

    End Sub

    ''' <summary>
    ''' Reads only the first line of DatabaseOption.txt beside the executable and maps it to the
    ''' database type, version code, SID and library name held in shared fields.
    ''' </summary>
    Private Sub ReadDatabaseOptionFile()
        Dim xFile As String = Application.StartupPath() & "\DatabaseOption.txt"
        Dim xStr As String
        ' The type is reset to 0 before the existence check, so a missing file leaves type 0 while
        ' myVersion, mySID and myXFile keep whatever values they had.
        myDatabasetype = 0
        If System.IO.File.Exists(xFile) = False Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Dim fs As IO.StreamReader = IO.File.OpenText(xFile)
        Using (fs)
            xStr = fs.ReadLine


            ' Matching is exact with no trimming. The line "1" selects type 1, but " 1" or "3"
            ' matches none of the three branches, which leaves type 0 and the other fields
            ' unchanged. The SID is NCM followed by the version, so value 1 gives NCMNS. Types 1
            ' and 2 use the same library name.
            If xStr = "0" Then
                myDatabasetype = 0
                myVersion = "SS"
                mySID = "NCM" & myVersion
                myXFile = "nscms64.dll"
            End If
            If xStr = "1" Then
                myDatabasetype = 1
                myVersion = "NS"
                mySID = "NCM" & myVersion
                myXFile = "nscmn64.dll"
            End If
            If xStr = "2" Then
                myDatabasetype = 2

                myVersion = "NM"
                mySID = "NCM" & myVersion
                myXFile = "nscmn64.dll"
            End If
            fs.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Points myFilepath at the machine-wide common application data folder, with a trailing
    ''' backslash. CreateFile joins this prefix directly to its file name, so this must run first
    ''' for the file to go into that folder.
    ''' </summary>
    Private Sub SetFilepath()
        myFilepath = ""
        myFilepath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\"

    End Sub
    ''' <summary>
    ''' Writes a marker file under myFilepath once: if the file already exists it is left untouched
    ''' and the method returns at once. The first line is a shifted encoding of the current time
    ''' wrapped in fixed text, and a fixed block of lines follows it.
    ''' </summary>
    Private Sub CreateFile(ByVal xFile As String)

        Try
            Dim xPathFile As String = myFilepath & xFile

            If System.IO.File.Exists(xPathFile) = True Then
                Exit Sub
            End If
            Dim xCC As String
            Dim xYY As String
            Dim xChar As String = ""
            Dim aa As String
            Dim bb As String

            Dim xDD As String
            Dim xHH As String
            Dim xMM As String
            Dim xMN As String

            Dim xZDDHHMMMNYY As String
            Dim xPoint As String
            Dim xString As String
            Dim xPassword As String
            Dim i As Integer
            Dim xStringL As String
            Dim xStringS As String
            Dim xStringA As String

            ' Century and year-in-century are the first and last two digits of the four-digit
            ' year. Day, month, hour and minute are left-padded to two digits, so 9 becomes 09
            ' while 14 stays 14.
            xCC = Mid(CStr(Now.Year), 1, 2)
            xYY = Mid(CStr(Now.Year), 3, 2)
            If Now.Day < 10 Then
                xDD = "0" & Now.Day
            Else
                xDD = Now.Day
            End If
            If Now.Month < 10 Then
                xMN = "0" & Now.Month
            Else
                xMN = Now.Month
            End If
            If Now.Hour < 10 Then
                xHH = "0" & Now.Hour
            Else
                xHH = Now.Hour
            End If
            If Now.Minute < 10 Then
                xMM = "0" & Now.Minute
            Else
                xMM = Now.Minute
            End If
            ' The six two-digit parts are joined in the order hour, year, day, century, minute,
            ' month, giving twelve digits. For example, hour 9 and minute 5 put 09 in positions
            ' 1-2 and 05 in positions 9-10.
            xZDDHHMMMNYY = Trim(xHH & xYY & xDD & xCC & xMM & xMN)
            ' Characters 1-3, 4-6, 7-9 and 10-12 are joined back in the same order, which rebuilds
            ' the same twelve-digit string, so xPoint equals xZDDHHMMMNYY.
            xPoint = Mid(xZDDHHMMMNYY, 1, 3) & Mid(xZDDHHMMMNYY, 4, 3) & Mid(xZDDHHMMMNYY, 7, 3) & Mid(xZDDHHMMMNYY, 10, 3)
            ' The timestamp is placed between a fixed prefix and a fixed suffix to form the plain
            ' line before it is encoded.
            xStringL = "ProgrambyPrisarix1999since00" & xPoint & "-noactivate01202105208107"


            ' Each character's code point is raised by 13; aa holds that number as text, and Chr
            ' converts it back to a character. For example, the digit 0 (48) is written as = (61).
            ' Chr maps codes above 127 through the system's ANSI code page, so letters near the
            ' end of the alphabet come out as characters that depend on that code page.
            For i = 1 To xStringL.Length
                xString = Mid(xStringL, i, 1)


                aa = AscW(xString) + 13
                xChar = xChar & Chr(aa)
            Next
            ' File.CreateText creates or overwrites the file and writes UTF-8. The existence check
            ' at the top keeps an earlier file from being replaced.
            Dim fs As StreamWriter = File.CreateText(xPathFile) 'creates a writer object to write to a file.
            'Write a line of text to the file.
            Using (fs)
                fs.WriteLine(xChar)
                ' The loop runs 16 times and writes 14 fixed lines on each pass, so the finished
                ' file has 1 + 224 = 225 lines.
                For i = 0 To 15

                    fs.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    fs.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    fs.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    fs.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    fs.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    fs.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    fs.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    fs.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")

                    fs.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    fs.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    fs.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    fs.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    fs.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    fs.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                fs.Close()
            End Using


        Catch
            ' Any failure while building or writing the file, such as a folder that cannot be
            ' written, is swallowed here, and the only effect is that myActivate is set to Y.
            myActivate = "Y"

        End Try
    End Sub
End Class
