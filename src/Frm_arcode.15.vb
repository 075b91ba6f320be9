' Loads the form's related-document grids (call center, appointments, quotations, tasks) and
' handles their double-clicks, two mail buttons and key preview for the comments grid. SetTempData
' opens the shared connection in myModule for the configured database type. It then runs eight
' head and detail queries through the shared myModule.myAdapter into one DataSet, binding each
' table to its grid, and closes the connection at the end. Each double-click stores a Docno and a
' form name in myModule and starts Frm_main.TimerShow. The connection, the adapter and these
' fields are module-wide state that other code also reads.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'Call Data
    Private Sub SetTempData()
        ' myDatabasetype picks the provider: 0 is OleDb, 1 is the SQL Server client and 2 is
        ' MySQL. Any other value leaves myConn as it was. The same value drives every adapter
        ' choice below, so connection and adapter always come from the same provider.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
            Case 1
                myModule.myConn = New SqlConnection
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mySql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myModule.myConn
                ' ConnectionString may only be changed while the connection is closed, so an open
                ' connection is closed before the string is reassigned and the connection
                ' reopened.
                If .State = ConnectionState.Open Then .close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            '------------------------------------------------------------------------------------
            'Arcode
            '------------------------------------------------------------------------------------
            'Callcenter
            mySql = "Select * From Callcenterhead  Where Arcode='XXBLANKXX'  "
            ' Each query block rebuilds myAdapter for the active provider around the current
            ' mySql. If the value is outside 0 to 2, the previous adapter and its previous query
            ' stay in place and are filled again.
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            ' A single DataSet collects every result. Fill adds each result under the name it is
            ' given, so Tables(name) returns exactly the table just loaded, and that table is what
            ' the grid binds to.
            Dim myDs As New DataSet
            ' The head queries filter on the literal 'XXBLANKXX'. The grid therefore receives the
            ' table's full column set, plus only those rows whose Arcode is exactly that text.
            myModule.myAdapter.Fill(myDs, "Callcenterhead")
            GridControlCallcenter.DataSource = myDs.Tables("Callcenterhead")

            ' Detail tables use the same marker on Docno, so each detail grid gets its columns
            ' with matching rows only.
            mySql = "Select * From Callcenterdetail Where Docno='XXBLANKXX'"
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            myModule.myAdapter.Fill(myDs, "Callcenterdetail")
            GridControlCallcenterDetail.DataSource = myDs.Tables("Callcenterdetail")

            'Arappoint
            mySql = "Select * From Arappointhead  Where Arcode='XXBLANKXX' "
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            myModule.myAdapter.Fill(myDs, "Arappointhead")
            GridControlArappoint.DataSource = myDs.Tables("Arappointhead")

            mySql = "Select * From Arappointdetail Where Docno='XXBLANKXX'"
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            myModule.myAdapter.Fill(myDs, "Arappointdetail")
            GridControlArappointDetail.DataSource = myDs.Tables("Arappointdetail")

            'Quotation
            mySql = "Select * From Quotationhead  Where Arcode='XXBLANKXX'"
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            myModule.myAdapter.Fill(myDs, "Quotationhead")
            GridControlQuotation.DataSource = myDs.Tables("Quotationhead")

            mySql = "Select * From Quotationdetail Where Docno='XXBLANKXX'"
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            myModule.myAdapter.Fill(myDs, "Quotationdetail")
            GridControlQuotationDetail.DataSource = myDs.Tables("Quotationdetail")

            'Task
            mySql = "Select * From Taskhead  Where Arcode='XXBLANKXX'"
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            ' Clear removes the rows of every table already in myDs. For example, Callcenterhead
            ' keeps its columns and stays bound to GridControlCallcenter, but shows no rows
            ' afterwards. Taskhead is then added as a new table.
            myDs.Clear()
            myModule.myAdapter.Fill(myDs, "Taskhead")
            GridControlTask.DataSource = myDs.Tables("Taskhead")

            mySql = "Select * From Taskdetail Where Docno='XXBLANKXX'"
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
            End Select
            myModule.myAdapter.Fill(myDs, "Taskdetail")
            GridControlTaskDetail.DataSource = myDs.Tables("Taskdetail")

        Catch ex As Exception
            ' Any failure jumps here and skips the remaining loads. Grids bound before the failure
            ' keep their tables. The shared mErrorMsg text is placed in front of the exception
            ' message.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally closes the shared connection whether the loads succeeded or not, so later
            ' callers of myModule.myConn find it closed.
            myModule.myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The double-click hands off to Frm_main through module fields. The focused row's Docno goes
    ''' into myFormParameterStrA, and the target form's name goes into myFormDataShow. Both must be
    ''' set before the timer is enabled, because the timer's tick reads state that is already in
    ''' place.
    ''' </summary>
    Private Sub GridViewCallcenter_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewCallcenter.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewCallcenter.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_callcenter"
            ' A 100 ms interval lets this handler return before Frm_main acts on the stored
            ' values.
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    Private Sub GridViewArappoint_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewArappoint.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewArappoint.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_arappoint"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    Private Sub GridViewTask_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewTask.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewTask.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_task"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    Private Sub GridViewQuotation_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewQuotation.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewQuotation.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_quotation"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Docno is read from the head view GridViewCallcenter, not from the detail view, so the
    ''' document shown is the one in the focused head row.
    ''' </summary>
    Private Sub GridViewCallcenterDetail_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewCallcenterDetail.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewCallcenter.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_callcenter"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' As with the call-center detail, the Docno comes from the focused row of the head appointment
    ''' view.
    ''' </summary>
    Private Sub GridViewArappointDetail_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewArappointDetail.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewArappoint.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_arappoint"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The document number is taken from GridViewQuotation, the head view, whichever detail row was
    ''' clicked.
    ''' </summary>
    Private Sub GridViewQuotationDetail_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewQuotationDetail.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewQuotation.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_quotation"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' GridViewTask supplies the Docno here, so the task shown follows the focused head row.
    ''' </summary>
    Private Sub GridViewTaskDetail_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewTaskDetail.DoubleClick
        Try
            myModule.myFormParameterStrA = GridViewTask.GetFocusedRowCellValue("Docno")
            myModule.myFormDataShow = "Frm_task"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    Private Sub BtnSendmail1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail1.Click
        ' Blank or whitespace-only addresses end the handler early. The Trim is only used for this
        ' check, and the untrimmed text is what goes into the mailto link.
        If Trim(TxtArmail.Text).Length = 0 Then Exit Sub
        Try
            ' Starting a mailto: URI asks the shell to open the default mail handler with the
            ' address filled in. If it fails, for example because no handler is registered, the
            ' exception is swallowed and nothing is shown.
            System.Diagnostics.Process.Start("mailto:" + TxtArmail.Text)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnSendmail2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail2.Click
        ' This is the same check as for the first address, applied to the contact's mail field.
        If Trim(TxtArcontactmail.Text).Length = 0 Then Exit Sub
        Try
            System.Diagnostics.Process.Start("mailto:" + TxtArcontactmail.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridViewComments_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewComments.GotFocus
        ' While the comments grid has focus, the form does not preview key presses, so form-level
        ' key handling cannot intercept typing in the grid.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewComments_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewComments.LostFocus
        ' Leaving the comments grid restores form-level key preview, so keys reach the form's
        ' handlers again first.
        Me.KeyPreview = True
    End Sub

End Class
