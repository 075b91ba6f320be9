' Opens the program's child windows from the main form, either from menu clicks or from a timer
' that acts on a pending request. Both paths pass the same gates in order: the first character of
' DataStatus.Text must not be "N", OpenPermission for the form name must return "Y", and CheckForm
' for that name must return False before a new instance is created. The timer path reads shared
' state set elsewhere: myFormDataShow names the request, and myFormParameterStrA and
' myFormParameterStrB carry values copied into the new form's fields before it is shown. Backup is
' the one path that can start an external executable, chosen when myDatabasetype is 2.
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports Microsoft.VisualBasic.PowerPacks
Imports DevComponents.DotNetBar
Imports System.Diagnostics
Imports Stimulsoft.Report

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one queued open request per tick, with myFormDataShow picking the target and the
    ''' shared parameter strings filling its fields. The request is not cleared here, so it is acted
    ''' on again only if TimerShow is enabled again.
    ''' </summary>
    Private Sub TimerShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShow.Tick
        ' Disabled first so the request is handled once. If left enabled, each interval would
        ' rerun the same request while myFormDataShow still holds it.
        TimerShow.Enabled = False

        ' Mid(...,1,1) yields the first character, so a status such as "N..." blocks every request
        ' and shows mConnectMsg. An empty status gives "" and is let through.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Each request is a separate If rather than ElseIf, but because myFormDataShow holds one
        ' value, at most one block matches per tick.
        If myFormDataShow = "Frm_track" Then
            ' Permission is looked up by form name. An answer other than "Y", or CheckForm
            ' reporting the window as open, ends the request without any message.
            If OpenPermission("Frm_track") = "Y" Then
                If Not CheckForm("Frm_track") Then
                    Dim FrmTemp As New Frm_track
                    ' Set before Show, so the child's Load handler, which Show raises, already
                    ' sees the reference number.
                    FrmTemp.TxtRefdoc.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If

        If myFormDataShow = "Frm_arcode" Then
            If OpenPermission("Frm_arcode") = "Y" Then
                If Not CheckForm("Frm_arcode") Then
                    Dim FrmTemp As New Frm_arcode
                    FrmTemp.TxtArcode.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        ' Task, note, call center, appointment and message requests all put the single parameter
        ' into TxtDocno. Track and customer code requests use TxtRefdoc and TxtArcode instead.
        If myFormDataShow = "Frm_task" Then
            If OpenPermission("Frm_task") = "Y" Then
                If Not CheckForm("Frm_task") Then
                    Dim FrmTemp As New Frm_task
                    FrmTemp.TxtDocno.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        ' Link variant of the task request that uses the "Frm_task" permission and window check.
        ' It is refused while a Frm_task window counts as open, and it prefills the customer
        ' fields from a packed string.
        If myFormDataShow = "Frm_tasklink" Then
            If OpenPermission("Frm_task") = "Y" Then
                If Not CheckForm("Frm_task") Then
                    Dim FrmTemp As New Frm_task
                    ' A fixed position is given before the modal show. No MdiParent is set because
                    ' ShowDialog cannot display an MDI child form.
                    FrmTemp.Location = New System.Drawing.Point(129, 101)
                    ' myFormParameterStrA must hold at least 17 ";"-separated fields in this
                    ' order: reference type, sector code, sector description, customer code,
                    ' title, name, two address lines, province, postcode, phone, mobile, fax,
                    ' mail, web, contact title, contact name. For "A;B;C", aaa has three items and
                    ' aaa(3) throws IndexOutOfRangeException. Fields beyond index 16 are ignored,
                    ' and a value containing ";" shifts every later field.
                    Dim aaa() As String = Split(myFormParameterStrA, ";")
                    ' The reference document comes from the second parameter, not from the packed
                    ' string.
                    FrmTemp.TxtRefdoc.Text = (myFormParameterStrB)
                    FrmTemp.ComboRefdoctype.Text = aaa(0)
                    FrmTemp.TxtArsectorcode.Text = aaa(1)
                    FrmTemp.TxtArsectordes.Text = aaa(2)
                    FrmTemp.TxtArcode.Text = aaa(3)
                    FrmTemp.TxtArtitle.Text = aaa(4)
                    FrmTemp.TxtArname.Text = aaa(5)
                    FrmTemp.TxtAraddr1.Text = aaa(6)
                    FrmTemp.TxtAraddr2.Text = aaa(7)
                    FrmTemp.ComboArprovince.Text = aaa(8)
                    FrmTemp.TxtArpostcode.Text = aaa(9)
                    FrmTemp.TxtArtel.Text = aaa(10)
                    FrmTemp.TxtArmobile.Text = aaa(11)
                    FrmTemp.TxtArfax.Text = aaa(12)
                    FrmTemp.TxtArmail.Text = aaa(13)
                    FrmTemp.TxtArweb.Text = aaa(14)
                    FrmTemp.TxtArcontacttitle.Text = aaa(15)
                    FrmTemp.TxtArcontactname.Text = aaa(16)
                    ' ShowDialog blocks this handler until the task form closes, so the rest of
                    ' the tick waits for it.
                    FrmTemp.ShowDialog()
                End If
            End If
        End If
        If myFormDataShow = "Frm_note" Then
            If OpenPermission("Frm_note") = "Y" Then
                If Not CheckForm("Frm_note") Then
                    Dim FrmTemp As New Frm_note
                    FrmTemp.TxtDocno.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        If myFormDataShow = "Frm_callcenter" Then
            If OpenPermission("Frm_callcenter") = "Y" Then
                If Not CheckForm("Frm_callcenter") Then
                    Dim FrmTemp As New Frm_callcenter
                    FrmTemp.TxtDocno.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        ' This phone variant opens the same Frm_callcenter with the same document number and
        ' permission key. Only the request name differs.
        If myFormDataShow = "Frm_callcenterphone" Then
            If OpenPermission("Frm_callcenter") = "Y" Then
                If Not CheckForm("Frm_callcenter") Then
                    Dim FrmTemp As New Frm_callcenter
                    FrmTemp.TxtDocno.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        If myFormDataShow = "Frm_arappoint" Then
            If OpenPermission("Frm_arappoint") = "Y" Then
                If Not CheckForm("Frm_arappoint") Then
                    Dim FrmTemp As New Frm_arappoint
                    FrmTemp.TxtDocno.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        ' A calendar slot: Frm_arappoint's Load reads the number, time and day it hands on.
        If myFormDataShow = "Frm_arappointlink" Then
            ' Shares the Frm_arappoint permission and window check, and sets no textbox itself.
            If OpenPermission("Frm_arappoint") = "Y" Then
                If Not CheckForm("Frm_arappoint") Then
                    Dim FrmTemp As New Frm_arappoint
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        If myFormDataShow = "Frm_message" Then
            If OpenPermission("Frm_message") = "Y" Then
                If Not CheckForm("Frm_message") Then
                    Dim FrmTemp As New Frm_message
                    FrmTemp.TxtDocno.Text = myFormParameterStrA
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        ' Fast data and quotation requests pass no parameter, so the parameter strings are left
        ' unread on these paths.
        If myFormDataShow = "Frm_fastdata" Then
            If OpenPermission("Frm_fastdata") = "Y" Then
                If Not CheckForm("Frm_fastdata") Then
                    Dim FrmTemp As New Frm_fastdata
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        If myFormDataShow = "Frm_quotation" Then
            If OpenPermission("Frm_quotation") = "Y" Then
                If Not CheckForm("Frm_quotation") Then
                    Dim FrmTemp As New Frm_quotation
                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()
                End If
            End If
        End If
        ' The quotation link request takes the same path as "Frm_quotation" here, with the same
        ' permission key and window check and no prefilled fields.
        If myFormDataShow = "Frm_quotationlink" Then
            If OpenPermission("Frm_quotation") = "Y" Then
                If Not CheckForm("Frm_quotation") Then
                    Dim FrmTemp As New Frm_quotation

                    FrmTemp.MdiParent = Me
                    FrmTemp.Show()

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the stcode form through the standard gates: connection status first, then permission,
    ''' then the single-window check. Every menu handler below repeats this shape with its own form
    ''' name.
    ''' </summary>
    Private Sub mnuStcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStcode.Click
        ' Connection is tested before permission, so while the status starts with "N" no
        ' permission lookup is made and the message is the only feedback.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_stcode") = "Y" Then
            If Not CheckForm("Frm_stcode") Then
                ' A fresh instance is created each time. Setting MdiParent before Show places it
                ' inside this form's client area rather than as a separate top-level window.
                Dim FrmTemp As New Frm_stcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The language dialog skips the connection and permission gates, so it opens even while
    ''' disconnected. It is modal and not hosted as an MDI child.
    ''' </summary>
    Private Sub ControlBtnLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnLang.Click
        Dim FrmTemp As New Frm_setlanguage
        FrmTemp.Location = New System.Drawing.Point(129, 101)
        FrmTemp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Backup is gated like the other menu items but chooses its target by myDatabasetype.
    ''' </summary>
    Private Sub ToolsBtnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnBackup.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_backup") = "Y" Then
            If Not CheckForm("Frm_backup") Then
                ' For any database type other than 2, the built-in Frm_backup window opens as an
                ' MDI child.
                If myDatabasetype <> 2 Then

                    If Not CheckForm("Frm_backup") Then
                        Dim FrmTemp As New Frm_backup
                        FrmTemp.MdiParent = Me
                        FrmTemp.Show()
                    End If
                Else
                    Try
                        ' Otherwise an external program is started from the Backup folder under
                        ' the application's startup directory. The returned Process is not waited
                        ' on, so the handler returns while the program runs, and each accepted
                        ' click starts another copy.
                        Dim backupstring As String = Application.StartupPath & "\Backup\MySqlBackup.exe"
                        Dim MySqlbackupprocess As System.Diagnostics.Process = System.Diagnostics.Process.Start(backupstring)
                    Catch ex As Exception
                        ' If the executable is missing or cannot start, Process.Start throws. The
                        ' error text is appended to mErrorMsg and shown instead of propagating out
                        ' of the click handler.
                        MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub mnuMediacode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMediacode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_mediacode") = "Y" Then
            If Not CheckForm("Frm_mediacode") Then
                Dim FrmTemp As New Frm_mediacode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same literal is passed to OpenPermission and CheckForm and matches the class created
    ''' below. A new menu entry copied from this handler needs all three changed together.
    ''' </summary>
    Private Sub mnuTaskcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTaskcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_taskcode") = "Y" Then
            If Not CheckForm("Frm_taskcode") Then
                Dim FrmTemp As New Frm_taskcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuContactcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContactcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_contactcode") = "Y" Then
            If Not CheckForm("Frm_contactcode") Then
                Dim FrmTemp As New Frm_contactcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuAppointcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAppointcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_appointcode") = "Y" Then
            If Not CheckForm("Frm_appointcode") Then
                Dim FrmTemp As New Frm_appointcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuProblemcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProblemcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_problemcode") = "Y" Then
            If Not CheckForm("Frm_problemcode") Then
                Dim FrmTemp As New Frm_problemcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Department and sale-team setup follow the identical pattern, differing only in the literal
    ''' and the form class.
    ''' </summary>
    Private Sub mnuDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDepartment.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_department") = "Y" Then
            If Not CheckForm("Frm_department") Then
                Dim FrmTemp As New Frm_department
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuSaleteam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaleteam.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_saleteam") = "Y" Then
            If Not CheckForm("Frm_saleteam") Then
                Dim FrmTemp As New Frm_saleteam
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuPersoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPersoncode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_personcode") = "Y" Then
            If Not CheckForm("Frm_personcode") Then
                Dim FrmTemp As New Frm_personcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuPersontarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPersontarget.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_persontarget") = "Y" Then
            If Not CheckForm("Frm_persontarget") Then
                Dim FrmTemp As New Frm_persontarget
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This track code setup form is separate from the "Frm_track" timer request, which opens a
    ''' different class and fills in a reference number.
    ''' </summary>
    Private Sub mnuTrackcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrackcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_trackcode") = "Y" Then
            If Not CheckForm("Frm_trackcode") Then
                Dim FrmTemp As New Frm_trackcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuArgroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArgroup.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_argroup") = "Y" Then
            If Not CheckForm("Frm_argroup") Then
                Dim FrmTemp As New Frm_argroup
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuArlevelcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArlevelcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_arlevelcode") = "Y" Then
            If Not CheckForm("Frm_arlevelcode") Then
                Dim FrmTemp As New Frm_arlevelcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' No setup form opened from the menu gets a prefilled field here, unlike the timer requests,
    ''' which copy parameters in before Show.
    ''' </summary>
    Private Sub mnuArsectorcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArsectorcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_arsectorcode") = "Y" Then
            If Not CheckForm("Frm_arsectorcode") Then
                Dim FrmTemp As New Frm_arsectorcode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuBusinesscode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBusinesscode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_businesscode") = "Y" Then
            If Not CheckForm("Frm_businesscode") Then
                Dim FrmTemp As New Frm_businesscode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuLikecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLikecode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_likecode") = "Y" Then
            If Not CheckForm("Frm_likecode") Then
                Dim FrmTemp As New Frm_likecode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuUnlikecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnlikecode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_unlikecode") = "Y" Then
            If Not CheckForm("Frm_unlikecode") Then
                Dim FrmTemp As New Frm_unlikecode
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuHobby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHobby.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_hobby") = "Y" Then
            If Not CheckForm("Frm_hobby") Then
                Dim FrmTemp As New Frm_hobby
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuProvince_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProvince.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_province") = "Y" Then
            If Not CheckForm("Frm_province") Then
                Dim FrmTemp As New Frm_province
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuOrigin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrigin.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_origin") = "Y" Then
            If Not CheckForm("Frm_origin") Then
                Dim FrmTemp As New Frm_origin
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuNationality_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNationality.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_nationality") = "Y" Then
            If Not CheckForm("Frm_nationality") Then
                Dim FrmTemp As New Frm_nationality
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    Private Sub mnuRelegation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelegation.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_relegation") = "Y" Then
            If Not CheckForm("Frm_relegation") Then
                Dim FrmTemp As New Frm_relegation
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like every other setup handler, a refused permission or an already open window ends the
    ''' click without any message.
    ''' </summary>
    Private Sub mnuOccupation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOccupation.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show((mConnectMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_occupation") = "Y" Then
            If Not CheckForm("Frm_occupation") Then
                Dim FrmTemp As New Frm_occupation
                FrmTemp.MdiParent = Me
                FrmTemp.Show()
            End If
        End If
    End Sub

End Class
