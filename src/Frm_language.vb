Imports System.IO

''' <summary>
''' Ctrl+L caption editor. The calling screen puts its Name in myFormParameterStrA; this dialog
''' lists Language\&lt;name&gt;.ns, one line per grid row, and writes the edited TH, EN and OT
''' texts back in the same TAG,name,text,TH,EN,OT form. The screen reads them when it is next
''' opened.
''' </summary>
Public Class Frm_language

    Dim mFormtext As String = ""
    Dim mFormname As String = ""
    Dim mFilename As String = ""
    Dim mFields() As String = {"Langtag", "Langname", "Langtext", "LangTH", "LangEN", "LangOT"}

    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ข้อความห้ามมีเครื่องหมาย , โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    Private Sub Frm_language_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}") : Exit Sub
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    Private Sub Frm_language_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The caller's name is taken and the shared slot emptied at once, so a seek dialog closed
    ''' after Ctrl+L hands back no form name as its pick.
    ''' </summary>
    Private Sub Frm_language_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mFormname = myFormParameterStrA
        myFormParameterStrA = ""
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        mFormtext = Text
        Text = mFormtext & " : " & mFormname
        Call ShowLanguage()
    End Sub

    Private Sub SetLanguage()
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFile) Then Exit Sub
        Dim mTextline As String
        Dim mVar() As String
        Dim mTrimstr As String
        Using mReader As StreamReader = File.OpenText(mFile)
            mTextline = mReader.ReadLine()
            Do While Not mTextline Is Nothing
                mVar = Split(mTextline, ",")
                mTrimstr = Trim$(mVar(0))
                If mTrimstr = "LAB" Or mTrimstr = "BTN" Or mTrimstr = "CKB" Or mTrimstr = "TOT" Or mTrimstr = "GRB" Or mTrimstr = "TAB" Then Call ShowLangText(Me, TabControl, ToolTip, mVar)
                If mTrimstr = "FRM" Then Call ShowLangForm(Me, mVar)
                If mTrimstr = "TST" Or mTrimstr = "TSP" Then Call ShowLangToolStrip(Me, mVar)
                If mTrimstr = "MSG" Then
                    If mVar(1) = "ADD" Then mAddMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "WAN" Then mWarningMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mVar(1), mVar)
                    If mVar(1) = "ERR" Then mErrorMsg = ShowLangMSG(mVar(1), mVar)
                End If
                If mTrimstr = "GRD" Then Call ShowLangGrid(Me, GridView, mVar)
                mTextline = mReader.ReadLine()
                If Trim$(mTextline).Length = 0 Then Exit Do
            Loop
            mReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the caller's file into the grid. Like every SetLanguage, reading stops at the first
    ''' blank line; short lines are padded so each row has all six fields.
    ''' </summary>
    Private Sub ShowLanguage()
        Dim mTable As New DataTable("Language")
        For Each mColumn As String In mFields
            mTable.Columns.Add(mColumn, GetType(String))
        Next
        mFilename = Application.StartupPath & "\Language\" & mFormname & ".ns"
        Try
            If Not File.Exists(mFilename) Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Using mReader As StreamReader = File.OpenText(mFilename)
                    Dim mTextline As String = mReader.ReadLine()
                    Do While Trim$(mTextline).Length > 0
                        Dim mVar() As String = Split(mTextline, ",")
                        ReDim Preserve mVar(5)
                        mTable.Rows.Add(mVar(0) & "", mVar(1) & "", mVar(2) & "", mVar(3) & "", mVar(4) & "", mVar(5) & "")
                        mTextline = mReader.ReadLine()
                    Loop
                    mReader.Close()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        GridControl.DataSource = mTable
        GridView.MoveFirst()
    End Sub

    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Writes every grid row back as one line. The readers split on every comma, so a field that
    ''' holds one is refused before anything is written.
    ''' </summary>
    Private Sub SaveData()
        If GridView.RowCount = 0 Then
            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim mText As New System.Text.StringBuilder
        GridView.MoveFirst()
        For i As Integer = 0 To GridView.RowCount - 1
            Dim mVar(5) As String
            For k As Integer = 0 To 5
                mVar(k) = GridView.GetFocusedRowCellValue(mFields(k)) & ""
            Next
            If InStr(Join(mVar, ""), ",") > 0 Then
                MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If Trim(mVar(0)).Length > 0 Then mText.AppendLine(Join(mVar, ","))
            GridView.MoveNext()
        Next
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            File.WriteAllText(mFilename, mText.ToString)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' A new row is for a line the file does not hold yet, e.g. a MSG line for one of the
    ''' screen's messages (tag MSG, its key as the name).
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        GridView.AddNewRow()
        For Each mField As String In mFields
            GridView.SetFocusedRowCellValue(GridView.Columns(mField), "")
        Next
    End Sub

    Private Sub BtnRemoveItem_Click(sender As Object, e As EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub GridView_GotFocus(sender As Object, e As EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(sender As Object, e As EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridView_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
