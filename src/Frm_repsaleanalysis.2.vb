' Drives a report form's criteria screen. It loads translated captions and messages from a
' per-form text file, checks permissions and resets the criteria inputs when the form opens.
' Keyboard keys are mapped to focus movement, clearing, printing through PrintData and closing.
' ClearText is shared by Load, F4 and the Clear toolstrip button.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Print
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Base
Imports Stimulsoft.Report.Dialogs
Partial Public Class Frm_repsaleanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here. The language is applied before mFormtext captures the caption, so the
    ''' stored title is the translated one. ClearText runs last so the form opens with the default
    ''' criteria state.
    ''' </summary>
    Private Sub Frm_repsaleanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub SetLanguage()
        ' Each form has its own file, named after the form, in the Language folder beside the
        ' executable. If the file is absent, the designer captions stay.
        Dim oFilePath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim TextLine As String
        Dim S() As String
        Dim Code As String
        If IO.File.Exists(oFilePath) = False Then
            Exit Sub
        End If
        Using objReader = IO.File.OpenText(oFilePath)
            TextLine = objReader.ReadLine
            Do While Not TextLine Is Nothing
                ' Lines are comma-separated, and the first field is a control-kind code that picks
                ' the helper which applies the rest of the line. MSG lines need a second field
                ' naming the message variable to fill, e.g. "MSG,ERR,..." sets mErrorMsg.
                S = Split(TextLine, ",")
                Code = Trim(S(0))
                If Code = "LAB" Or Code = "BTN" Or Code = "CHB" Or Code = "TOT" Or Code = "GRB" Or Code = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, S)
                End If
                If Code = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, S)
                End If
                If Code = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, S)
                End If
                If Code = "FRM" Then
                    Call ShowLangForm(Me, S)
                End If
                If Code = "TST" Or Code = "TSP" Then
                    Call ShowLangToolStrip(Me, S)
                End If
                If Code = "MSG" Then
                    If S(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "ST1" Then
                        Status1 = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "ST2" Then
                        Status2 = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "ST3" Then
                        Status3 = ShowLangMSG(S(1), S)
                    End If
                    If S(1) = "ST4" Then
                        Status4 = ShowLangMSG(S(1), S)
                    End If
                End If
                TextLine = objReader.ReadLine
                ' Trim of Nothing gives an empty string, so this one check ends the loop both at
                ' end of file and at the first blank line. Lines after a blank line are never
                ' read.
                If Trim(TextLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub Frm_repsaleanalysis_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back.
        ' The function keys run the toolbar actions, with F5 and F6 passing "P" and "D" to
        ' PrintData.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If
            ' The language editor learns which form to edit through this shared variable, since it
            ' is opened without arguments.
            myFormParameterStrA = Me.Name
            Dim f As New Frm_language
            f.Location = New Point(129, 101)
            f.ShowDialog()
        End If
    End Sub
    Private Sub Frm_repsaleanalysis_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Suppresses the Enter character after KeyDown has already turned it into a Tab, so the
        ' focused control does not also receive it.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Returns the criteria panel to its starting state. Every code, date and sale-range input
        ' is hidden and emptied or zeroed, with only Label4 and the year box visible and the first
        ' option selected.
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(474, 33)

        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False

        LabelDes.Text = ""
        Txtdaybegin.Visible = False
        Txtdaybegin.DateTime = Now
        Txtdayend.Visible = False
        Txtdayend.DateTime = Now
        TxtBeginsale.Value = 0
        TxtEndsale.Value = 0
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
        TxtYears.Visible = True

        ' Years under 2500 get 543 added, e.g. 2024 is shown as 2567. A year already at or above
        ' 2500 is shown unchanged, so it is not offset twice.
        If Year(Now) < 2500 Then
            TxtYears.Text = Year(Now) + 543
        Else
            TxtYears.Text = Year(Now)
        End If
    End Sub
End Class
