' Handles keyboard and toolbar input for a call-analysis report form, and looks up the description
' of a code for the chosen filter. Key presses move focus, clear the form, call PrintData with "P"
' or "D", or close the form. The seek button opens the picker dialog for the checked radio pair
' and then passes the shared myFormParameterStrA to ShowData. ShowData builds a connection and
' command for the configured database type, runs a one-parameter lookup on one code table and
' fills TxtCode1 and LabelDes from the first row. myConn, myCmd and mySqldr are shared fields, and
' AddSeekParameter relies on ShowData having created the current myCmd.
Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repcallanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives the form keyboard navigation and function-key shortcuts: F4 clears, F5 and F6 call
    ''' PrintData with "P" and "D", F9 closes and F12 replaces the caption with SwitchMode's result.
    ''' </summary>
    Private Sub Frm_repcallanalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter and Down both move focus forward as if Tab were pressed, so the user can
                ' step through the fields without a mouse.
                SendKeys.SendWait("{Tab}")
            Case Keys.Down
                SendKeys.SendWait("{Tab}")
            Case Keys.Up
                ' The leading plus sign sends Shift+Tab, so focus moves to the previous control.
                SendKeys.SendWait("+{Tab}")
            Case Keys.F4
                Call ClearText()
            Case Keys.F5
                Call PrintData("P")
            Case Keys.F6
                Call PrintData("D")
            Case Keys.F9
                Me.Close()
            Case Keys.F12
                Me.Text = SwitchMode(Me.Text)
            Case Else
                ' Ctrl+L opens the language dialog only when myVersion is not "SS", and it passes
                ' this form's name through the shared myFormParameterStrA.
                If e.Control And e.KeyCode = Keys.L Then
                    If myVersion <> "SS" Then
                        myFormParameterStrA = Me.Name  'สำหรับ _language
                        Dim _language As New Frm_language
                        _language.Location = New Point(129, 101)
                        _language.ShowDialog()
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled, so the focused control does not also process the Enter
    ''' that KeyDown has already turned into a Tab.
    ''' </summary>
    Private Sub Frm_repcallanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to its default state: the code entry, its seek button and the description
    ''' are hidden or emptied, both date pickers show today, and the first radio button is checked.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label2.Text = mDateend
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        LabelDes.Text = ""
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
        TxtYears.Visible = False
        ' Years below 2500 are shifted by 543 before display, so 2024 is shown as 2567, while a
        ' year already at 2500 or above is shown unchanged.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Each radio pair has its own picker dialog. After the dialog closes, ShowData is called with
    ''' myFormParameterStrA, so the lookup uses whatever that shared value holds at that point.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click


        If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
            Dim _Frm_Seekarsectorcode As New Frm_seekarsectorcode
            With _Frm_Seekarsectorcode
                .Location = New Point(129, 101)
            End With
            _Frm_Seekarsectorcode.ShowDialog(Me)
            ' The dialog is disposed explicitly because a form shown with ShowDialog is not
            ' disposed when it closes.
            _Frm_Seekarsectorcode.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton6.Checked = True Or RadioButton7.Checked = True Then
            Dim _Frm_seekmediacode As New Frm_seekmediacode
            With _Frm_seekmediacode
                .Location = New Point(129, 101)
            End With
            _Frm_seekmediacode.ShowDialog(Me)
            _Frm_seekmediacode.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton10.Checked = True Or RadioButton11.Checked = True Then
            Dim _Frm_seekproblemcode As New Frm_seekproblemcode
            With _Frm_seekproblemcode
                .Location = New Point(129, 101)
            End With
            _Frm_seekproblemcode.ShowDialog(Me)
            _Frm_seekproblemcode.Dispose()
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton13.Checked = True Or RadioButton14.Checked = True Then
            Dim _Frm_seekcontactcode As New Frm_seekcontactcode
            With _Frm_seekcontactcode
                .Location = New Point(129, 101)
            End With
            _Frm_seekcontactcode.ShowDialog(Me)
            _Frm_seekcontactcode.Dispose()
            Call ShowData(myFormParameterStrA)
        End If

    End Sub

    Private Sub AddSeekParameter(ByVal SeekCode As String)
        Dim mySeekParameter As Object = myCmd.CreateParameter()
        mySeekParameter.ParameterName = "@SeekCode"
        mySeekParameter.Value = SeekCode
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(mySeekParameter)
    End Sub

    ''' <summary>
    ''' An empty code returns at once without opening a connection, which leaves the current text
    ''' and description unchanged.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        ' Types 0, 1 and 2 select OLE DB, SQL Server and MySQL objects. Each call creates fresh
        ' connection and command objects.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myquery As String
        myquery = ""

        Dim mySeekMarker As String
        ' OLE DB binds parameters by position and needs the "?" marker, while the other two
        ' providers match the named @SeekCode placeholder.
        If myDatabasetype = 0 Then
            mySeekMarker = "?"
        Else
            mySeekMarker = "@SeekCode"
        End If

        Try
            With myConn
                ' Closes any open state before the connection string is set, because a connection
                ' string cannot be changed while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Each checked pair selects one code table, and all four lookups follow the same
            ' steps: query by code, copy the code and its description, and clear both fields when
            ' no row matches.
            If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
                myquery = "Select * From Arsectorcode Where Arsectorcode=" & mySeekMarker
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myquery
                    .Connection = myConn
                    Call AddSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' Read moves to the first matching row, and HasRows then decides whether the
                ' fields come from that row or are cleared. Only the first row is used.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Arsectorcode")
                    ' A blank description is shown as an empty label rather than taken from the
                    ' row.
                    If mySqldr("Arsectordes") <> "" Then
                        LabelDes.Text = mySqldr("Arsectordes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton6.Checked = True Or RadioButton7.Checked = True Then
                myquery = "Select * From Mediacode Where Mediacode=" & mySeekMarker
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myquery
                    .Connection = myConn
                    Call AddSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Mediacode")
                    If mySqldr("Mediades") <> "" Then
                        LabelDes.Text = mySqldr("Mediades")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton10.Checked = True Or RadioButton11.Checked = True Then
                myquery = "Select * From Problemcode Where Problemcode=" & mySeekMarker
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myquery
                    .Connection = myConn
                    Call AddSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Problemcode")
                    If mySqldr("Problemdes") <> "" Then
                        LabelDes.Text = mySqldr("Problemdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton13.Checked = True Or RadioButton14.Checked = True Then
                myquery = "Select * From Contactcode Where Contactcode=" & mySeekMarker
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myquery
                    .Connection = myConn
                    Call AddSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Contactcode")
                    If mySqldr("Contactdes") <> "" Then
                        LabelDes.Text = mySqldr("Contactdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            ' The connection is closed after the lookups so that it is not held open between
            ' seeks.
            myConn.Close()

        Catch ex As Exception
            ' Any failure while opening the connection or querying is shown to the user with the
            ' shared mErrorMsg prefix, and the connection is still closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar print button runs the same PrintData("P") call as F5.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
End Class
