' On load, the form runs its language setup, saves its caption in mFormtext, checks permissions,
' then calls ShowNote if TxtDocno has text, otherwise ClearText.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form

    Private Sub Frm_note_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' The caption is saved after SetLanguage, so mFormtext holds the caption as set after
        ' language setup.
        mFormtext = Me.Text
        CleckPermission()
        ' Because of Trim, a document number of only spaces counts as empty and goes to ClearText.
        If Not Trim(TxtDocno.Text).Length = 0 Then
            ShowNote(TxtDocno.Text)
        Else
            ClearText()
        End If
    End Sub
End Class
