' Backs a form's call-center and appointment lookups, switching between OleDb, SQL Server and
' MySQL according to myDatabasetype. Every query method builds a fresh connection into the shared
' myConn, myCmd and myAdapter fields, opens it with myStrConn, fills a grid and closes it again,
' also closing it after showing any error. Clicking a call-center row loads its header labels and
' detail lines; double-clicking either call-center grid defers opening the document to the main
' form's timer. The appointment search first clears the detail grid, then fills the header grid by
' date range, current user and optional text.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    Private Function SeekParam(ByVal mName As String) As String

        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName

    End Function

    ''' <summary>
    ''' Late-bound on Object so one helper serves all three command types; the name always gets an
    ''' "@" prefix, which OleDb ignores while matching by position.
    ''' </summary>
    Private Sub AddSeekParam(ByVal mCommand As Object, ByVal mName As String, ByVal mValue As Object)

        mCommand.Parameters.AddWithValue("@" & mName, mValue)

    End Sub

    Private Sub GridViewCallcenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCallcenter.Click

        ' Nothing is focused in an empty grid, so there is no Docno to look up.
        If GridViewCallcenter.RowCount = 0 Then Exit Sub

        Select Case myDatabasetype

            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSeek As String = ""
        Dim myDs As DataSet
        Dim libdr As OleDb.OleDbDataReader
        Dim libTrans As OleDb.OleDbTransaction

        Dim lisdr As SqlClient.SqlDataReader
        Dim listrans As SqlClient.SqlTransaction

        Dim mysdr As MySqlDataReader
        Dim mytrans As MySqlTransaction

        Try

            With myConn
                ' The shared connection may be left open by an earlier call, and changing
                ' ConnectionString on an open connection is not allowed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mSeek = "Select * From Callcenterhead Where Docno=" _
                    & SeekParam("Docno") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSeek
                .Connection = myConn
                ' Appending "" turns a Nothing cell value into an empty string before it is bound.
                AddSeekParam(myCmd, "Docno", GridViewCallcenter.GetFocusedRowCellValue("Docno") & "")
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching header row is used; HasRows guards the label reads when the
            ' document has no header.
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                ' Each label shows code and description joined, for example "S01 - North".
                LabelSector.Text = mySqldr.Item("Arsectorcode") & " - " & mySqldr.Item("Arsectordes")
                LabelContact.Text = mySqldr.Item("Contactcode") & " - " & mySqldr.Item("Contactdes")
                LabelProblem.Text = mySqldr.Item("Problemcode") & " - " & mySqldr.Item("Problemdes")
            End If

            ' The reader must be closed before the adapter reuses the same connection for the
            ' detail query.
            mySqldr.Close()

            mSeek = "Select * From Callcenterdetail   Where Docno=" & SeekParam("Docno") & " " _
                    & "Order By Callitem"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter With {.SelectCommand = New OleDb.OleDbCommand(mSeek, myConn)}
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter With {.SelectCommand = New SqlClient.SqlCommand(mSeek, myConn)}
                Case 2
                    myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSeek, myConn)}
            End Select

            ' Bound to the adapter's own SelectCommand, not myCmd, because the adapter was built
            ' with a separate command object.
            AddSeekParam(myAdapter.SelectCommand, "Docno", GridViewCallcenter.GetFocusedRowCellValue("Docno") & "")

            myDs = New DataSet
            myAdapter.Fill(myDs, "Callcenterdetail")

            ' The detail grid is rebound to a new DataSet on every click, so no rows from the
            ' previously focused document remain.
            GridControlCallcenterdetail.DataSource = myDs.Tables("Callcenterdetail")

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Closing in the Catch keeps the shared connection from staying open after a failed
            ' query.
            myConn.Close()
        End Try

    End Sub

    Private Sub GridViewCallcenter_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCallcenter.DoubleClick

        Try
            ' Passes the document number and target form name through shared fields, then starts
            ' the main form's TimerShow 100 ms later, so the opening happens from that timer
            ' rather than inside this grid event. Any exception is swallowed without a message.
            myFormParameterStrA = GridViewCallcenter.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_callcenter"

            My.Forms.Frm_main.TimerShow.Interval = 100
            My.Forms.Frm_main.TimerShow.Enabled = True

        Catch ex As Exception
        End Try

    End Sub

    Private Sub GridViewCallcenterdetail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCallcenterdetail.DoubleClick

        Try
            ' Detail rows carry the same Docno as their header, so this opens the same call-center
            ' document as the header grid.
            myFormParameterStrA = GridViewCallcenterdetail.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_callcenter"

            My.Forms.Frm_main.TimerShow.Interval = 100
            My.Forms.Frm_main.TimerShow.Enabled = True

        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnSeekAppoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekAppoint.Click

        ' The search fills the header grid; SetTempAppointdetail then clears the detail labels and
        ' detail grid, which belonged to the previous selection.
        SeekAppoint(TxtAppointbeginday.DateTime, TxtAppointendday.DateTime, TxtSeekAppoint.Text)
        SetTempAppointdetail()

    End Sub

    ''' <summary>
    ''' mSeek is the free-text filter; blank or whitespace-only text means "date range and user
    ''' only".
    ''' </summary>
    Private Sub SeekAppoint(ByVal mBeginday As Date, ByVal mEndday As Date, ByVal mSeek As String)

        Select Case myDatabasetype

            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myDs As DataSet
        Dim mSeekCmd As String = ""
        Dim libdr As OleDb.OleDbDataReader
        Dim libTrans As OleDb.OleDbTransaction

        Dim lisdr As SqlClient.SqlDataReader
        Dim listrans As SqlClient.SqlTransaction

        Dim mysdr As MySqlDataReader
        Dim mytrans As MySqlTransaction

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Filters on a fixed Docno so the detail grid is bound to the table's columns while
            ' showing none of its lines for the new search.
            mSeekCmd = "Select * From Arappointdetail " _
                            & "Where Docno='XXBLANKXX' "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter With {.SelectCommand = New OleDb.OleDbCommand(mSeekCmd, myConn)}
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter With {.SelectCommand = New SqlClient.SqlCommand(mSeekCmd, myConn)}
                Case 2
                    myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSeekCmd, myConn)}
            End Select

            myDs = New DataSet
            myAdapter.Fill(myDs, "Arappointdetail")

            GridControlAppointdetail.DataSource = myDs.Tables("Arappointdetail")

            If Trim(mSeek).Length = 0 Then

                ' SeekDate output is spliced into the text directly rather than bound, so only
                ' Usercode is a parameter here. BETWEEN includes both the begin and end days.
                mSeekCmd = "Select * From Arappointhead " _
                              & "Where " _
                              & " Days Between " & SeekDate(mBeginday) & " And " & SeekDate(mEndday) & " " _
                              & " And Usercode=" & SeekParam("Usercode") & " "

                mSeekCmd = mSeekCmd + " Order By Docno,Days,Times"

            Else

                ' The seven LIKE tests are grouped in parentheses so the date and user conditions
                ' apply to every alternative, not just the last OR.
                mSeekCmd = "Select * From Arappointhead " _
                                  & "Where "

                ' Placeholders run Seek1 to Seek7 and then Usercode, the same order the parameters
                ' are added below, which OleDb's positional "?" requires.
                mSeekCmd = mSeekCmd + "( Docno Like " + SeekParam("Seek1") + " "
                mSeekCmd = mSeekCmd + " Or Arcode Like " + SeekParam("Seek2") + " "
                mSeekCmd = mSeekCmd + " Or Arname Like " + SeekParam("Seek3") + " "
                mSeekCmd = mSeekCmd + " Or Arprovince Like " + SeekParam("Seek4") + " "
                mSeekCmd = mSeekCmd + " Or Artel Like " + SeekParam("Seek5") + " "
                mSeekCmd = mSeekCmd + " Or Armobile Like " + SeekParam("Seek6") + " "
                mSeekCmd = mSeekCmd + " Or Arfax Like " + SeekParam("Seek7") + ") "

                mSeekCmd = mSeekCmd + " And Days Between " & SeekDate(mBeginday) & " And " & SeekDate(mEndday) & " " _
                              & " And Usercode=" & SeekParam("Usercode") & " "

                mSeekCmd = mSeekCmd + " Order By Docno,Days,Times"

            End If

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter With {.SelectCommand = New OleDb.OleDbCommand(mSeekCmd, myConn)}
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter With {.SelectCommand = New SqlClient.SqlCommand(mSeekCmd, myConn)}
                Case 2
                    myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSeekCmd, myConn)}
            End Select

            ' The test and the pattern both trim the text: "  smith" becomes "%smith%". A %
            ' or _ typed by the user also acts as a wildcard.
            If Trim(mSeek).Length <> 0 Then
                ' All seven parameters get the same pattern; a match in any one column selects the
                ' row.
                For mIndex As Integer = 1 To 7
                    AddSeekParam(myAdapter.SelectCommand, "Seek" & mIndex, "%" & Trim(mSeek) & "%")
                Next
            End If
            ' Added last in both branches, matching Usercode's position as the final placeholder;
            ' it limits results to the logged-in user's appointments.
            AddSeekParam(myAdapter.SelectCommand, "Usercode", myUserCode & "")

            myDs = New DataSet
            myAdapter.Fill(myDs, "Arappointhead")

            GridControlAppoint.DataSource = myDs.Tables("Arappointhead")

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Clears the four appointment labels and rebinds the detail grid to a fresh result, resetting
    ''' the detail panel after a new search.
    ''' </summary>
    Private Sub SetTempAppointdetail()

        LabelAppointlocation.Text = ""
        LabelAppointdes.Text = ""
        LabelAppointsector.Text = ""
        LabelAppointlevel.Text = ""

        Select Case myDatabasetype

            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myDs As DataSet
        Dim mSeek As String = ""
        Dim libdr As OleDb.OleDbDataReader
        Dim libTrans As OleDb.OleDbTransaction

        Dim lisdr As SqlClient.SqlDataReader
        Dim listrans As SqlClient.SqlTransaction

        Dim mysdr As MySqlDataReader
        Dim mytrans As MySqlTransaction

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Filters on the fixed Docno value 'Blank', so the grid shows the table's columns with
            ' only rows whose Docno is that exact value.
            mSeek = "Select * From Arappointdetail   Where Docno='Blank'"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter With {.SelectCommand = New OleDb.OleDbCommand(mSeek, myConn)}
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter With {.SelectCommand = New SqlClient.SqlCommand(mSeek, myConn)}
                Case 2
                    myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSeek, myConn)}
            End Select

            myDs = New DataSet
            myAdapter.Fill(myDs, "Arappointdetail")

            GridControlAppointdetail.DataSource = myDs.Tables("Arappointdetail")

            ' Closed on success as well as in the Catch, so the shared connection is never left
            ' open by this method.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

End Class
