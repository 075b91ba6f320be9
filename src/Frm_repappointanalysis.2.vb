' Part of a report form that sets up its captions from a language file, maps keys to navigation
' and commands, resets the filter controls and opens lookup dialogs. On load the language text is
' applied before the caption is saved in mFormtext, then CleckPermission and ClearText run.
' SetLanguage reads a comma-separated .ns file line by line and sends each line to a ShowLang
' helper chosen by its first field. Function keys call ClearText, PrintData with "P" or "D", or
' close the form. The seek button opens a lookup chosen by the checked radio button and then calls
' ShowData with myFormParameterStrA.
Partial Public Class Frm_repappointanalysis
    Inherits System.Windows.Forms.Form

#Region "Language"

    ''' <summary>
    ''' mFormtext is read after SetLanguage, so it holds Me.Text as it stands after the language
    ''' file has been applied.
    ''' </summary>
    Private Sub Frm_repappointanalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()

        Dim mPath As String
        ' The path is the startup folder, then Language, then the form name with .ns; if that file
        ' is absent the form keeps its designer text.
        mPath = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If Not System.IO.File.Exists(mPath) Then
            Exit Sub
        End If
        Dim mFile As System.IO.StreamReader
        mFile = System.IO.File.OpenText(mPath)

        Dim mString() As String
        Dim mCommand As String
        Dim mLine As String

        Try
            mLine = mFile.ReadLine

            Do Until mLine Is Nothing

                ' The first field is a command code that picks the helper, and the whole field
                ' array is passed on; lines with unknown codes are skipped.
                mString = Split(mLine, ",")
                mCommand = Trim(mString(0))

                If mCommand = "LAB" Or mCommand = "BTN" Or mCommand = "CHB" Or mCommand = "TOT" Or mCommand = "GRB" Or mCommand = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mString)
                End If

                If mCommand = "RBT" Then
                    ShowLangRadio(Me, TabControl, mString)
                End If

                If mCommand = "CMB" Then
                    ShowLangCombo(Me, TabControl, mString)
                End If

                If mCommand = "FRM" Then
                    ShowLangForm(Me, mString)
                End If

                If mCommand = "TST" Or mCommand = "TSP" Then
                    ShowLangToolStrip(Me, mString)
                End If

                If mCommand = "MSG" Then
                    ' For MSG lines the second field chooses which message variable to fill, so
                    ' these lines need at least two fields.
                    If mString(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mString(1), mString)
                    End If
                    If mString(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mString(1), mString)
                    End If
                    If mString(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mString(1), mString)
                    End If
                    If mString(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mString(1), mString)
                    End If
                    If mString(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mString(1), mString)
                    End If
                End If

                mLine = mFile.ReadLine
                ' Trim of Nothing gives an empty string, so this exits at end of file and also at
                ' the first blank line, which means lines after a blank line are never read.
                If Trim(mLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            mFile.Close()

        Finally

            If Not (mFile Is Nothing) Then
                DirectCast(mFile, IDisposable).Dispose()
            End If
        End Try
    End Sub
#End Region

    Private Sub Frm_repappointanalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab to move it back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Return
        End If

        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Return
        End If

        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Return
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
            Return
        End If

        If e.KeyCode = Keys.F5 Then
            PrintData("P")
            Return
        End If

        If e.KeyCode = Keys.F6 Then
            PrintData("D")
            Return
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
            Return
        End If

        ' The comparison binds tighter than And, so this tests the Control flag together with the
        ' L key; the form name is passed to Frm_language through myFormParameterStrA, and nothing
        ' opens when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Return
            End If
            myFormParameterStrA = Me.Name
            Dim myFrm As New Frm_language
            myFrm.Location = New Point(129, 101)
            myFrm.ShowDialog()
            Return
        End If

    End Sub

    Private Sub Frm_repappointanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, since KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the filters to the RadioButton1 layout: the two date boxes are shown and set to now,
    ''' while the code box, seek button, year box and Label3 to Label5 are hidden.
    ''' </summary>
    Private Sub ClearText()

        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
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
        ' Years below 2500 have 543 added (2024 becomes 2567), and years of 2500 or later are used
        ' as they are.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = CStr(Year(Date.Now) + 543)
        Else
            TxtYears.Text = CStr(Year(Date.Now))
        End If

    End Sub

    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        ' Each checked radio pair opens its own lookup: 3 or 4 opens the sector lookup, and 7 or 8
        ' opens the appointment lookup. The dialog is disposed before ShowData reads
        ' myFormParameterStrA.
        If RadioButton3.Checked = True Or RadioButton4.Checked = True Then 'sector 
            Dim myfrm As New Frm_seekarsectorcode
            myfrm.Location = New Point(129, 101)
            myfrm.ShowDialog(Me)
            myfrm.Dispose()
            ShowData(myFormParameterStrA)
        End If

        If RadioButton7.Checked = True Or RadioButton7.Checked = True Then
            Dim myfrm As New Frm_seekappointcode
            myfrm.Location = New Point(129, 101)
            myfrm.ShowDialog(Me)
            myfrm.Dispose()
            ShowData(myFormParameterStrA)
        End If

        If RadioButton8.Checked = True Or RadioButton8.Checked = True Then
            Dim myFrm As New Frm_seekappointcode
            myFrm.Location = New Point(129, 101)
            myFrm.ShowDialog(Me)
            myFrm.Dispose()
            ShowData(myFormParameterStrA)
        End If
    End Sub

End Class
