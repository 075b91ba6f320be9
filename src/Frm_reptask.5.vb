' Checks the current user's rights on this form and loads lookup lists through whichever of three
' ADO.NET providers myDatabasetype selects, and switches the report's filter inputs as radio
' buttons change. Both data methods rebuild the shared myConn and myCmd objects and open the
' connection with myStrConn. They leave their results in shared fields (mySqldr, mCanopen,
' mCanprint, mCandesign) or in form controls. The permission lookup can disable the print and
' design toolbar buttons, and ShowCombo fills the province and department combos, which must hold
' items before handlers 5, 8 and 12 set SelectedIndex to 0. Every radio handler keeps Label1,
' Label2 and both date boxes visible, clears TxtCode1, and shows at most one of Label3 to Label9
' together with its matching input.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Frm_reptask
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleck Permission
    ''' </summary>
    Private Sub CleckPermission()
        ' myDatabasetype picks the provider: 0 is OleDb, 1 is the SQL Server client and 2 is
        ' MySQL. Fresh connection and command objects replace the shared fields only for those
        ' three values, and any other value leaves the previous objects in place.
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
        Dim mSql$, mFrmname$
        Dim mParam As Object
        mSql = ""
        ' Rights are keyed by the form's Name, so renaming the form in the designer changes which
        ' Permission rows match.
        mFrmname = Me.Name
        Try
            With myConn
                ' Closing first lets ConnectionString be reassigned, because a connection only
                ' accepts a new connection string while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb uses positional ? markers while the other two providers bind by name, so the
            ' query is built in two forms. For type 1 it reads "Select * From Permission Where
            ' Personcode=@Personcode And Formname=@Formname".
            mSql = "Select * From Permission Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " "
            mSql = mSql & "And Formname=" & If(myDatabasetype = 0, "?", "@Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' mParam is declared Object, so ParameterName and Value are set through late
                ' binding on the provider's own parameter type. With OleDb the names are ignored
                ' and values bind by position, so Personcode must stay added before Formname to
                ' match the order of the ? markers.
                mParam = .CreateParameter
                mParam.ParameterName = "@Personcode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter
                mParam.ParameterName = "@Formname"
                mParam.Value = mFrmname
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is ever read, and HasRows is true whenever the query
            ' returned at least one row.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Flags are compared after ToUpper, so "n" also counts as a denial. Any other
                ' value, including a DBNull field whose ToString is empty, leaves the matching
                ' button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                ' A denied open right only closes the connection here, and the "N" stays in
                ' mCanopen.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            ' When no row matches, no button is disabled and the three flags keep whatever values
            ' they already held.
            myConn.Close()
        Catch ex As Exception

            ' Errors are shown with mErrorMsg as a prefix, and the method returns. A button
            ' disabled before the failure stays disabled.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Show Combo
    ''' </summary>
    Private Sub ShowCombo()
        ' The provider is chosen exactly as in CleckPermission, with the same fallthrough for
        ' unknown type values.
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
        Dim msql$
        msql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every Province row is added in whatever order the database returns it, because the
            ' query has no ORDER BY.
            msql = "Select * From Province "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = msql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Clearing first means repeated calls replace the list instead of appending to it.
            ComboArprovince.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read()
                    ' Item returns the raw field object, so the combo displays its ToString text.
                    ComboArprovince.Items.Add(mySqldr.Item("Province"))
                End While
            End If
            ' The reader must be closed before the same connection runs the Department query,
            ' because these providers allow only one open reader per connection by default.
            mySqldr.Close()

            msql = "Select * From Department "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = msql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboTaskdepartment.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read()
                    ComboTaskdepartment.Items.Add(mySqldr.Item("Department"))
                End While
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' A failure during the second query leaves the province list filled and the department
            ' list empty or partly filled.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' None of the handlers test the sender's Checked value, so each one also runs when its button
    ''' is being unchecked. RadioButton1 and RadioButton2 set the same layout, showing only the date
    ''' range.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        ' Clearing the code box on every switch stops a code typed under one filter from staying
        ' in the box under another filter.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' RadioButton3 adds the task status combo with Label3 to the date range.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' RadioButton4 shows the code box and its seek button with Label4.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException on an empty combo, so
        ' ShowCombo must have loaded at least one province first.
        ComboArprovince.Visible = True
        ComboArprovince.SelectedIndex = 0
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' RadioButton6 shows the code box and seek button with Label6.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' RadioButton7 and RadioButton11 produce the same layout, with Label7 beside the code box and
    ''' seek button.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = True
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        ComboTaskstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' RadioButton8 and RadioButton12 both show the department combo with Label8.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = True
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = True
        ' Like the province combo, this needs at least one department item loaded by ShowCombo, or
        ' the assignment throws.
        ComboTaskdepartment.SelectedIndex = 0
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = True
        ' ComboUrgent is not filled anywhere in this code, and it needs at least one item for
        ' index 0 to be valid.
        ComboUrgent.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' RadioButton10 hides every optional label and input, leaving only the date range, the same as
    ''' RadioButton1 and RadioButton2.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = True
        Label8.Visible = False
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = False
        ComboUrgent.Visible = False
    End Sub

    ''' <summary>
    ''' The department combo is reset to its first item each time this button's state changes.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = True
        Label9.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ComboTaskstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArprovince.Visible = False
        ComboTaskdepartment.Visible = True
        ComboTaskdepartment.SelectedIndex = 0
        ComboUrgent.Visible = False
    End Sub
End Class
