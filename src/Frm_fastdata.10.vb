' Shows appointment and message data on a form that works with three database kinds, chosen by
' `myDatabasetype`: 0 for OleDb, 1 for SqlClient and 2 for MySQL. Clicking an appointment row
' fills labels from its header record and fills the detail grid with its detail rows.
' Double-clicking either appointment grid stores the row's Docno and arms a timer on the main form
' to show another form. The search button lists message heads active on a chosen day, optionally
' filtered by text, and then rebinds the message detail grid. Every database method rebuilds the
' shared `myConn`, `myCmd` and `myAdapter` fields before opening `myStrConn`, so these methods
' must not overlap.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    Private Sub GridViewAppoint_Click(sender As Object, e As EventArgs) Handles GridViewAppoint.Click
        ' An empty grid has no focused row, so the handler stops before reading a Docno from it.
        If GridViewAppoint.RowCount = 0 Then Exit Sub
        ' The labels are cleared first, so if no header row is found or the query fails, nothing
        ' from the previously clicked row remains.
        LabelAppointlocation.Text = ""
        LabelAppointdes.Text = ""
        LabelAppointsector.Text = ""
        LabelAppointlevel.Text = ""
        ' The connection and command types must match, because the adapter created later reuses
        ' this connection.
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
        Dim mySearch As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb uses the positional `?` marker, while the other providers bind the named
            ' `@Docno`; the parameter added below fills either form.
            mySearch = "Select * From Arappointhead" &
                        " Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySearch
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", Convert.ToString(GridViewAppoint.GetFocusedRowCellValue("Docno")))
                mySqldr = .ExecuteReader
            End With
            ' Only the first header row is read; with no match, `HasRows` is false and the labels
            ' stay blank.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                LabelAppointlocation.Text = Convert.ToString(mySqldr.Item("Location"))
                LabelAppointdes.Text = mySqldr.Item("Appointcode") & " - " & mySqldr.Item("Appointdes")
                LabelAppointsector.Text = mySqldr.Item("Arsectorcode") & " - " & mySqldr.Item("Arsectordes")
                ' Levels 1, 2 and 3 map to the three importance captions; any other value leaves
                ' the label cleared.
                If mySqldr.Item("Appointlevel") = "1" Then LabelAppointlevel.Text = mImportant
                If mySqldr.Item("Appointlevel") = "2" Then LabelAppointlevel.Text = mMedium
                If mySqldr.Item("Appointlevel") = "3" Then LabelAppointlevel.Text = mUnimportant
            End If
            ' The reader has to be closed before the adapter runs its own query on the same open
            ' connection, since the connection serves one open reader at a time.
            mySqldr.Close()
            mySearch = "Select * From Arappointdetail  " &
                        " Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " " &
                        "Order By Appointitem"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySearch, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySearch, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            ' For OleDb the name is ignored and the value fills the single `?` by position.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Convert.ToString(GridViewAppoint.GetFocusedRowCellValue("Docno")))
            Dim myTable As New DataSet
            ' The table is named so that the grid can be bound to it by that name on the next
            ' line.
            myAdapter.Fill(myTable, "Arappointdetail")
            GridControlAppointdetail.DataSource = myTable.Tables("Arappointdetail")
            myConn.Close()
        Catch ex As Exception
            ' An error can come after the labels were filled, so the labels may show the new
            ' header while the detail grid keeps its old rows.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The Docno and the target form name go into shared variables, and a 100 ms tick on the main
    ''' form does the opening. The empty Catch silently drops any failure, such as reading an
    ''' unusable focused value.
    ''' </summary>
    Private Sub GridViewAppoint_DoubleClick(sender As Object, e As EventArgs) Handles GridViewAppoint.DoubleClick
        Try
            myFormParameterStrA = GridViewAppoint.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_arappoint"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Detail rows were loaded by their header's Docno, so this opens the same document as
    ''' double-clicking its header.
    ''' </summary>
    Private Sub GridViewAppointdetail_DoubleClick(sender As Object, e As EventArgs) Handles GridViewAppointdetail.DoubleClick
        Try
            myFormParameterStrA = GridViewAppointdetail.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_arappoint"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Searching runs first; the detail grid is then rebound on its own connection.
    ''' </summary>
    Private Sub BtnSeekMessage_Click(sender As Object, e As EventArgs) Handles BtnSeekMessage.Click
        Call SeekMessage(TxtSeekmessageday.DateTime, TxtSeekMessage.Text)
        Call SetTempMesssagedetail()
    End Sub

    Private Sub SeekMessage(mSeekday As Date, mSeek As String)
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
        Dim mySearch As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Matching on a fixed Docno binds the detail grid to the Messagedetail columns,
            ' holding only rows whose Docno is that literal.
            mySearch = "Select * From Messagedetail" &
                        " Where Docno='XXBLANKXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySearch, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySearch, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            Dim myTable As New DataSet
            myAdapter.Fill(myTable, "Messagedetail")
            GridControlMessageDetail.DataSource = myTable.Tables("Messagedetail")

            ' Search text that is blank after trimming, such as "   ", leaves only the date
            ' condition: the day must fall between each head's Beginday and Endday.
            If Trim(mSeek).Length = 0 Then
                mySearch = "Select * From Messagehead Where "
                mySearch = mySearch & SeekDate(mSeekday) &
                    " Between  Beginday And Endday "
                mySearch = mySearch & " Order By Docno,Beginday"
            Else
                mySearch = "Select * From Messagehead  Where "
                ' With search text, the head must match on Docno or subject and also cover the
                ' chosen day; the parentheses keep the Or from escaping the date condition.
                mySearch = mySearch & "( Docno Like " & If(myDatabasetype = 0, "?", "@Seek1") & " "
                mySearch = mySearch & " Or Messagesubject Like " & If(myDatabasetype = 0, "?", "@Seek2") & ") And "
                mySearch = mySearch & SeekDate(mSeekday) &
                    " Between  Beginday And Endday "
                mySearch = mySearch & " Order By Docno,Beginday"
            End If
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySearch, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySearch, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            ' Parameters are added only when the query has placeholders. For OleDb both are `?`,
            ' so they must be added in this order, Seek1 then Seek2.
            If Trim(mSeek).Length <> 0 Then
                ' The text is trimmed and wrapped, so " ab" becomes "%ab%" and matches any Docno or
                ' subject containing it.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Seek1", "%" & Trim(mSeek) & "%")
                myAdapter.SelectCommand.Parameters.AddWithValue("@Seek2", "%" & Trim(mSeek) & "%")
            End If
            ' A fresh DataSet keeps the head table apart from the detail table already bound
            ' above.
            myTable = New DataSet
            myAdapter.Fill(myTable, "Messagehead")
            GridControlMessage.DataSource = myTable.Tables("Messagehead")
            myConn.Close()
        Catch ex As Exception
            ' A failure here can leave the detail grid rebound while the head grid keeps its
            ' previous results.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the message detail grid to the Messagedetail rows whose Docno is the literal
    ''' 'Blank', through its own connection, which is opened and closed here.
    ''' </summary>
    Private Sub SetTempMesssagedetail()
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
        Dim mySearch As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySearch = "Select * From Messagedetail  " &
                        " Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySearch, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySearch, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySearch, myConn)
            End Select
            Dim myTable As New DataSet
            myAdapter.Fill(myTable, "Messagedetail")
            ' The grid takes the columns of Messagedetail from this fill, whatever rows the
            ' literal matches.
            GridControlMessageDetail.DataSource = myTable.Tables("Messagedetail")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
