Imports System.IO

''' <summary>
''' A plain calculator: keys 0-9 . + - * / = and C, by mouse or keyboard (Enter is "=", Esc is
''' "C"). Each operator applies the one before it, left to right.
''' </summary>
Public Class Frm_calculator
    ''' <summary>
    ''' mValue holds the running total and mOperator the pending operator. An empty mOperator means
    ''' nothing is pending, so the next Calculate just takes the displayed number.
    ''' </summary>
    Dim mValue As Double = 0
    Dim mOperator As String = ""
    ''' <summary>
    ''' True after an operator or C, so the next digit replaces the display instead of appending to
    ''' it.
    ''' </summary>
    Dim mNewNumber As Boolean = True

    Private Sub Frm_calculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, Nothing)
        SetLanguage()
        ' Keys are laid out four per row, in column i Mod 4 and row i \ 4. Example: "C" at index
        ' 16 lands at (10, 208), alone on the fifth row.
        Dim mKeys As String = "789/456*123-0.=+C"
        For i As Integer = 0 To mKeys.Length - 1
            Dim mButton As New Button
            mButton.Text = mKeys.Substring(i, 1)
            mButton.Size = New Size(45, 40)
            mButton.Location = New Point(10 + (i Mod 4) * 49, 40 + (i \ 4) * 42)
            mButton.TabStop = False
            AddHandler mButton.Click, AddressOf Key_Click
            Controls.Add(mButton)
        Next
    End Sub

    Private Sub SetLanguage()
        Dim sFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(sFile) Then Exit Sub
        Using objReader As StreamReader = File.OpenText(sFile)
            Dim sInput As String = objReader.ReadLine
            Dim sPart() As String
            Do While Not sInput Is Nothing
                sPart = Split(sInput, ",")
                If Trim(sPart(0)) = "FRM" Then Call ShowLangForm(Me, sPart)
                sInput = objReader.ReadLine
                If Trim(sInput).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub Frm_calculator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim Frm As New Frm_language
                Frm.Location = New Point(129, 101)
                Frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_calculator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then PressKey("=")
        If e.KeyChar = Chr(27) Then PressKey("C")
        ' Enter and Esc are not in this list, so they are not pressed twice, and lower-case c
        ' becomes C. Every key is marked handled, so typing never edits the display directly.
        If InStr("0123456789.+-*/=cC", e.KeyChar) > 0 Then PressKey(UCase(e.KeyChar))
        e.Handled = True
    End Sub

    Private Sub Key_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PressKey(CType(sender, Button).Text)
    End Sub

    Private Sub PressKey(ByVal mKey As String)
        If InStr("0123456789.", mKey) > 0 Then
            If mNewNumber Then TxtDisplay.Text = ""
            ' A second point in the same number is ignored. A leading point gives ".", which Val
            ' reads as 0.
            If mKey = "." And InStr(TxtDisplay.Text, ".") > 0 Then Exit Sub
            TxtDisplay.Text = TxtDisplay.Text & mKey
            mNewNumber = False
        ElseIf mKey = "C" Then
            mValue = 0
            mOperator = ""
            mNewNumber = True
            TxtDisplay.Text = "0"
        Else
            ' The pending operation runs only when a number was typed since the last operator or
            ' nothing is pending, so two operators in a row just replace the pending one. Example:
            ' 2 + 3 * 4 = shows 5 at the *, then 20, not 14.
            If Not mNewNumber Or mOperator = "" Then Calculate()
            mOperator = IIf(mKey = "=", "", mKey)
            mNewNumber = True
        End If
    End Sub

    Private Sub Calculate()
        ' Val always reads "." as the decimal point, matching the InvariantCulture text written
        ' below, so the display round-trips under any culture.
        Dim mNumber As Double = Val(TxtDisplay.Text)
        Select Case mOperator
            Case "+" : mValue = mValue + mNumber
            Case "-" : mValue = mValue - mNumber
            Case "*" : mValue = mValue * mNumber
            ' Dividing a Double by zero gives Infinity or NaN rather than an exception.
            Case "/" : mValue = mValue / mNumber
            Case Else : mValue = mNumber
        End Select
        TxtDisplay.Text = mValue.ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub
End Class
