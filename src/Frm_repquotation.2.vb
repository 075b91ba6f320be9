' Drives a quotation report form. On load it applies a per-form .ns language file to captions,
' combo items, tooltips and the form-level message fields, captures the resulting title in
' mFormtext, checks permissions and clears the inputs. Keyboard handling turns Enter and the arrow
' keys into focus moves and maps function keys to clearing, printing with mode "P" or "D", and
' closing. Ctrl+L opens the language dialog for this form.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repquotation
    Inherits System.Windows.Forms.Form

    Private Sub Frm_repquotation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, Me.TabControl)

        SetLanguage()

        ' Captured after SetLanguage, so an FRM line in the language file is already reflected in
        ' the stored title.
        mFormtext = Me.Text

        CleckPermission()

        ClearText()
    End Sub
    Private Sub SetLanguage()
        '*** Ex. of .ns file
        '*** Product.ns 
        'LAB,LabelDes,Product
        'BTN,BtnRegister,Save

        Dim mFileName As String, myFile As IO.StreamReader
        Dim myLine As String, myWord() As String, myField As String

        ' For a form named Frm_repquotation this gives StartupPath\Language\Frm_repquotation.ns.
        mFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' Without the file, controls and the message fields keep their designer values.
        If Not IO.File.Exists(mFileName) Then Exit Sub

        myFile = IO.File.OpenText(mFileName)

        Try
            ' The four combo boxes are emptied before any line is read, so their lists start empty
            ' when CMB lines are passed to ShowLangCombo.
            Me.ComboPaystatus.Items.Clear()
            Me.ComboPresalestatus.Items.Clear()
            Me.ComboSaletype.Items.Clear()
            Me.ComboTaxtype.Items.Clear()
            
            myLine = myFile.ReadLine
            Do Until myLine Is Nothing

                ' The first comma-separated field is a tag that picks the handler. For example,
                ' "BTN,BtnRegister,Save" has the tag BTN and goes to ShowLangText.
                myWord = Split(myLine, ",")
                myField = Trim(myWord(0))

                If myField = "LAB" Or myField = "BTN" Or myField = "CHB" Or _
                    myField = "TOT" Or myField = "GRB" Or myField = "TAB" Then
                    ShowLangText(Me, Me.TabControl, Me.ToolTip, myWord)
                End If

                If myField = "RBT" Then ShowLangRadio(Me, Me.TabControl, myWord)

                If myField = "CMB" Then ShowLangCombo(Me, Me.TabControl, myWord)

                If myField = "FRM" Then ShowLangForm(Me, myWord)

                If myField = "TST" Or myField = "TSP" Then ShowLangToolStrip(Me, myWord)

                ' MSG lines are keyed by their second field. Only WAN1, WAN2, DUP, NFD and ERR are
                ' stored, and other keys are ignored.
                If myField = "MSG" Then

                    If myWord(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(myWord(1), myWord)
                    If myWord(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(myWord(1), myWord)
                    If myWord(1) = "DUP" Then mDupMsg = ShowLangMSG(myWord(1), myWord)
                    If myWord(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(myWord(1), myWord)
                    If myWord(1) = "ERR" Then mErrorMsg = ShowLangMSG(myWord(1), myWord)

                End If

                myLine = myFile.ReadLine
                ' Reading stops at end of file or at the first blank line, so anything after a
                ' blank line is not applied.
                If Trim(myLine).Length = Nothing Then Exit Do

            Loop

            myFile.Close()
        Finally
            ' The Finally block disposes the reader even if a handler throws partway through the
            ' file.
            If Not myFile Is Nothing Then
                myFile.Dispose()
            End If
        End Try

    End Sub
    Private Sub Frm_repquotation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
Handles Me.KeyDown
        ' Enter and Down move focus forward with a simulated Tab, and Up moves it back with
        ' Shift+Tab. The function keys and Ctrl+L are checked only when none of these was pressed.
        If e.KeyCode = Keys.Return Then
            SendKeys.SendWait("{Tab}")

        Else
            If e.KeyCode = Keys.Down Then
                SendKeys.SendWait("{Tab}")
            Else
                If e.KeyCode = Keys.Down Then
                    SendKeys.SendWait("{Tab}")
                Else
                    If e.KeyCode = Keys.Up Then
                        SendKeys.SendWait("+{Tab}")
                    Else
                        If e.KeyCode = Keys.F4 Then
                            ClearText()
                        End If

                        If e.KeyCode = Keys.F5 Then
                            PrintData("P")
                        End If

                        If e.KeyCode = Keys.F6 Then
                            PrintData("D")
                        End If

                        If e.KeyCode = Keys.F9 Then
                            Me.Close()
                        End If

                        If e.Control = True And e.KeyCode = Keys.L Then

                            ' The form name is passed through myFormParameterStrA, which must be
                            ' set before the dialog opens.
                            If Not myVersion = "SS" Then
                                myFormParameterStrA = Me.Name
                                Dim frm As New Frm_language

                                frm.Location = New Point(129, 101)
                                frm.ShowDialog()
                            End If
                        End If

                    End If
                End If
            End If
        End If
    End Sub
    Private Sub Frm_repquotation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles Me.KeyPress
        ' Marks Enter as handled so its character is not processed further once KeyDown has turned
        ' it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ' Gives the toolbar Clear button the same effect as F4.
        ClearText()
    End Sub

End Class
