' Gives three grids on the quotation form the same keyboard handling, and lets a button open a
' mail message to the address typed in the form. Enter and the arrow keys move focus between
' fields by faking Tab keystrokes. The function keys route to the form's own SaveData, DeleteData,
' ClearText, PrintData, SwitchMode and Close. Ctrl+L opens the language dialog, handing this
' form's name over through the shared myFormParameterStrA variable. Each grid handler is a
' separate copy of the same key mapping, so a change to one has to be repeated in the other two.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key map for the detail grid. Only the first matching branch runs, and keys that match no
    ''' branch go on to the grid unchanged.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down both become Tab, so they step to the next field rather than the next
            ' row. SendWait blocks until the keystroke has been processed.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys syntax the "+" prefix means Shift, so Up steps back one field.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 and F6 both call PrintData and differ only in the code letter they pass.
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' SwitchMode is given the current title and returns the new one, so the form's mode is
            ' kept in its title text.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' Set before the dialog opens, so it names this form while the modal dialog is
                ' shown.
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as the detail grid, applied to the file grid.
    ''' </summary>
    Private Sub GridViewFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewFile.KeyDown
        If e.KeyCode = Keys.Enter Then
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
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same mapping again, applied to the policy grid.
    ''' </summary>
    Private Sub GridViewPolicy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPolicy.KeyDown
        If e.KeyCode = Keys.Enter Then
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
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub BtnSendmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail.Click
        ' An empty or whitespace-only address returns without launching anything.
        If Trim(TxtArmail.Text).Length = 0 Then Exit Sub
        Try
            ' The untrimmed text is passed to the shell as a mailto link, and any error from
            ' starting the mail handler is swallowed, so the click silently does nothing.
            Process.Start("mailto:" & TxtArmail.Text)
        Catch ex As Exception
        End Try

    End Sub

End Class
