' Sets up the direct-mail form: on load it applies translated captions and messages from a
' per-form language file, keeps the resulting caption, checks permissions and clears the inputs.
' SetLanguage reads the file line by line and passes each line to a helper chosen by its first
' field. MSG lines fill the message fields that other form code reads. KeyDown maps Enter and the
' arrow keys to focus movement and the function keys to save, delete, clear, print, close and mode
' switching. Ctrl+L opens the language editor for this form.
Option Explicit On
'--------------------------------------------------------------------------------------------------
Imports System.IO
'--------------------------------------------------------------------------------------------------
Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------
    Private Sub Frm_directmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' Runs before SetLanguage, which reads this form's language file.
        Call myModule.CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        ' Taken after SetLanguage, so it holds the caption as changed by any FRM line.
        mFormtext = Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    '----------------------------------------------------------------------------------------------
    Private Sub SetLanguage()
        ' Built from the form's Name, for example StartupPath\Language\Frm_directmail.ns. If the
        ' file is missing, the designer texts stay and the combo box keeps its items.
        Dim myLangFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(myLangFile) Then
            Exit Sub
        End If
        Using myLibFile As StreamReader = File.OpenText(myLangFile)
            '//เรียงลำดับเพื่อให้สามารถเปลี่ยนภาษา Combo box ได้
            ComboArtype.Items.Clear()
            ' Reading stops at end of file or at the first blank line. Any lines after a blank
            ' line are ignored.
            Dim myLine As String = myLibFile.ReadLine
            Dim myArr() As String
            Do While Not myLine Is Nothing
                myArr = Split(myLine, ",")
                ' The tag is the trimmed first comma-separated field. The match is case-sensitive,
                ' and unknown tags are skipped.
                Dim myType As String = Trim(myArr(0))
                If myType = "LAB" Or myType = "BTN" Or myType = "CKB" Or myType = "TOT" Or
                    myType = "GRB" Or myType = "TAB" Or myType = "CHB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, myArr)
                End If
                If myType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, myArr)
                End If
                If myType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, myArr)
                End If
                If myType = "FRM" Then
                    Call ShowLangForm(Me, myArr)
                End If
                If myType = "GRD" Then
                    Call ShowLangGrid(Me, GridViewDetail, myArr)
                End If
                If myType = "TST" Or myType = "TSP" Then
                    Call ShowLangToolStrip(Me, myArr)
                End If

                If myType = "MSG" Then
                    ' The untrimmed second field picks the message variable. For example,
                    ' "MSG,DEL,..." fills mDeleteMsg.
                    If myArr(1) = "ADD" Then mAddMsg = ShowLangMSG(myArr(1), myArr)
                    If myArr(1) = "EDT" Then mEditMsg = ShowLangMSG(myArr(1), myArr)
                    If myArr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(myArr(1), myArr)
                    If myArr(1) = "WAN" Then mWarningMsg = ShowLangMSG(myArr(1), myArr)
                    If myArr(1) = "DUP" Then mDupMsg = ShowLangMSG(myArr(1), myArr)
                    If myArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(myArr(1), myArr)
                    If myArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(myArr(1), myArr)
                End If
                myLine = myLibFile.ReadLine()
                ' At end of file ReadLine returns Nothing, and VB Trim turns that into an empty
                ' string, so this also ends the loop.
                If Trim(myLine).Length = 0 Then Exit Do
            Loop
            myLibFile.Close()
        End Using
    End Sub
    '----------------------------------------------------------------------------------------------
    Private Sub Frm_directmail_KeyDown(ByVal sender As System.Object,
            ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with Tab, and Up moves back with Shift+Tab.
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' The caption is replaced by whatever SwitchMode returns for the current caption.
        If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            ' The form name is handed to the language form through a shared variable before the
            ' dialog opens.
            myFormParameterStrA = Me.Name
            Dim myFrmLanguage As New Frm_language()
            myFrmLanguage.Location = New Point(129, 101)
            myFrmLanguage.ShowDialog()
        End If
    End Sub
    '----------------------------------------------------------------------------------------------
    Private Sub Frm_directmail_KeyPress(ByVal sender As Object,
            ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(13) is carriage return. Marking it handled keeps the Enter character from being
        ' processed further.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    '----------------------------------------------------------------------------------------------
End Class
'--------------------------------------------------------------------------------------------------
