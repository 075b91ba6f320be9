''' <summary>
''' Lets the user choose the program language from three codes, TH, EN and OT. On load the radio
''' button and picture matching myModule.myLanguage are shown. Each radio click shows only its own
''' picture. OK stores the checked code in myModule.myLanguage, calls CreateProgramOption, closes
''' the form and enables the main form's TimerClose. Cancel closes without changing anything.
''' </summary>
Public Class Frm_setlanguage
    Private Sub Frm_setlanguage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A code other than these three leaves every radio unchecked and the pictures as the
        ' designer set them.
        If myModule.myLanguage = "TH" Then
            RadioButtonTH.Checked = True
            PictureBoxTH.Visible = True
            PictureBoxEN.Visible = False
            PictureBoxOT.Visible = False
        End If
        If myModule.myLanguage = "EN" Then
            RadioButtonEN.Checked = True
            PictureBoxTH.Visible = False
            PictureBoxEN.Visible = True
            PictureBoxOT.Visible = False
        End If
        If myModule.myLanguage = "OT" Then
            RadioButtonOT.Checked = True
            PictureBoxTH.Visible = False
            PictureBoxEN.Visible = False
            PictureBoxOT.Visible = True
        End If
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub RadioButtonTH_Click(sender As Object, e As EventArgs) Handles RadioButtonTH.Click
        RadioButtonTH.Checked = True
        PictureBoxTH.Visible = True
        PictureBoxEN.Visible = False
        PictureBoxOT.Visible = False
    End Sub

    Private Sub RadioButtonEN_Click(sender As Object, e As EventArgs) Handles RadioButtonEN.Click
        RadioButtonEN.Checked = True
        PictureBoxTH.Visible = False
        PictureBoxEN.Visible = True
        PictureBoxOT.Visible = False
    End Sub

    Private Sub RadioButtonOT_Click(sender As Object, e As EventArgs) Handles RadioButtonOT.Click
        RadioButtonOT.Checked = True
        PictureBoxTH.Visible = False
        PictureBoxEN.Visible = False
        PictureBoxOT.Visible = True
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click

        ' If no radio is checked, myLanguage keeps its old value.
        If RadioButtonTH.Checked = True Then myModule.myLanguage = "TH"
        If RadioButtonEN.Checked = True Then myModule.myLanguage = "EN"
        If RadioButtonOT.Checked = True Then myModule.myLanguage = "OT"

        ' Runs only after the assignment above, so it sees the newly chosen code.
        myModule.CreateProgramOption()

        Me.Close()
        My.Forms.Frm_main.TimerClose.Enabled = True

    End Sub
End Class
