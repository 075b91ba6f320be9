' Gives a form keyboard navigation and function-key shortcuts, and sets it up on load from shared
' form variables and an optional language file. On load, the language file is created and applied
' before the caption is saved and permissions are checked. The record to show is then chosen from
' myFormDataShow and the myFormParameterStr values, which another form must set before this one
' opens. Key handling routes F-keys to the form's save, delete, clear, print, close and mode
' routines.
Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down arrow move focus to the next control, and Up arrow moves it back. Any other
    ''' key is checked against the shortcut table, so several branches can be tested for one
    ''' keypress.
    ''' </summary>
    Private Sub Frm_arappoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' The plus prefix in SendKeys means Shift, so focus moves to the previous control.
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then
                SaveData()
            End If
            If e.KeyCode = Keys.F3 Then
                DeleteData()
            End If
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
            If e.KeyCode = Keys.F12 Then
                Me.Text = SwitchMode(Me.Text)
            End If
            ' Ctrl+L opens the language dialog only when myVersion is not "SS". The form's name is
            ' passed through myFormParameterStrA so the dialog knows which form to edit.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim frmLanguage As New Frm_language
                    frmLanguage.Location = New System.Drawing.Point(129, 101)
                    frmLanguage.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character that follows the KeyDown Tab, so it does not also reach the
    ''' focused control.
    ''' </summary>
    Private Sub Frm_arappoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_arappoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        SetLanguage()
        ' Captured after SetLanguage, so mFormtext holds the translated caption rather than the
        ' designer text.
        mFormtext = Me.Text
        CleckPermission()

        If myFormDataShow = "Frm_arappointlink" Then
            ' An empty key means a new entry. The form is cleared and then prefilled from
            ' parameters B and C; CDate throws if parameter C is not a valid date string.
            If myFormParameterStrA.Length = 0 Then
                ClearText()
                ComboTimes.Text = myFormParameterStrB
                TxtDays.Text = CDate(myFormParameterStrC)
            Else
                ShowArappoint(myFormParameterStrA)
            End If
          
        ElseIf myFormDataShow = "Frm_arappoint" Then
            ' Reloads the document number already in TxtDocno, and clears the form when that box
            ' is blank.
            If Trim(TxtDocno.Text).Length > 0 Then
                ShowArappoint(TxtDocno.Text)
            Else
                ClearText()
            End If
        Else
            ClearText()
        End If

    End Sub

    Sub SetLanguage()
        Dim mPathFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' With no language file, the combo lists keep their designer items because the function
        ' exits before clearing them.
        If IO.File.Exists(mPathFile) = False Then
            Exit Sub
        End If
        ComboAppointlevel.Items.Clear()
        ComboAppointstatus.Items.Clear()
        ComboArprovince.Items.Clear()
        ComboPolicylevel.Items.Clear()
        ComboTimes.Items.Clear()
       
        Using sr As IO.StreamReader = IO.File.OpenText(mPathFile)
            Dim s As String = sr.ReadLine
            Do While Not s Is Nothing
                ' Each line is comma-separated, and its first field is a type code that picks
                ' which helper applies the rest of the line.
                Dim S1() As String = Split(s, ",")
                Dim mType As String
                mType = Trim(S1(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CKB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, S1)
                End If
                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, S1)
                End If
                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, S1)
                End If
                If mType = "FRM" Then
                    ShowLangForm(Me, S1)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, S1)
                End If
                If mType = "MSG" Then
                    ' For MSG lines, the second field names which message variable receives the
                    ' translated text.
                    If S1(1) = "ADD" Then mAddMsg = ShowLangMSG(S1(1), S1)
                    If S1(1) = "EDT" Then mEditMsg = ShowLangMSG(S1(1), S1)
                    If S1(1) = "DEL" Then mDeleteMsg = ShowLangMSG(S1(1), S1)
                    If S1(1) = "WAN" Then mWarningMsg = ShowLangMSG(S1(1), S1)
                    If S1(1) = "DUP" Then mDupMsg = ShowLangMSG(S1(1), S1)
                    If S1(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(S1(1), S1)
                    If S1(1) = "ERR" Then mErrorMsg = ShowLangMSG(S1(1), S1)
                    If S1(1) = "NDNO" Then mNotDocnoMsg = ShowLangMSG(S1(1), S1)
                End If
                If mType = "GRDD" Then
                    ShowLangGrid(Me, GridViewDetail, S1)
                End If
                If mType = "GRDP" Then
                    ShowLangGrid(Me, GridViewPolicy, S1)
                End If
                If mType = "GRDF" Then
                    ShowLangGrid(Me, GridViewFile, S1)
                End If
                s = sr.ReadLine
                ' Reading stops at the first blank line or at end of file, because VB Trim turns
                ' Nothing into an empty string.
                If Trim(s).Length = 0 Then
                    Exit Do
                End If
            Loop
            sr.Close()
        End Using
    End Sub

End Class
