' Shows the single row of the Docno table as pairs of reference text boxes and running-number
' controls, and writes edits back with one UPDATE. On load it applies language-file overrides,
' then reads the Permission row for the current user and this form, then fills the controls. Each
' database step builds a fresh shared connection and command from myDatabasetype (0 OleDb, 1
' SqlClient, 2 MySql), opens them with myStrConn and closes them afterwards. ParamName picks
' placeholders that match the chosen provider. Saving starts from the toolbar or F2, asks for
' confirmation, runs in a transaction and closes the form on commit.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports myModule
Imports MySql.Data.MySqlClient
Public Class Frm_docno

    ''' <summary>
    ''' Both permission flags start as "Y", so the form stays fully usable when no Permission row
    ''' exists or the lookup fails.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default error and confirm texts; SetLanguage may replace them with MSG lines from the
    ''' language file.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "

    ''' <summary>
    ''' Language is applied first so that any error box raised by the later database steps uses the
    ''' translated mErrorMsg. The permission check runs before the data load.
    ''' </summary>
    Private Sub Frm_docno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ShowDocno()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns line by line. Each line is split on commas, and its
    ''' first field is a tag that picks the helper that applies it. For example, a line starting
    ''' "MSG,ADD," replaces mAddMsg with the text ShowLangMSG builds from that line. Returns quietly
    ''' if the file does not exist.
    ''' </summary>
    Private Sub SetLanguage()
        Dim FileStr As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim myreadtext As String
        Dim mystrArr() As String
        Dim myFindString As String

        If Not System.IO.File.Exists(FileStr) Then Return
        Using srr As IO.StreamReader = IO.File.OpenText(FileStr)
            myreadtext = srr.ReadLine
            Do Until myreadtext Is Nothing
                mystrArr = Split(myreadtext, ",")
                myFindString = Trim(mystrArr(0))

                If myFindString = "LAB" Or myFindString = "BTN" Or myFindString = "CHB" Or myFindString = "TOT" Or myFindString = "GRB" Or myFindString = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mystrArr)
                End If

                If myFindString = "RBT" Then ShowLangRadio(Me, TabControl, mystrArr)
                If myFindString = "CMB" Then ShowLangCombo(Me, TabControl, mystrArr)
                If myFindString = "FRM" Then ShowLangForm(Me, mystrArr)
                If myFindString = "TST" Or myFindString = "TSP" Then ShowLangToolStrip(Me, mystrArr)

                If myFindString = "MSG" Then
                    If mystrArr(1) = "ADD" Then mAddMsg = ShowLangMSG(mystrArr(1), mystrArr)
                    If mystrArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mystrArr(1), mystrArr)
                End If
                myreadtext = srr.ReadLine
                ' Reading stops at the first blank line. Trim of Nothing yields an empty string,
                ' so reaching end of file also exits here.
                If Trim(myreadtext).Length = 0 Then Exit Do
            Loop
            srr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab to move back. F2
    ''' saves, F9 closes, and Ctrl+L opens the language editor unless myVersion is "SS".
    ''' </summary>
    Private Sub Frm_docno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            AddData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Return
            ' The editor learns which form to edit through the shared myFormParameterStrA.
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language
            frm.Location = New Point(129, 101)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub Frm_docno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled so the focused control does not also act on it after
        ' KeyDown has turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Function ParamName(ByVal name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & name
    End Function

    ''' <summary>
    ''' Looks up the Permission row for myUserCode and this form's Name. Only the first matching row
    ''' is read.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myStr As String = ""
        Dim myFormName As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myStr = "Select * From Permission Where Personcode=" & ParamName("Personcode") & " "
            myStr = myStr & "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamName("Personcode"), myUserCode)
                .Parameters.AddWithValue(ParamName("Formname"), myFormName)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With no matching row the "Y" defaults stay in force.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper

                ' Disabling the toolbar button does not stop F2; AddData checks mCanadd itself for
                ' that path.
                If mCanadd = "N" Then ToolStripAdd.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        AddData()
    End Sub

    ''' <summary>
    ''' Does nothing when adding is denied or the user answers No. Otherwise it updates every
    ''' reference and running number in one statement inside a ReadCommitted transaction.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Return
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The UPDATE has no Where clause, so it sets these columns on every row of Docno.
            ' ShowDocno likewise treats the table as a single row.
            myStr = "Update Docno Set "
            myStr = myStr & "Arcoderef=" & ParamName("Arcoderef") & ","
            ' Running numbers are written into the SQL text directly from the controls' Value, and
            ' only the reference texts go in as parameters.
            myStr = myStr & "Arcoderun=" & TxtArcodecrun.Value & ","

            myStr = myStr & "Personcoderef=" & ParamName("Personcoderef") & ","
            myStr = myStr & "Personcoderun=" & TxtPersoncoderun.Value & ","

            myStr = myStr & "Quotationdocref=" & ParamName("Quotationdocref") & ","
            myStr = myStr & "Quotationdocrun=" & TxtQuotationdocrun.Value & ","

            myStr = myStr & "Callcenterdocref=" & ParamName("Callcenterdocref") & ","
            myStr = myStr & "Callcenterdocrun=" & TxtCallcenterdocrun.Value & ","

            myStr = myStr & "Taskdocref=" & ParamName("Taskdocref") & ","
            myStr = myStr & "Taskdocrun=" & TxtTaskdocrun.Value & ","

            myStr = myStr & "Messagedocref=" & ParamName("Messagedocref") & ","
            myStr = myStr & "Messagedocrun=" & TxtMessagedocrun.Value & ","

            myStr = myStr & "Notedocref=" & ParamName("Notedocref") & ","
            myStr = myStr & "Notedocrun=" & TxtNotedocrun.Value & ","

            myStr = myStr & "Questiondocref=" & ParamName("Questiondocref") & ","
            myStr = myStr & "Questiondocrun=" & TxtQuestiondocrun.Value & ","

            myStr = myStr & "Answerdocref=" & ParamName("Answerdocref") & ","
            myStr = myStr & "Answerdocrun=" & TxtAnswerdocrun.Value & ","

            myStr = myStr & "Makplandocref=" & ParamName("Makplandocref") & ","
            myStr = myStr & "Makplandocrun=" & TxtMakplandocrun.Value & ","

            myStr = myStr & "Arappointdocref=" & ParamName("Arappointdocref") & ","
            ' The last pair has no trailing comma, which keeps the SET list valid.
            myStr = myStr & "Arappointdocrun=" & TxtArappointdocrun.Value & ""

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' These parameters must be added in the same order as their placeholders appear in
                ' myStr, because OleDb binds "?" markers by position.
                .Parameters.AddWithValue(ParamName("Arcoderef"), TxtArcoderef.Text)
                .Parameters.AddWithValue(ParamName("Personcoderef"), TxtPersoncoderef.Text)
                .Parameters.AddWithValue(ParamName("Quotationdocref"), TxtQuotationdocref.Text)
                .Parameters.AddWithValue(ParamName("Callcenterdocref"), TxtCallcenterdocref.Text)
                .Parameters.AddWithValue(ParamName("Taskdocref"), TxtTaskdocref.Text)
                .Parameters.AddWithValue(ParamName("Messagedocref"), TxtMessagedocref.Text)
                .Parameters.AddWithValue(ParamName("Notedocref"), TxtNotedocref.Text)
                .Parameters.AddWithValue(ParamName("Questiondocref"), TxtQuestiondocref.Text)
                .Parameters.AddWithValue(ParamName("Answerdocref"), TxtAnswerdocref.Text)
                .Parameters.AddWithValue(ParamName("Makplandocref"), TxtMakplandocref.Text)
                .Parameters.AddWithValue(ParamName("Arappointdocref"), TxtArappointdocref.Text)
                .ExecuteNonQuery()
            End With
            ' The form closes only after a successful commit. After a failure it stays open with
            ' the user's edits intact.
            myTr.Commit()
            myConn.Close()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback is wrapped in its own Try so that a failure there does not hide the
            ' original error already shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on both paths, so the connection is closed even after Me.Close.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first row of Docno into the paired controls. If the table is empty, the controls
    ''' keep their designer values.
    ''' </summary>
    Private Sub ShowDocno()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStr = "Select * From Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then

                ' Column values are assigned without null checks. A DBNull in a reference column
                ' fails the conversion to String, and the Catch below reports it.
                TxtArcoderef.Text = mySqldr.Item("Arcoderef")
                TxtArcodecrun.Value = mySqldr.Item("Arcoderun")

                TxtPersoncoderef.Text = mySqldr.Item("Personcoderef")
                TxtPersoncoderun.Value = mySqldr.Item("Personcoderun")

                TxtQuotationdocref.Text = mySqldr.Item("Quotationdocref")
                TxtQuotationdocrun.Value = mySqldr.Item("Quotationdocrun")

                TxtCallcenterdocref.Text = mySqldr.Item("Callcenterdocref")
                TxtCallcenterdocrun.Value = mySqldr.Item("Callcenterdocrun")

                TxtTaskdocref.Text = mySqldr.Item("Taskdocref")
                TxtTaskdocrun.Value = mySqldr.Item("Taskdocrun")

                TxtMessagedocref.Text = mySqldr.Item("Messagedocref")
                TxtMessagedocrun.Value = mySqldr.Item("Messagedocrun")

                TxtNotedocref.Text = mySqldr.Item("Notedocref")
                TxtNotedocrun.Value = mySqldr.Item("Notedocrun")

                TxtQuestiondocref.Text = mySqldr.Item("Questiondocref")
                TxtQuestiondocrun.Value = mySqldr.Item("Questiondocrun")

                TxtAnswerdocref.Text = mySqldr.Item("Answerdocref")
                TxtAnswerdocrun.Value = mySqldr.Item("Answerdocrun")

                TxtMakplandocref.Text = mySqldr.Item("Makplandocref")
                TxtMakplandocrun.Value = mySqldr.Item("Makplandocrun")

                TxtArappointdocref.Text = mySqldr.Item("Arappointdocref")
                TxtArappointdocrun.Value = mySqldr.Item("Arappointdocrun")

            End If
            myConn.Close()

        Catch ex As Exception
            ' An error leaves any controls filled before the failing column as they are.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Closes without saving. The same action is bound to F9 in KeyDown.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
