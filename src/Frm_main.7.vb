' Opens the CRM zone's tool, report, option, quick-access and unregister screens from this main
' window's buttons and menu items. Every handler runs the same sequence. It reads the first
' character of the DataStatus label and stops with the shared mConnectMsg warning when that
' character is N. It then asks OpenPermission whether the given key returns Y, and asks CheckForm
' about the screen name; only a False answer leads to creating the form. Every screen except login
' becomes an MDI child of this window and is shown without blocking, so several can be open
' together. The login handler shows its form modally and then reads the shared myFormParameterStrA
' value to either close this window or update the user label.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports Stimulsoft.Report
Imports System.Management


Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------
    '---- Tools of CRM Zone
    '----------------------------------------------------------------------------
    Private Sub ToolsBtnShowcallcenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnShowcallcenter.Click
        ' The connection state is carried as text in the DataStatus status label, and only its
        ' first character is tested. With an empty label Mid returns an empty string, which is not
        ' N, so the handler goes on to the permission check.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            ' mConnectMsg is the warning text for every handler in this class, so changing it
            ' changes the message shown for every screen.
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Only an exact Y from OpenPermission lets the handler continue. Any other result,
            ' including an empty string, ends the click with no message from this method.
            If OpenPermission("Frm_showcallcenter") = "Y" Then
                ' CheckForm gets the same literal name as the class created below. A True result
                ' skips creation, so a new instance is made only when CheckForm returns False.
                If Not CheckForm("Frm_showcallcenter") Then
                    Dim aForm As New Frm_showcallcenter
                    ' Setting MdiParent before Show makes the new screen open inside this window's
                    ' client area rather than as a separate top-level window.
                    aForm.MdiParent = Me
                    ' Show returns at once, so the handler finishes while the screen stays open;
                    ' the form remains open after the local aForm goes out of scope.
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Frm_arcode is used as permission key, CheckForm name and class alike, so renaming the class
    ''' means updating both string literals here as well.
    ''' </summary>
    Private Sub ToolsBtnArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnArcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_arcode") = "Y" Then
                If Not CheckForm("Frm_arcode") Then
                    Dim aForm As New Frm_arcode
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button is named Cellcenter, but it opens Frm_callcenter under that same key. The call
    ''' center report menu further down checks this key too.
    ''' </summary>
    Private Sub ToolsBtnCellcenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCellcenter.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_callcenter") = "Y" Then
                If Not CheckForm("Frm_callcenter") Then
                    Dim aForm As New Frm_callcenter
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This button opens the calendar screen; the key Frm_calendar, not an appointment name,
    ''' decides whether the user may open it.
    ''' </summary>
    Private Sub ToolsBtnArappoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnArappoint.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_calendar") = "Y" Then
                If Not CheckForm("Frm_calendar") Then
                    Dim aForm As New Frm_calendar
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gate, permission and create sequence for the quotation screen; both strings must match
    ''' the name Frm_quotation used for its permission rows.
    ''' </summary>
    Private Sub ToolsBtnQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnQuotation.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_quotation") = "Y" Then
                If Not CheckForm("Frm_quotation") Then
                    Dim aForm As New Frm_quotation
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnTask.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' A user lacking the Frm_task permission gets no notice from this handler; any message
            ' on refusal would have to come from OpenPermission itself.
            If OpenPermission("Frm_task") = "Y" Then
                If Not CheckForm("Frm_task") Then
                    Dim aForm As New Frm_task
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnServicecard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnServicecard.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_servicecard") = "Y" Then
                ' The string given to CheckForm is a literal, not taken from the class, so it has
                ' to be kept in step with the Frm_servicecard type by hand.
                If Not CheckForm("Frm_servicecard") Then
                    Dim aForm As New Frm_servicecard
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnMakplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnMakplan.Click
        ' The status label is read again on every click, so a change in DataStatus takes effect on
        ' the next click without reopening this window.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_makplan") = "Y" Then
                If Not CheckForm("Frm_makplan") Then
                    Dim aForm As New Frm_makplan
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnMessage.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The message screen is gated by its own key, Frm_message, independent of any other
            ' tool's permission.
            If OpenPermission("Frm_message") = "Y" Then
                If Not CheckForm("Frm_message") Then
                    Dim aForm As New Frm_message
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnDirectmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDirectmail.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Direct mail follows the same pattern; none of these handlers pass data to the screen
            ' they create, so each screen loads its own state.
            If OpenPermission("Frm_directmail") = "Y" Then
                If Not CheckForm("Frm_directmail") Then
                    Dim aForm As New Frm_directmail
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    '---- Report of CRM Zone
    '----------------------------------------------------------------------------

    Private Sub mnuReparcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReparcode.Click
        ' Report screens use the same three checks as the tools above. Most pass their own class
        ' name as the permission key; the two exceptions are the call center and tracking reports
        ' below.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_reparcode") = "Y" Then
                If Not CheckForm("Frm_reparcode") Then
                    Dim aForm As New Frm_reparcode
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuReparcodeanalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReparcodeanalysis.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Key, CheckForm name and class are all Frm_reparcodeanalysis, so this report can be
            ' granted separately from the Frm_reparcode listing.
            If OpenPermission("Frm_reparcodeanalysis") = "Y" Then
                If Not CheckForm("Frm_reparcodeanalysis") Then
                    Dim aForm As New Frm_reparcodeanalysis
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepcallcenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepcallcenter.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The permission key here is Frm_callcenter, not the report class created below. This
            ' report therefore opens only under the call center screen's permission.
            If OpenPermission("Frm_callcenter") = "Y" Then
                ' Unlike the permission call above, CheckForm uses the report's own class name, so
                ' the access check and the open-instance check look at two different names.
                If Not CheckForm("Frm_repcallcenter") Then
                    Dim aForm As New Frm_repcallcenter
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepcallcenterdetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepcallcenterdetail.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The detail report has its own key, so access to it is decided apart from the summary
            ' call center report above.
            If OpenPermission("Frm_repcallcenterdetail") = "Y" Then
                If Not CheckForm("Frm_repcallcenterdetail") Then
                    Dim aForm As New Frm_repcallcenterdetail
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler name says callcenteranalysis, but the key and class are the shorter
    ''' Frm_repcallanalysis; use that name when tracing permissions.
    ''' </summary>
    Private Sub mnuRepcallcenteranalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepcallcenteranalysis.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_repcallanalysis") = "Y" Then
                If Not CheckForm("Frm_repcallanalysis") Then
                    Dim aForm As New Frm_repcallanalysis
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuReptrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReptrack.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The key is Frm_track, while the class created is
            ' Frm_reptrack. Permission rows for this report must be kept under Frm_track.
            If OpenPermission("Frm_track") = "Y" Then
                ' The duplicate check still uses the report class name, matching the type
                ' constructed on the next lines.
                If Not CheckForm("Frm_reptrack") Then
                    Dim aForm As New Frm_reptrack
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepappoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepappoint.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Appointment reports each carry their own key: Frm_repappoint here, then the detail
            ' and analysis variants below.
            If OpenPermission("Frm_repappoint") = "Y" Then
                If Not CheckForm("Frm_repappoint") Then
                    Dim aForm As New Frm_repappoint
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepappointdetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepappointdetail.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Same sequence for the appointment detail report; all three strings name
            ' Frm_repappointdetail.
            If OpenPermission("Frm_repappointdetail") = "Y" Then
                If Not CheckForm("Frm_repappointdetail") Then
                    Dim aForm As New Frm_repappointdetail
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepappointanalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepappointanalysis.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The analysis variant of the appointment reports, keyed and checked under
            ' Frm_repappointanalysis.
            If OpenPermission("Frm_repappointanalysis") = "Y" Then
                If Not CheckForm("Frm_repappointanalysis") Then
                    Dim aForm As New Frm_repappointanalysis
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepquotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepquotation.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The quotation summary report uses Frm_repquotation for key, check and class.
            If OpenPermission("Frm_repquotation") = "Y" Then
                If Not CheckForm("Frm_repquotation") Then
                    Dim aForm As New Frm_repquotation
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepquotationdetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepquotationdetail.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The quotation detail report is gated separately under Frm_repquotationdetail.
            If OpenPermission("Frm_repquotationdetail") = "Y" Then
                If Not CheckForm("Frm_repquotationdetail") Then
                    Dim aForm As New Frm_repquotationdetail
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The quotation analysis menu item opens the sales analysis report, Frm_repsaleanalysis, and
    ''' checks permission under that same name rather than any quotation key.
    ''' </summary>
    Private Sub mnuRepquotationanalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepquotationanalysis.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_repsaleanalysis") = "Y" Then
                If Not CheckForm("Frm_repsaleanalysis") Then
                    Dim aForm As New Frm_repsaleanalysis
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuReptask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReptask.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Task reports follow the same pattern as the appointment and quotation ones: summary,
            ' then detail, then analysis, each with its own key.
            If OpenPermission("Frm_reptask") = "Y" Then
                If Not CheckForm("Frm_reptask") Then
                    Dim aForm As New Frm_reptask
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuReptaskdetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReptaskdetail.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Keyed and checked under Frm_reptaskdetail.
            If OpenPermission("Frm_reptaskdetail") = "Y" Then
                If Not CheckForm("Frm_reptaskdetail") Then
                    Dim aForm As New Frm_reptaskdetail
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuReptaskanalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReptaskanalysis.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Keyed and checked under Frm_reptaskanalysis.
            If OpenPermission("Frm_reptaskanalysis") = "Y" Then
                If Not CheckForm("Frm_reptaskanalysis") Then
                    Dim aForm As New Frm_reptaskanalysis
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    '---- Option of CRM Zone
    '----------------------------------------------------------------------------

    Private Sub ToolsBtnCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCompany.Click
        ' Option screens begin here and use the same checks, so company settings need a Y under
        ' Frm_company.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_company") = "Y" Then
                If Not CheckForm("Frm_company") Then
                    Dim aForm As New Frm_company
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnDocno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDocno.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The document number screen is keyed under Frm_docno.
            If OpenPermission("Frm_docno") = "Y" Then
                If Not CheckForm("Frm_docno") Then
                    Dim aForm As New Frm_docno
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnUserlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnUserlogin.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Even reopening the login screen requires a Y from OpenPermission for Frm_login, and
            ' the connection gate above also applies.
            If OpenPermission("Frm_login") = "Y" Then
                If Not CheckForm("Frm_login") Then
                    ' No MdiParent is set for this form; it is shown as a modal dialog owned by
                    ' this window instead of as an MDI child.
                    Dim aForm As New Frm_login
                    ' A fixed position of 129, 101 is assigned; Windows Forms honours an assigned
                    ' Location only when the form's StartPosition is Manual.
                    aForm.Location = New Point(129, 101)
                    ' ShowDialog blocks this handler until the login form closes, so the checks
                    ' below read myFormParameterStrA only after that form is done.
                    aForm.ShowDialog(Me)

                    '--- Checking Form Program Parameter Send from login form
                    If myFormParameterStrA.Length = 0 Then
                        ' Exit Sub follows Me.Close so that the UserStatus label is not touched on
                        ' the closing path.
                        Me.Close()
                        Exit Sub
                    Else
                        ' For example, a value of ABC gives the label text [ User Name : ABC ];
                        ' the value is inserted as-is, with no trimming.
                        Me.UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnPermit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnPermit.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The permission editor is itself gated by OpenPermission, under the key
            ' Frm_permission.
            If OpenPermission("Frm_permission") = "Y" Then
                If Not CheckForm("Frm_permission") Then
                    Dim aForm As New Frm_permission
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnProgramlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnProgramlog.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The program log screen is keyed under Frm_programlog.
            If OpenPermission("Frm_programlog") = "Y" Then
                If Not CheckForm("Frm_programlog") Then
                    Dim aForm As New Frm_programlog
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    '---- Quick access program on program bar
    '----------------------------------------------------------------------------
    Private Sub BtnQ4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ4.Click
        ' Quick-access buttons BtnQ4 to BtnQ6 use the same sequence, keyed by the screen they
        ' open; BtnQ4 opens Frm_fastdata.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If OpenPermission("Frm_fastdata") = "Y" Then
                If Not CheckForm("Frm_fastdata") Then
                    Dim aForm As New Frm_fastdata
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub BtnQ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ5.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' BtnQ5 opens the phone list screen under the key Frm_showphonelist.
            If OpenPermission("Frm_showphonelist") = "Y" Then
                If Not CheckForm("Frm_showphonelist") Then
                    Dim aForm As New Frm_showphonelist
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    Private Sub BtnQ6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ6.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' BtnQ6 opens Frm_showanalysis; its permission is independent of the analysis reports
            ' above.
            If OpenPermission("Frm_showanalysis") = "Y" Then
                If Not CheckForm("Frm_showanalysis") Then
                    Dim aForm As New Frm_showanalysis
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    '---- bar program un-register
    '----------------------------------------------------------------------------
    Private Sub ButtonItemUnregis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemUnregis.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' The unregister screen is opened like any other MDI child, under the key
            ' Frm_unregister.
            If OpenPermission("Frm_unregister") = "Y" Then
                If Not CheckForm("Frm_unregister") Then
                    Dim aForm As New Frm_unregister
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The _1 suffix in the handler name has no effect on wiring; the Handles clause alone binds
    ''' this method to ToolsBtnCallcenterinfomation.Click.
    ''' </summary>
    Private Sub ToolsBtnCallcenterinfomation_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCallcenterinfomation.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Key and class use the spelling Frm_callcenterinformation, which differs from the
            ' button's name, so permission rows must use this spelling.
            If OpenPermission("Frm_callcenterinformation") = "Y" Then
                If Not CheckForm("Frm_callcenterinformation") Then
                    Dim aForm As New Frm_callcenterinformation
                    aForm.MdiParent = Me
                    aForm.Show()
                End If
            End If
        End If
    End Sub
End Class
