' Prepares the blank entry grids of a plan document, proposes its next document number, decides
' whether the current user may act on a document, and sends saves to add or edit. Each database
' routine picks its connection, adapter and command classes from myDatabasetype (0 OLE DB, 1 SQL
' Server, 2 MySQL), opens myConn with myStrConn, runs its query and closes the connection again.
' The shared myConn, myCmd, myAdapter and mySqldr fields are replaced by every routine, so one
' routine must finish before another one starts. ParamMark and AddParam together build
' parameterized SQL that runs unchanged on all three providers.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Data

Partial Public Class Frm_makplan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds each of the three grids to the rows whose Docno is 'Blank', which gives the grid its
    ''' columns, then appends empty rows: 10 detail rows, 24 policy rows and 24 file rows.
    ''' </summary>
    Private Sub SetTemp()
        Dim mDs As DataSet
        Dim mI As Integer
        Dim mSql As String

        ' mChkLoop stays False while the grids are being filled and goes back to True in Finally,
        ' whether loading succeeds or fails.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection  'check database type
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Makplandetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1 : myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            mDs = New DataSet()
            myAdapter.Fill(mDs, "Makplandetail")
            GridControldetail.DataSource = mDs.Tables("Makplandetail")
            ' Runs 0 to 9, so 10 rows; each Planitem takes the view's RowCount just after its row
            ' is added, so items are numbered in the order they are added.
            For mI = 0 To 9
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Planitem"), GridViewDetail.RowCount)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Plandes"), "")
            Next
            GridViewDetail.MoveFirst()

            mSql = "Select * From Makplanpolicy Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1 : myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            mDs = New DataSet()
            myAdapter.Fill(mDs, "Makplanpolicy")
            GridControlPolicy.DataSource = mDs.Tables("Makplanpolicy")
            ' Runs 0 to 23, so 24 policy rows, with empty person code and name.
            For mI = 0 To 23
                GridViewPolicy.AddNewRow()
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")
            Next
            GridViewPolicy.MoveFirst()

            mSql = "Select * From Makplanfile Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1 : myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            mDs = New DataSet()
            myAdapter.Fill(mDs, "Makplanfile")
            GridControlFile.DataSource = mDs.Tables("Makplanfile")
            ' Also 24 rows; Makplanfileitem is numbered the same way as Planitem in the detail
            ' grid.
            For mI = 0 To 23
                GridViewFile.AddNewRow()
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfileitem"), GridViewFile.RowCount)
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfiledes"), "")
                GridViewFile.SetFocusedRowCellValue(GridViewFile.Columns("Makplanfilepath"), "")
            Next
            GridViewFile.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The form caption carries the mode, and SaveData later reads it to choose between adding and
    ''' editing.
    ''' </summary>
    Private Sub BtnAutorun_Click(sender As System.Object, e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Call Rundoc()
        TxtDocno.Focus()

    End Sub

    ''' <summary>
    ''' Builds the proposed number from the first row of the Docno table: the Makplandocref prefix
    ''' followed by RunDigit of Makplandocrun plus one, so a counter of 41 passes 42 to RunDigit; it
    ''' does nothing when myRunDoc is "N".
    ''' </summary>
    Private Sub Rundoc()
        Dim mSql As String
        If myRunDoc = "N" Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection       'ตรวจสอบประเภทฐานข้อมูลแล้วสร้าง object
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close() 'ตรวจสอบสถานที่ connection และเปิด
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text     'สั่งให้ทำงานตาม SQL Command Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' If the table has no rows, TxtDocno keeps whatever it already held.
            mySqldr.Read()
            If mySqldr.HasRows = True Then   'กรณีพบข้อมูล
                TxtDocno.Text = mySqldr.Item("Makplandocref") & RunDigit(mySqldr.Item("Makplandocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets mChkPolicy: True for user level "A"; True when no Makplanhead row exists for the number
    ''' in TxtDocno; otherwise True only if View_makplanpolicy has a row for that document whose
    ''' Personcode is the current user or whose Policylevel is '1'; False on any exception.
    ''' </summary>
    Private Sub ChkPolicy()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection       'ตรวจสอบประเภทฐานข้อมูลแล้วสร้าง object
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close() 'ตรวจสอบสถานที่ connection และเปิด
                .ConnectionString = myStrConn
                .Open()
            End With
            If myUserLevel = "A" Then
                mChkPolicy = True
            Else
                ' Parameters must be added in the same order as their markers appear, because OLE
                ' DB matches "?" by position.
                mSql = "Select * From Makplanhead Where Docno=" & ParamMark("Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text     'สั่งให้ทำงานตาม SQL Command Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    AddParam("Docno", TxtDocno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The first reader is closed before myCmd runs a second query on the same
                    ' connection.
                    mySqldr.Close()
                    mSql = "Select * From View_makplanpolicy Where (Personcode=" & ParamMark("Personcode") & " Or Policylevel='1') "
                    mSql = mSql & " And Docno=" & ParamMark("Docno") & " "
                    With myCmd
                        .CommandType = CommandType.Text     'สั่งให้ทำงานตาม SQL Command Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        ' Personcode is added before Docno to match the marker order built just
                        ' above.
                        AddParam("Personcode", myUserCode)
                        AddParam("Docno", TxtDocno.Text)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = False Then
                        mChkPolicy = False
                    Else
                        mChkPolicy = True
                    End If
                    mySqldr.Close()
                Else
                    mChkPolicy = True
                End If
                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            mChkPolicy = False
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Function ParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?" Else Return "@" & mName
    End Function

    ''' <summary>
    ''' Creates the parameter from myCmd so that its type matches the provider; myCmd must already
    ''' be assigned and its Parameters cleared. The "@" name is used by SqlClient and MySQL, while
    ''' OLE DB ignores it and goes by position.
    ''' </summary>
    Private Sub AddParam(ByVal mName As String, ByVal mValue As Object)
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
    End Sub

    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Does nothing when the user can neither add nor edit; otherwise the mode taken from the form
    ''' caption chooses AddData when ChkMode returns "A", and EditData in every other case.
    ''' </summary>
    Private Sub SaveData()

        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()

    End Sub

End Class
