Imports System.IO

''' <summary>
''' About box: the program's version (mySID, from the database type), the serial number read
''' from the licence file (mySN) and the company name.
''' </summary>
Public Class Frm_about

    ''' <summary>
    ''' CreateLanguageFileNoGrid gets Nothing where other screens pass their tab control;
    ''' SetLanguage then applies this form's texts before the three labels receive their values.
    ''' </summary>
    Private Sub Frm_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, Nothing)
        SetLanguage()
        LabelVersion.Text = mySID
        LabelSN.Text = mySN
        LabelCompany.Text = myCompanyName
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder line by line and acts only on
    ''' LAB, BTN and FRM entries; if the file is missing, the designer texts stay in place.
    ''' </summary>
    Private Sub SetLanguage()
        Dim sFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(sFile) Then Exit Sub
        Using objReader As StreamReader = File.OpenText(sFile)
            Dim sInput As String = objReader.ReadLine
            Dim sPart() As String, sLang As String
            Do While Not sInput Is Nothing
                sPart = Split(sInput, ",")
                sLang = Trim(sPart(0))
                ' Each line is split on commas, and field 0 picks the handler; this form passes
                ' Nothing for both the tab control and the tool tip.
                If sLang = "LAB" Or sLang = "BTN" Then Call ShowLangText(Me, Nothing, Nothing, sPart)
                If sLang = "FRM" Then Call ShowLangForm(Me, sPart)
                sInput = objReader.ReadLine
                ' At end of file ReadLine gives Nothing, which Trim turns into an empty string, so
                ' this test ends the loop at the end of the file as well as at a blank line.
                If Trim(sInput).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub Frm_about_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' Ctrl+L opens the language editor with this form's name in myFormParameterStrA, except
        ' when myVersion is SS.
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim Frm As New Frm_language
                Frm.Location = New Point(129, 101)
                Frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
