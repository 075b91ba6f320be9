' Loads call-center and note data into DevExpress grids through one of three providers chosen by
' myDatabasetype: 0 for OleDb, 1 for SqlClient and 2 for MySqlClient. Each procedure rebuilds the
' shared myConn, myCmd and myAdapter fields, opens myStrConn, fills a fresh DataSet, binds a grid
' and closes the connection again. The search button runs SeekCallcenter and then
' SetTempCalldetail, so the header grid is refilled and the detail grid is emptied. The
' double-click handlers put a document number and a form name in shared variables and then start
' Frm_main's TimerShow.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

#Region "Procedure"
    ''' <summary>
    ''' Binds GridControlNoteDetail to a Notedetail query that returns only rows whose Docno is the
    ''' literal 'Blank', so the grid gets the table's columns without real note lines.
    ''' </summary>
    Private Sub SetTempNotedetail()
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

        Dim mSql As String = ""
        Dim myDs As DataSet
        Try
            ' The connection object was created just above, so this close only matters if the
            ' provider constructor hands back an already open object.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Notedetail   Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDs = New DataSet
            ' The table name given to Fill must match the name read back on the next line, or the
            ' grid is bound to Nothing.
            myAdapter.Fill(myDs, "Notedetail")
            GridControlNoteDetail.DataSource = myDs.Tables("Notedetail")
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including a bad connection string, is shown to the user together with
            ' mErrorMsg and then swallowed, so the caller cannot tell that the grid was not
            ' refreshed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the call-center header grid for the Days range mBeginday to mEndday, optionally
    ''' filtered by mSeek. Level "A" users read Callcenterhead directly, and all other users read
    ''' View_callcenterpolicy, limited to their own Personcode or to Policylevel '1'.
    ''' </summary>
    Private Sub SeekCallcenter(ByVal mBeginday As DateTime, ByVal mEndday As DateTime, ByVal mSeek As String)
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

        Dim mSql As String = ""
        Dim myDs As DataSet
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Clears the detail grid first with a placeholder Docno, so it shows no lines from an
            ' earlier selection while the header list changes.
            mSql = "Select * From Callcenterdetail Where Docno='XXBLANKXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Callcenterdetail")
            GridControlCallcenterdetail.DataSource = myDs.Tables("Callcenterdetail")

            ' OleDb binds parameters by position with "?" markers, while SqlClient and MySqlClient
            ' bind them by name, so the marker text depends on the provider.
            Dim mSeekParam As String = "@Seek"
            Dim mUserParam As String = "@Usercode"
            If myDatabasetype = 0 Then
                mSeekParam = "?"
                mUserParam = "?"
            End If

            ' A blank or whitespace-only mSeek skips every Like test and filters by date range
            ' only.
            If Trim(mSeek).Length = 0 Then
                If myUserLevel = "A" Then
                    mSql = "Select * From Callcenterhead Where "
                    ' The dates are written into the SQL text by SeekDate rather than passed as
                    ' parameters, so the "?" markers counted below are only the user and search
                    ' markers.
                    mSql = mSql & " Days Between " & SeekDate(mBeginday) & " And " & SeekDate(mEndday) & " "
                    mSql = mSql & " Order By Docno,Days"
                Else
                    mSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel, Arfax, Armobile "
                    mSql = mSql & " From View_callcenterpolicy Where (Personcode=" & mUserParam & " Or  Policylevel='1' )"
                    mSql = mSql & " And ("
                    mSql = mSql & " Days Between " & SeekDate(mBeginday) & " And " & SeekDate(mEndday) & " )"
                    ' Grouping by every selected column collapses duplicate view rows into one,
                    ' for example when a document matches both the Personcode test and the
                    ' Policylevel test.
                    mSql = mSql & " Group By Docno,Days,Arcode,Arname,Arprovince,Artel, Arfax, Armobile "
                    mSql = mSql & " Order by Docno,Days  "
                End If

            Else
                If myUserLevel = "A" Then
                    mSql = "Select * From Callcenterhead Where ("
                    mSql = mSql & " Docno Like " & mSeekParam & " "
                    mSql = mSql & " Or Arcode Like " & mSeekParam & " "
                    mSql = mSql & " Or Arname Like " & mSeekParam & " "
                    mSql = mSql & " Or Arprovince Like " & mSeekParam & " "
                    mSql = mSql & " Or Artel Like " & mSeekParam & " "
                    mSql = mSql & " Or Armobile Like " & mSeekParam & " "
                    mSql = mSql & " Or Arfax Like " & mSeekParam & ") "

                    mSql = mSql & " And Days Between " & SeekDate(mBeginday) & " And " & SeekDate(mEndday) & " "
                    mSql = mSql & " Order By Docno,Days"
                Else
                    mSql = "Select Docno,Days,Arcode,Arname,Arprovince,Artel, Arfax, Armobile "
                    mSql = mSql & " From View_callcenterpolicy Where (Personcode=" & mUserParam & " Or  Policylevel='1' )"
                    ' The outer parenthesis opened here is closed after the Days range, so the
                    ' seven Like tests and the date range are joined by AND to the access filter
                    ' as one group.
                    mSql = mSql & " And (("
                    mSql = mSql & " Docno Like " & mSeekParam & " "
                    mSql = mSql & " Or Arcode Like " & mSeekParam & " "
                    mSql = mSql & " Or Arname Like " & mSeekParam & " "
                    mSql = mSql & " Or Arprovince Like " & mSeekParam & " "
                    mSql = mSql & " Or Artel Like " & mSeekParam & " "
                    mSql = mSql & " Or Armobile Like " & mSeekParam & " "
                    mSql = mSql & " Or Arfax Like " & mSeekParam & ") "

                    mSql = mSql & " And Days Between " & SeekDate(mBeginday) & " And " & SeekDate(mEndday) & " )"
                    mSql = mSql & " Group By Docno,Days,Arcode,Arname,Arprovince,Artel, Arfax, Armobile "
                    mSql = mSql & " Order by Docno,Days  "
                End If

            End If
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            ' The user parameter is added before the search values because the Personcode marker
            ' comes before the Like markers in the SQL, and OleDb binds markers strictly in the
            ' order they were added.
            If myUserLevel <> "A" Then myAdapter.SelectCommand.Parameters.AddWithValue(mUserParam, myUserCode)
            If Trim(mSeek).Length <> 0 Then
                ' OleDb needs one value for each of the seven "?" markers, while a named provider
                ' reuses one @Seek value for all seven Like tests, so this adds 7 parameters for
                ' OleDb and 1 otherwise.
                For i As Integer = 1 To If(myDatabasetype = 0, 7, 1)
                    ' Trims the input and wraps it for a contains match, so " abc " becomes
                    ' "%abc%" and matches any field holding abc anywhere.
                    myAdapter.SelectCommand.Parameters.AddWithValue(mSeekParam, "%" & Trim(mSeek) & "%")
                Next
            End If
            myDs = New DataSet
            myAdapter.Fill(myDs, "Callcenterhead")
            GridControlCallcenter.DataSource = myDs.Tables("Callcenterhead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the three detail labels and rebinds GridControlCallcenterdetail to a placeholder
    ''' query, leaving the detail area empty after a new header search.
    ''' </summary>
    Private Sub SetTempCalldetail()
        LabelSector.Text = ""
        LabelProblem.Text = ""
        LabelContact.Text = ""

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

        Dim mSql As String = ""
        Dim myDs As DataSet
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The placeholder differs from the 'XXBLANKXX' used in SeekCallcenter, so a real
            ' document numbered 'Blank' would show up here.
            mSql = "Select * From Callcenterdetail   Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Callcenterdetail")
            GridControlCallcenterdetail.DataSource = myDs.Tables("Callcenterdetail")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "Event"

    ''' <summary>
    ''' Double-clicking a note row records its Docno and the target "Frm_note" in shared variables,
    ''' then enables Frm_main.TimerShow at 100 ms, so the follow-up runs on that timer's tick and
    ''' not inside this event.
    ''' </summary>
    Private Sub GridViewNote_DoubleClick(sender As Object, e As System.EventArgs) Handles GridViewNote.DoubleClick
        Try
            myFormParameterStrA = GridViewNote.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_note"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the note grid handler but reads Docno from the focused note-detail row; the
    ''' empty Catch silently ignores failures such as reading the cell value when no row is focused.
    ''' </summary>
    Private Sub GridViewNoteDetail_DoubleClick(sender As Object, e As System.EventArgs) Handles GridViewNoteDetail.DoubleClick
        Try
            myFormParameterStrA = GridViewNoteDetail.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_note"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Passes the date editors and the search text straight through, then clears the detail grid
    ''' and labels so they do not show lines from a header that is no longer listed.
    ''' </summary>
    Private Sub BtnSeekCallcenter_Click(sender As Object, e As System.EventArgs) Handles BtnSeekCallcenter.Click
        SeekCallcenter(TxtCallbeginday.DateTime, TxtCallendday.DateTime, TxtSeekCallcenter.Text)
        SetTempCalldetail()
    End Sub
#End Region
End Class
