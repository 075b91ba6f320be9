' Customer appointment form handlers that pass data to other forms through shared module-level
' values rather than constructor arguments. The Task button packs the customer fields into
' myFormParameterStrA, checks whether Arappointhead already holds a row for the current Docno,
' records the outcome in myFormParameterStrB, names "Frm_tasklink" in myFormDataShow and then
' enables Frm_main.TimerShow. The contact search puts the customer code in myFormParameterStrA,
' opens a modal dialog and reads the chosen contact back from both shared strings. Changing the
' customer code clears any picked contact, and the mail button opens a mailto link.
Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    'Task
    Private Sub BtnTask_Click(sender As Object, e As EventArgs) Handles BtnTask.Click
        ' Trim means a name of only spaces counts as empty, and the handler stops before any
        ' shared value or connection is touched.
        If Trim(TxtArname.Text).Length = 0 Then
            MessageBox.Show(mNotnameMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Fixed field order: a leading "2", then 16 fields from sector code to contact name,
        ' joined by semicolons.
        myFormParameterStrA = "2;" + TxtArsectorcode.Text + ";" + TxtArsectordes.Text + ";" + TxtArcode.Text + ";" + TxtArtitle.Text +
        ";" + TxtArname.Text + ";" + TxtAraddr1.Text + ";" + TxtAraddr2.Text + ";" + ComboArprovince.Text +
        ";" + TxtArpostcode.Text + ";" + TxtArtel.Text + ";" + TxtArmobile.Text + ";" + TxtArfax.Text +
        ";" + TxtArmail.Text + ";" + TxtArweb.Text + ";" + TxtArcontacttitle.Text + ";" + TxtArcontactname.Text

        myFormDataShow = "Frm_tasklink"

        ' myDatabasetype picks the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim SearchStr As String
        SearchStr = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position, so the "@Docno" parameter name only
            ' matters for the other two providers.
            If myDatabasetype = 0 Then
                SearchStr = "Select * From Arappointhead  Where Docno=? "
            Else
                SearchStr = "Select * From Arappointhead  Where Docno=@Docno "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SearchStr
                .Connection = myConn
                .Parameters.Clear()
                Dim DocnoParam As Object = .CreateParameter()
                DocnoParam.ParameterName = "@Docno"
                DocnoParam.Value = TxtDocno.Text
                .Parameters.Add(DocnoParam)
                mySqldr = .ExecuteReader
            End With
            ' On a Docno with no row, Read simply returns False, and HasRows below decides the
            ' case.
            mySqldr.Read()

            ' An empty StrB means no appointment exists for this Docno. Otherwise StrB
            ' holds that Docno.
            If mySqldr.HasRows = False Then
                myFormParameterStrB = ""
            Else
                myFormParameterStrB = TxtDocno.Text
            End If

            mySqldr.Close()
            myConn.Close()

            ' All three shared values are set before the timer is enabled, and an exception skips
            ' this step.
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub BtnSeekArcontact_Click(sender As Object, e As EventArgs) Handles BtnSeekArcontact.Click

        myFormParameterStrA = TxtArcode.Text

        If Trim(myFormParameterStrA).Length > 0 Then
            Dim SB_Frm As New Frm_seekarcontact
            SB_Frm.Location = New Point(129, 101)
            SB_Frm.ShowDialog(Me)
            SB_Frm.Dispose()

            ' The dialog answers through the same shared strings, StrA as title and StrB as name;
            ' an empty StrB leaves the current contact fields unchanged.
            If Trim(myFormParameterStrB).Length > 0 Then
                TxtArcontacttitle.Text = myFormParameterStrA
                TxtArcontactname.Text = myFormParameterStrB
            End If

            TxtArcontactname.Focus()

        End If
    End Sub

    Private Sub TxtArcode_TextChanged(sender As Object, e As EventArgs) Handles TxtArcode.TextChanged
        ' A contact picked for one customer code is not kept once the code changes.
        TxtArcontacttitle.Text = ""
        TxtArcontactname.Text = ""
    End Sub

    Private Sub BtnSendmail_Click(sender As Object, e As EventArgs) Handles BtnSendmail.Click
        If Trim(TxtArmail.Text).Length = 0 Then Exit Sub

        Try
            ' The mailto URI goes to the system's default mail handler, and any failure to start
            ' it is silently ignored.
            System.Diagnostics.Process.Start("mailto:" + TxtArmail.Text)
        Catch ex As Exception

        End Try
    End Sub

End Class
