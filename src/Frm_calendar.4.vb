' Builds the calendar form's day view and its per-day check against the Arappointhead table, using
' the ADO.NET provider that myDatabasetype selects (0 OleDb, 1 SQL Server, 2 MySQL). Each querying
' method first replaces the shared myConn, and myCmd where it runs a command, with fresh provider
' objects opened from myStrConn, and closes the connection before returning. ShowDay fills
' GridControlCurrday with half-hour slots. The grid's click, double-click and unbound-column
' handlers then read the focused or rendered row's Docno, Times, Days and Appointstatus. Chkstatus
' tells per day whether the current user has any appointment, and SetTempCal binds Calendar's
' columns to the month grid.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_calendar
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Returns "." when the current user has at least one Arappointhead row on day mDay of the month
  ''' and year shown in ComboCurrmonth and TxtCurryear, else "". The day/month/year text becomes a
  ''' Date by implicit conversion in the current culture, and SeekDate renders it into the SQL. An
  ''' impossible date such as day 31 of a 30-day month throws here, so it is caught, shown as a
  ''' warning and answered with "", which looks the same as a free day.
  ''' </summary>
  Private Function Chkstatus(ByVal mDay As String) As String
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
    Dim mCurdate As String = ""
    Dim mCurrdate As Date
    Dim mErrstr As String
    Dim mSqldr As OleDbDataReader
    Dim mSqlSeverdr As SqlDataReader
    Dim mMySqldr As MySqlDataReader
    mCurrdate = mDay & "/" & ComboCurrmonth.Text & "/" & TxtCurryear.Text
    Try
      With myConn
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With

      Cursor.Current = Cursors.WaitCursor
      mCurdate = "Select  Docno,Days,Times,Subject,Appointstatus From Arappointhead Where Days=" & SeekDate(mCurrdate) & " And Usercode=@Usercode"
      With myCmd
        .CommandType = CommandType.Text
        .CommandText = mCurdate
        .Connection = myConn
        .Parameters.Clear()
        .Parameters.AddWithValue("@Usercode", myUserCode)
        mySqldr = .ExecuteReader
      End With

      ' Read only advances the reader; the answer rests on HasRows alone, and no field of the row
      ' is used.
      mySqldr.Read()
      If mySqldr.HasRows = True Then
        mErrstr = "."
      Else
        mErrstr = ""
      End If

      mySqldr.Close()
      myConn.Close()
      Return mErrstr
    Catch ex As Exception
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Return ""
    Finally
      Cursor.Current = Cursors.Default
      myConn.Close()
    End Try
  End Function

  ''' <summary>
  ''' Binds GridControlCalendar to the Calendar rows whose Mon is '99', which gives the grid the
  ''' table's columns as a DataTable named "Calendar". On error a warning is shown and the grid
  ''' keeps its previous data source, since the assignment comes after Fill.
  ''' </summary>
  Private Sub SetTempCal()
    Select Case myDatabasetype
      Case 0
        myConn = New OleDbConnection
      Case 1
        myConn = New SqlConnection
      Case 2
        myConn = New MySqlConnection
    End Select
    Dim myDs As DataSet
    Dim myErrstr As String = ""
    Try
      With myConn
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With

      myErrstr = "Select * From Calendar Where Mon = '99'"
      Select Case myDatabasetype
        Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(myErrstr, myConn)
        Case 1 : myAdapter = New SqlDataAdapter : myAdapter.SelectCommand = New SqlCommand(myErrstr, myConn)
        Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(myErrstr, myConn)
      End Select

      myDs = New DataSet
      myAdapter.Fill(myDs, "Calendar")
      GridControlCalendar.DataSource = myDs.Tables("Calendar")
      myConn.Close()
    Catch ex As Exception
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    Finally
      Cursor.Current = Cursors.Default
      myConn.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Fills the day grid for mCurrday with one row per half hour from 06:00 to 23:30: 18 hours times
  ''' two slots gives 36 rows. The first query, on Times = 'Blank', supplies the Arappointhead
  ''' column layout for the DataTable "Arappoint", and any rows it matches stay in the table ahead
  ''' of the slots. Each slot then runs its own lookup on the one open connection, closing its
  ''' reader before the next, as SqlClient and MySQL allow one open reader per connection by
  ''' default.
  ''' </summary>
  Private Sub ShowDay(ByVal mCurrday As Date)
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
    Dim mErrstr As String = ""
    Dim mSqlSeverdr As SqlDataReader
    Dim mMySqldr As MySqlDataReader
    Dim mSqldr As OleDbDataReader
    Dim myDs As DataSet
    Dim myRow As DataRow
    Try
      With myConn
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With

      mErrstr = "Select  Docno,Days,Times,Subject,Appointstatus From Arappointhead Where Times = '" & "Blank" & "'"
      Select Case myDatabasetype
        Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(mErrstr, myConn)
        Case 1 : myAdapter = New SqlDataAdapter : myAdapter.SelectCommand = New SqlCommand(mErrstr, myConn)
        Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(mErrstr, myConn)
      End Select

      myDs = New DataSet
      myAdapter.Fill(myDs, "Arappoint")
      Dim myDt As DataTable = myDs.Tables("Arappoint")

      Dim mMin As String = "00"
      For mIntHr As Integer = 6 To 23
        mMin = "00"

        For myIntMin As Integer = 0 To 1
          Dim mTimes As String
          ' Hours under 10 get a leading zero so every slot reads HH:mm, e.g. hour 9 with mMin
          ' "30" gives "09:30" and hour 14 with "00" gives "14:00".
          If mIntHr < 10 Then
            mTimes = Trim("0" & mIntHr & ":" & mMin)
          Else
            mTimes = Trim(mIntHr & ":" & mMin)
          End If
          myRow = myDt.NewRow()
          myRow.Item("Days") = mCurrday
          myRow.Item("Times") = mTimes

          mErrstr = "Select  Docno,Days,Times,Subject,Appointstatus From Arappointhead Where Days=" & SeekDate(mCurrday) & " And Usercode=@Usercode And "
          mErrstr = mErrstr & "Times=@Times"
          With myCmd
            .CommandType = CommandType.Text
            .CommandText = mErrstr
            .Connection = myConn
            .Parameters.Clear()
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .Parameters.AddWithValue("@Times", mTimes)
            mySqldr = .ExecuteReader
          End With
          mySqldr.Read()
          ' Only the first matching appointment fills the slot. Free slots get empty strings
          ' rather than DBNull, so later Trim and Length checks on Subject and Appointstatus see
          ' "".
          If mySqldr.HasRows = True Then
            myRow.Item("Docno") = mySqldr.Item("Docno")
            myRow.Item("Subject") = mySqldr.Item("Subject")
            myRow.Item("Appointstatus") = mySqldr.Item("Appointstatus")
          Else
            myRow.Item("Docno") = ""
            myRow.Item("Subject") = ""
            myRow.Item("Appointstatus") = ""
          End If

          mySqldr.Close()

          myDt.Rows.Add(myRow)
          ' The inner loop's second pass is the half hour; mMin goes back to "00" at the top of
          ' each hour.
          mMin = "30"
        Next
      Next

      GridControlCurrday.DataSource = myDs.Tables("Arappoint")
      GridViewCurrday.MoveFirst()

      ' Steps the focused row down to the first slot with a non-empty Subject; when none is found,
      ' focus returns to the first row.
      Dim myBl As Boolean = True
      For I As Integer = 0 To GridViewCurrday.RowCount - 1
        If Trim(GridViewCurrday.GetFocusedRowCellValue("Subject")).Length <> 0 Then
          myBl = False : Exit For
        End If
        GridViewCurrday.MoveNext()
      Next

      If myBl = True Then GridViewCurrday.MoveFirst()

      myConn.Close()
    Catch ex As Exception
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    Finally
      Cursor.Current = Cursors.Default
      myConn.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Shows the clicked slot's appointment in the labels beside the day grid; an empty slot
  ''' clears them.
  ''' </summary>
  Private Sub GridViewCurrday_Click(sender As Object, e As EventArgs) Handles GridViewCurrday.Click
    ' All nine labels are cleared first, so an empty grid, a free slot, a missing record or an
    ' unknown status code leaves them blank.
    Dim mDocno As String = ""
    For Each mLabel As Label In New Label() {LabelDocno, LabelDate, LabelSubject, LabelLocation, LabelArname, LabelTel, LabelMobile, LabelFax, LabelApportstatus}
      mLabel.Text = ""
    Next
    If GridViewCurrday.RowCount = 0 Then Exit Sub
    mDocno = Trim(GridViewCurrday.GetFocusedRowCellValue("Docno") & "")
    If mDocno.Length = 0 Then Exit Sub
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
    Try
      With myConn
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With
      With myCmd
        .CommandType = CommandType.Text
        ' OleDb binds parameters by position with "?" as the placeholder, while SqlClient and
        ' MySQL bind by name, so the single @Docno parameter serves all three providers.
        .CommandText = "Select * From Arappointhead Where Docno=" & If(myDatabasetype = 0, "?", "@Docno")
        .Connection = myConn
        .Parameters.Clear()
        .Parameters.AddWithValue("@Docno", mDocno)
        mySqldr = .ExecuteReader
      End With
      mySqldr.Read()
      If mySqldr.HasRows = True Then
        LabelDocno.Text = mySqldr.Item("Docno").ToString
        ' Shows the day as dd/MM/yyyy followed by " - " and the slot's time text, e.g. "… -
        ' 09:30".
        LabelDate.Text = Format(mySqldr.Item("Days"), "dd/MM/yyyy") & " - " & mySqldr.Item("Times").ToString
        LabelSubject.Text = mySqldr.Item("Subject").ToString
        LabelLocation.Text = mySqldr.Item("Location").ToString
        LabelArname.Text = mySqldr.Item("Arname").ToString
        LabelTel.Text = mySqldr.Item("Artel").ToString
        LabelMobile.Text = mySqldr.Item("Armobile").ToString
        LabelFax.Text = mySqldr.Item("Arfax").ToString
        ' The same words as Frm_arappoint's status list, whose first letters are the codes.
        Select Case mySqldr.Item("Appointstatus").ToString
          Case "A" : LabelApportstatus.Text = "Appoint"
          Case "O" : LabelApportstatus.Text = "Out office"
          Case "M" : LabelApportstatus.Text = "Metting"
          Case "B" : LabelApportstatus.Text = "Busy"
        End Select
      End If
      mySqldr.Close()
      myConn.Close()
    Catch ex As Exception
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      myConn.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Opens the slot's appointment through Frm_main.TimerShow, as Frm_arcode's appointment grid
  ''' does. Empty slots open nothing.
  ''' </summary>
  Private Sub GridViewCurrday_DoubleClick(sender As Object, e As EventArgs) Handles GridViewCurrday.DoubleClick
    ' The focused slot's Docno, Times and Days go into the shared myFormParameterStrA, B and C,
    ' and myFormDataShow names the form. Enabling Frm_main.TimerShow with a 100 ms interval leaves
    ' the next step to that timer. A blank Docno is passed on as an empty string, not stopped
    ' here, and any error is silently swallowed.
    Try
      ' A booked slot opens its appointment; a free one starts a new appointment at its time and day.
      If GridViewCurrday.RowCount = 0 Then Exit Sub
      myFormParameterStrA = Trim(GridViewCurrday.GetFocusedRowCellValue("Docno") & "")
      myFormParameterStrB = GridViewCurrday.GetFocusedRowCellValue("Times") & ""
      ' Joining with "" turns a null cell into an empty string; a Date value becomes text in the
      ' current culture's format.
      myFormParameterStrC = GridViewCurrday.GetFocusedRowCellValue("Days") & ""
      myFormDataShow = "Frm_arappointlink"
      Frm_main.TimerShow.Interval = 100
      Frm_main.TimerShow.Enabled = True
    Catch
    End Try
  End Sub

  ''' <summary>
  ''' Supplies the image for the unbound column "S" from Appointstatus, loading it from the
  ''' application's startup folder. An empty status gives Blank.gif; A, O, M and B give the Appoint,
  ''' Outoffice, Metting and Busy bitmaps. Any other code leaves e.Value unset, so the cell stays
  ''' empty. The file is read from disk each time the grid asks for the value, and a missing file
  ''' throws out of this handler.
  ''' </summary>
  Private Sub GridViewCurrday_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridViewCurrday.CustomUnboundColumnData
    Dim mFileName As String
    Dim mIntRow As Integer = 0

    If e.Column.FieldName = "S" Then

      ' Checked first so a free slot, whose status ShowDay set to "", gets the blank image.
      If Trim(GridViewCurrday.GetRowCellValue(e.RowHandle, "Appointstatus")).Length = 0 Then
        mFileName = Application.StartupPath & "/Blank.gif"
        e.Value = Image.FromFile(mFileName)
      Else
        If Trim(GridViewCurrday.GetRowCellValue(e.RowHandle, "Appointstatus")) = "A" Then
          mFileName = Application.StartupPath & "/Appoint.bmp"
          e.Value = Image.FromFile(mFileName)
        End If
        If Trim(GridViewCurrday.GetRowCellValue(e.RowHandle, "Appointstatus")) = "O" Then
          mFileName = Application.StartupPath & "/Outoffice.bmp"
          e.Value = Image.FromFile(mFileName)
        End If
        If Trim(GridViewCurrday.GetRowCellValue(e.RowHandle, "Appointstatus")) = "M" Then
          mFileName = Application.StartupPath & "/Metting.bmp"
          e.Value = Image.FromFile(mFileName)
        End If
        If Trim(GridViewCurrday.GetRowCellValue(e.RowHandle, "Appointstatus")) = "B" Then
          mFileName = Application.StartupPath & "/Busy.bmp"
          e.Value = Image.FromFile(mFileName)
        End If
      End If
    End If

  End Sub

End Class
