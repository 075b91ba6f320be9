' Runs a task-report screen whose inputs are a date range plus lookup and combo filters, with
' labels and messages taken from a language file. On load the form applies the language file,
' keeps its caption in mFormtext, runs CleckPermission and resets the inputs through ClearText.
' Keyboard shortcuts move focus, reset the form, call PrintData, close the form or open the
' language editor. The seek button opens a lookup dialog chosen by the checked radio button, then
' passes the shared myFormParameterStrA to ShowData.
Partial Public Class Frm_reptask
    Inherits System.Windows.Forms.Form

    Private Sub Frm_reptask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The language file is named after the form, under the Language folder next to the
        ' executable; if it is missing, the designer text stays.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFilename) = False Then Exit Sub
        Using myFile As IO.StreamReader = IO.File.OpenText(mFilename)
            ComboArprovince.Items.Clear()
            ComboTaskdepartment.Items.Clear()
            ComboTaskstatus.Items.Clear()
            ComboUrgent.Items.Clear()
            Dim Txt As String = myFile.ReadLine()
            Do Until Txt Is Nothing
                ' Each line is comma-separated, and its first field picks the handler; for MSG
                ' lines the second field picks the message variable, so a line starting "MSG,DUP"
                ' sets mDupMsg.
                Dim wordArray = Split(Txt, ",")
                Dim ukey As String = Trim(wordArray(0))
                If ukey = "LAB" Or ukey = "BTN" Or ukey = "CHB" Or ukey = "TOT" Or ukey = "GRB" Or ukey = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, wordArray)
                End If
                If ukey = "RBT" Then ShowLangRadio(Me, TabControl, wordArray)
                If ukey = "CMB" Then ShowLangCombo(Me, TabControl, wordArray)
                If ukey = "FRM" Then ShowLangForm(Me, wordArray)
                If ukey = "TST" Or ukey = "TSP" Then ShowLangToolStrip(Me, wordArray)
                If ukey = "MSG" Then
                    If wordArray(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(wordArray(1), wordArray)
                    If wordArray(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(wordArray(1), wordArray)
                    If wordArray(1) = "DUP" Then mDupMsg = ShowLangMSG(wordArray(1), wordArray)
                    If wordArray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(wordArray(1), wordArray)
                    If wordArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(wordArray(1), wordArray)
                End If
                Txt = myFile.ReadLine()
                ' Reading stops at the first blank line, so lines after it are never applied.
                If Trim(Txt).Length = 0 Then Exit Do
            Loop
            myFile.Close()
        End Using
    End Sub

    Private Sub Frm_reptask_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab to move it
            ' back.
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        ' F5 and F6 both call PrintData, passing "P" and "D" respectively.
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()

        If e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L does nothing when myVersion is "SS"; otherwise the form name is stored in
            ' myFormParameterStrA before Frm_language opens modally.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim myform = New Frm_language With {.Location = New Point(129, 101)}
            myform.ShowDialog()
        End If
    End Sub
    Private Sub Frm_reptask_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the carriage return handled stops default Enter processing after KeyDown has
        ' already moved focus.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' mChkLoop is False only while this reset runs and is set True once ShowCombo has
        ' finished.
        mChkLoop = False
        ' After a reset only Label1, Label2 and the two date pickers are visible, both dates are
        ' set to the current date, and both status combos are on their first item.
        TxtCode1.Visible = False : TxtCode1.Text = "" : Label1.Visible = True : Label2.Visible = True
        Label3.Visible = False : Label4.Visible = False
        Label5.Visible = False : Label6.Visible = False : Label7.Visible = False
        Label8.Visible = False : Label9.Visible = False
        BtnSeek1.Visible = False
        ComboTaskstatus.SelectedIndex = 0 : ComboTaskstatus.Visible = False
        ComboUrgent.SelectedIndex = 0 : ComboUrgent.Visible = False
        Txtdaybegin.Visible = True : Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True : Txtdayend.DateTime = Date.Now
        ComboArprovince.Text = "" : ComboArprovince.Visible = False
        ComboTaskdepartment.Text = "" : ComboTaskdepartment.Visible = False
        RadioButton1.Checked = True : RadioButton1.Focus() : TxtCode1.Focus()
        ShowCombo()
        mChkLoop = True
    End Sub

    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        ' RadioButton7 and RadioButton11 open the same person lookup. After each dialog closes and
        ' is disposed, ShowData is called with whatever myFormParameterStrA then holds.
        If RadioButton4.Checked = True Then
            Dim myform01 = New Frm_seekarsectorcode With {.Location = New Point(129, 101)}
            myform01.ShowDialog(Me)
            myform01.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton6.Checked = True Then
            Dim myform01 = New Frm_seektaskcode With {.Location = New Point(129, 101)}
            myform01.ShowDialog(Me)
            myform01.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton7.Checked = True Then
            Dim myform02 = New Frm_seekpersoncode With {.Location = New Point(129, 101)}
            myform02.ShowDialog(Me)
            myform02.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton11.Checked = True Then
            Dim myform02 = New Frm_seekpersoncode With {.Location = New Point(129, 101)}
            myform02.ShowDialog(Me)
            myform02.Dispose()
            ShowData(myFormParameterStrA)
        End If
    End Sub

End Class
