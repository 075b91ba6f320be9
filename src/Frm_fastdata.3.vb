' When the form loads, it prepares language text and permissions, clears inputs, then runs each
' search followed by its matching SetTemp detail call, under a wait cursor.
Imports DevComponents.DotNetBar
Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    Private Sub Frm_fastdata_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlArcode)
        mFormtext = Text
        SetLanguage()
        CleckPermission()
        ClearText()
        Cursor.Current = Cursors.WaitCursor
        ClearText()
        SeekArcode()
        ' The start is January 1 of the begin date's year: a year of 2024 gives
        ' CDate("01/01/2024"). Day and month are both 01, so either culture order parses it the
        ' same.
        SeekTask(CDate("01/01/" & TxtTaskbeginday.DateTime.Year), TxtTaskendday.DateTime, ComboTaskstatus.Text)
        SetTempTaskdetail()
        ' Notes take their start year from the task begin box as well.
        SeekNote(CDate("01/01/" & TxtTaskbeginday.DateTime.Year), TxtNoteendday.DateTime, ComboNoteactive.Text)
        SetTempNotedetail()
        SeekCallcenter(TxtCallbeginday.DateTime, TxtCallendday.DateTime, TxtSeekCallcenter.Text)
        SetTempCalldetail()
        SeekAppoint(TxtAppointbeginday.DateTime, TxtAppointendday.DateTime, TxtSeekAppoint.Text)
        SetTempAppointdetail()
        SeekMessage(TxtSeekmessageday.DateTime, TxtSeekMessage.Text)
        SetTempMesssagedetail()
        Cursor.Current = Cursors.Default
    End Sub
End Class
