' Runs a tracking entry form: its keyboard shortcuts, startup, translated text, permission check
' and field reset. On load it builds the form's language file and applies the captions and
' messages from it. It then stores the translated title and reads the current user's permission
' row to enable or disable toolbar buttons. Last, it either clears the fields for a new entry or
' shows existing data when a form parameter was passed in. The shared connection, command and
' reader objects, and the form-level message and permission fields, carry state between these
' steps.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Windows.Forms.SendKeys

Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down arrow send Tab, so they move focus to the next control, and Up sends
    ''' Shift+Tab to move back. F2 and F3 act only while their toolbar buttons are enabled, so the
    ''' permission check also limits these shortcuts.
    ''' </summary>
    Private Sub Frm_track_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            If ToolStripSave.Enabled Then SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            If ToolStripDel.Enabled Then DeleteData()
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
        ElseIf ((e.Control = True) And e.KeyCode = Keys.L) Then
            ' The language dialog opens only when myVersion is not "SS". The form name goes
            ' through the shared myFormParameterStrA, the same variable Load reads to choose
            ' between a new entry and existing data.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim F As New Frm_language
                F.Location = New Point(129, 101)
                F.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_track_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Once KeyDown has turned Enter into a Tab, the carriage-return character is marked
        ' handled so the focused control does not also process it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_track_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetLanguage runs before mFormtext is stored, so the saved base title is the translated
        ' one that SetMode later builds mode titles from. It also sets mErrorMsg, which
        ' CleckPermission uses in its error box.
        CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ' A blank or whitespace-only parameter starts a new entry; any other value loads existing
        ' tracking data.
        If Trim(myFormParameterStrA).Length = 0 Then
            ClearText()
        Else
            ShowTrackData()
        End If
    End Sub

    Public Sub SetLanguage()
        Dim myFilestream As StreamReader
        Dim myReadline As String
        Dim myFilename As String
        Dim myString As String
        Dim myArray() As String
        ' The file is Language\<form name>.ns under the startup folder. When it is missing, the
        ' designer text stays and the two combo lists are not cleared.
        myFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(myFilename) = False Then Exit Sub
        ComboArprovince.Items.Clear()
        ComboTrackstatus.Items.Clear()
        myFilestream = File.OpenText(myFilename)
        Try
            myReadline = myFilestream.ReadLine
            Do Until IsNothing(myReadline)
                ' Each line is comma-separated, and its first field is a record type that selects
                ' the helper to call. For MSG lines the second field chooses which form-level
                ' message string gets the result.
                myArray = Split(myReadline, ",")
                myString = Trim(myArray(0))
                If myString = "LAB" Or myString = "BTN" Or myString = "CKB" Or myString = "TOT" Or myString = "GRB" Or myString = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myArray)
                End If
                If myString = "RBT" Then
                    ShowLangRadio(Me, TabControl, myArray)
                End If
                If myString = "CMB" Then
                    ShowLangCombo(Me, TabControl, myArray)
                End If
                If myString = "FRM" Then
                    ShowLangForm(Me, myArray)
                End If
                If myString = "TST" Or _
                   myString = "TSP" Then
                    ShowLangToolStrip(Me, myArray)
                End If
                If myString = "MSG" Then
                    If myArray(1) = "ADD" Then mAddMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "EDT" Then mEditMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "DEL" Then mDeleteMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "WAN" Then mWarningMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "DUP" Then mDupMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "NDM" Then mNotDetailMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "NCM" Then mNotContactMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "NVM" Then mNotValueMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "NOP" Then mNotOpenMsg = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "DTC" Then mDatacontact = ShowLangMSG(myArray(1), myArray)
                    If myArray(1) = "NDNO" Then mNotDocnoMsg = ShowLangMSG(myArray(1), myArray)
                End If
                If myString = "GRD" Then
                    ShowLangGrid(Me, GridViewDetail, myArray)
                End If
                myReadline = myFilestream.ReadLine
                ' Reading stops at the first blank or whitespace-only line, so any lines after it
                ' are ignored. At end of file ReadLine returns Nothing and Trim turns that into an
                ' empty string, so the loop also ends here.
                If Trim(myReadline).Length = 0 Then Exit Do
            Loop
            myFilestream.Close()
        Finally
            ' Disposing in Finally releases the file even when one of the helpers throws, because
            ' the Close above runs only on success.
            If Not myFilestream Is Nothing Then
                DirectCast(myFilestream, IDisposable).Dispose()
            End If
        End Try
    End Sub

    Private Sub CleckPermission()
        Dim Strsql As String = ""
        Dim myFormid As String = Me.Name()

        ' A value of 0 selects OLE DB, 1 SQL Server and 2 MySQL. Any other value keeps whatever
        ' objects myConn and myCmd already hold.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OLE DB binds the "?" placeholders by position, so the user code must be added before
            ' the form name. The other providers bind by the @ names.
            If myDatabasetype = 0 Then
                Strsql = "Select * From Permission Where Personcode=? "
                Strsql = Strsql & "And Formname=?"
            Else
                Strsql = "Select * From Permission Where Personcode=@Personcode "
                Strsql = Strsql & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Personcode"
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' always has a value.
                myParam.Value = myUserCode & ""
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Formname"
                myParam.Value = myFormid
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read. Values are upper-cased, so only an exact "N" in
            ' any letter case counts as a denial.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both adding and editing are denied. A value other
                ' than "N" leaves a button as it was set in the designer.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' mChkLoop stays False for the whole reset and becomes True again only after SetTemp and
    ''' ShowCombo have run.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtRefdoc.Text = ""
        TxtRefday.DateTime = DateTime.Now
        TxtLastday.DateTime = DateTime.Now
        TxtArcode.Text = ""
        TxtArname.Text = ""
        TxtArtitle.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        ComboArprovince.Text = ""
        TxtArpostcode.Text = ""
        TxtArtel.Text = ""
        TxtArmobile.Text = ""
        TxtArfax.Text = ""
        TxtArmail.Text = ""
        TxtArweb.Text = ""
        TxtContactcode.Text = ""
        TxtContactdes.Text = ""
        TxtUsercode.Text = ""
        TxtUsername.Text = ""
        ' ComboTrackstatus must already hold at least one item here, otherwise setting index 0
        ' throws.
        ComboTrackstatus.SelectedIndex = 0
        TxtTrackcode.Text = ""
        TxtTrackdes.Text = ""
        TxtOpportunities.Value = 0
        TxtOppvalue.Value = 0
        TxtQuotationdoc.Text = ""
        TxtComments1.Text = ""
        TxtComments2.Text = ""
        ' Focus goes back to the reference document field, the first field of a new entry.
        TxtRefdoc.Focus()
        SetTemp()
        ShowCombo()
        mChkLoop = True
    End Sub
End Class
