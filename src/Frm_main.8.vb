' Three menu and toolbar handlers of the main window each open one report or note form as an MDI
' child. Each runs the same gate in order: a connection check on the DataStatus text, then
' OpenPermission, then CheckForm, and only then creates the form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports System.Drawing.Design
Imports System.Net.Mail


Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub ToolsBtnRepservicecard_Click(sender As System.Object, e As System.EventArgs) Handles ToolsBtnRepservicecard.Click
        ' If the DataStatus text starts with "N", the handler warns with mConnectMsg and exits
        ' before asking for permission; an empty text gives an empty Mid result, so it continues.
        If Mid((DataStatus.Text), 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The form opens only when OpenPermission returns exactly "Y" and CheckForm returns False;
        ' otherwise the handler silently does nothing.
        If OpenPermission("Frm_repservicecard") = "Y" Then
            If CheckForm("Frm_repservicecard") = False Then
                Dim frm_repservicecard As New Frm_repservicecard
                ' MdiParent is set before Show so the form opens inside this window.
                frm_repservicecard.MdiParent = Me
                frm_repservicecard.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepnote_Click(sender As System.Object, e As System.EventArgs) Handles mnuRepnote.Click
        If Mid((DataStatus.Text), 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Same gate order as above, keyed by the name "Frm_repnote".
        If OpenPermission("Frm_repnote") = "Y" Then
            If CheckForm("Frm_repnote") = False Then
                Dim Frm_repnote As New Frm_repnote
                Frm_repnote.MdiParent = Me
                Frm_repnote.Show()
            End If
        End If
    End Sub

    Private Sub mnuNote_Click(sender As System.Object, e As System.EventArgs) Handles mnuNote.Click
        If Mid((DataStatus.Text), 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Same gate order, keyed by "Frm_note".
        If OpenPermission("Frm_note") = "Y" Then
            If CheckForm("Frm_note") = False Then
                Dim Frm_note As New Frm_note
                Frm_note.MdiParent = Me
                Frm_note.Show()
            End If
        End If
    End Sub

End Class
