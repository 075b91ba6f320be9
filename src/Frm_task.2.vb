' Keyboard handling and startup for the task form. KeyDown turns Enter and arrow keys into focus
' moves and maps function keys to save, delete, clear, print, close and mode actions, while
' KeyPress swallows the Enter character. Load prepares language text and permissions, then uses
' myFormDataShow to choose between three paths: a linked task opened in Add mode, an existing task
' loaded by TxtDocno, or a cleared form.
Imports DevExpress.XtraEditors
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    Private Sub Frm_task_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down both move focus forward as Tab does, and Up sends Shift+Tab to move
            ' back.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L does nothing when myVersion is "SS"; otherwise the form's name goes through
            ' myFormParameterStrA before the language dialog opens.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Name

            Dim MyFrm As New Frm_language
            MyFrm.Location = New Point(129, 101)
            MyFrm.ShowDialog()

        End If
    End Sub

    Private Sub Frm_task_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub Frm_task_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        SetLanguage()
        ' Kept so that later SetMode calls build the title from the unmodified text.
        mFormtext = Me.Text
        CleckPermission()

        If myFormDataShow = "Frm_tasklink" Then
            ' A parameter shorter than 25 characters after trimming falls back to an empty form.
            If Trim(myFormParameterStrA).Length < 25 Then
                ClearText()
                Exit Sub
            End If
            ShowCombo()
            ' mChkLoop stays False while the defaults are assigned and is set True only after
            ' ShowRefTask.
            mChkLoop = False
            TxtDays.DateTime = Date.Now
            TxtDateline.DateTime = Date.Now
            TxtDateupdate.DateTime = Date.Now
            TxtPercentcomplete.Value = 0
            ComboTaskstatus.SelectedIndex = 0
            ComboUrgent.SelectedIndex = 0
            ComboPolicylevel.SelectedIndex = 0
            SetTemp()
            TabControl.SelectedTab = TabPage1
            Me.Text = SetMode(mFormtext, "Add")
            ShowRefTask(TxtRefdoc.Text)
            mChkLoop = True
        ElseIf myFormDataShow = "Frm_task" Then
            If Trim(TxtDocno.Text).Length > 0 Then
                ShowCombo()
                ShowTask(TxtDocno.Text)
                Exit Sub
            End If
            ClearText()
        Else
            ClearText()
        End If

    End Sub


End Class
