' Each button hands work to another screen through shared fields: a semicolon-joined parameter
' string, a target form name in myFormDataShow and, for tasks, a second string. It then enables
' Frm_main.TimerShow at a 100 ms interval, so the main form's timer opens the named form. The task
' button also queries the database to decide whether the current document number is passed along.
' The other buttons only copy field values.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    Private Sub BtnTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTask.Click
        Dim m As String
        Dim myOleDbDataReader As OleDbDataReader
        Dim mySqlDataReader As SqlDataReader
        Dim myMySQLDataReader As MySqlDataReader
        If Trim(TxtArname.Text).Length = 0 Then
            MessageBox.Show(mNotnameMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL objects. Any other value leaves
        ' myConn and myCmd as they already were.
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
        m = ""
        Try
            With myConn
                ' The connection is closed before its connection string is set, because the string
                ' cannot be changed while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' There are 17 values: a leading "1", then 16 form fields in fixed order. Values are
            ' joined without escaping, so the receiving form can rely only on their positions.
            myFormParameterStrA = "1" & ";" & TxtArsectorcode.Text & ";" & TxtArsectordes.Text _
                & ";" & TxtArcode.Text & ";" & TxtArtitle.Text & ";" & TxtArname.Text & ";" & TxtAraddr1.Text _
                & ";" & TxtAraddr2.Text & ";" & ComboArprovince.Text & ";" & TxtArpostcode.Text _
                & ";" & TxtArtel.Text & ";" & TxtArmobile.Text & ";" & TxtArfax.Text & ";" & TxtArmail.Text _
                & ";" & TxtArweb.Text & ";" & TxtArcontacttitle.Text & ";" & TxtArcontactname.Text
            myFormDataShow = "Frm_tasklink"

            ' OleDb binds by position through "?", while SqlClient and MySQL match the name
            ' "@Docno". Adding the value under "@Docno" therefore works for all three.
            m = "Select * From Callcenterhead  Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = m
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows reflects whether the query returned any row, whether or not Read succeeded.
            ' So myFormParameterStrB holds the document number only when a Callcenterhead record
            ' with that number exists, and is otherwise empty.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                myFormParameterStrB = ""
            Else
                myFormParameterStrB = TxtDocno.Text
            End If
            mySqldr.Close()

            myConn.Close()

            ' The target form is not opened here. Enabling the main form's timer lets it read
            ' myFormDataShow on its next tick.
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Changing the customer code clears the contact fields, so the previous customer's contact is
    ''' not carried over.
    ''' </summary>
    Private Sub TxtArcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtArcode.TextChanged
        TxtArcontacttitle.Text = ""
        TxtArcontactname.Text = ""

    End Sub

    Private Sub BtnSendmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail.Click
        If Trim(TxtArmail.Text).Length = 0 Then Exit Sub
        Try
            ' A mailto link opens the default mail client. Any failure to start it is ignored.
            System.Diagnostics.Process.Start("mailto:" & TxtArmail.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQuotation.Click
        Try
            If Trim(TxtArname.Text).Length = 0 Then
                MessageBox.Show(mNotnamepresentMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Holds 12 values plus a trailing semicolon, in a different order from the task
            ' string. The sector fields come last, and mobile, web and contact are left out.
            myFormParameterStrA = TxtArcode.Text & ";" & TxtArtitle.Text & ";" & TxtArname.Text & ";" & TxtAraddr1.Text _
             & ";" & TxtAraddr2.Text & ";" & ComboArprovince.Text & ";" & TxtArpostcode.Text _
             & ";" & TxtArtel.Text & ";" & TxtArfax.Text & ";" & TxtArmail.Text & ";" & TxtArsectorcode.Text & ";" & TxtArsectordes.Text & ";"
            myFormDataShow = "Frm_quotationlink"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTrack.Click
        Try
            ' Tracking needs only the document number, which becomes the whole parameter string.
            If Trim(TxtDocno.Text).Length = 0 Then
                MessageBox.Show(mNotcontactMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myFormParameterStrA = TxtDocno.Text

            myFormDataShow = "Frm_track"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
