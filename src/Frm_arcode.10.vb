' Looks up codes for the form's grids and manages their editable item rows. A code typed into a
' grid cell or chosen in a search dialog is queried in the matching table, using whichever
' provider myDatabasetype selects. The found code and description are then written into the
' focused row. While a lookup writes cells, the shared flag mChkLoop is False so the
' CellValueChanged handlers ignore those writes; it is set back to True on both the success and
' the error path. Comment and document-link rows get item numbers and can be renumbered 1 to n in
' display order.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridViewColumn
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Menu
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up SeekCode in the Likecode table and copies Likecode and Likedes from the first
    ''' matching row into the focused row of GridViewLike. If nothing matches, the row is left as it
    ''' was.
    ''' </summary>
    Private Sub ShowLikecode(ByVal SeekCode As String)

        Dim myAccessdr As OleDbDataReader
        Dim mySqlServerdr As SqlDataReader
        Dim myMySqldr As MySqlDataReader

        Dim Mysql As String = ""

        Dim mx As Integer

        Dim myParam As Object

        ' An empty code ends the method before mChkLoop changes or any connection is opened.
        If SeekCode.Length = 0 Then Exit Sub

        mChkLoop = False

        ' The form-wide myConn and myCmd are replaced by new provider objects on each call: 0 is
        ' OleDb, 1 is SQL Server and 2 is MySQL. For any other value, the objects from the
        ' previous call stay in use.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Mysql = ""

        Try

            ' A connection left open is closed first, so that ConnectionString can be reassigned
            ' before Open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position with a ? marker, while the other two providers
            ' bind by name. The parameter below is therefore always named @SeekCode, and under
            ' OleDb that name is simply not used for matching.
            Mysql = "Select * From Likecode Where Likecode=" +
                    If(myDatabasetype = 0, "?", "@SeekCode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mysql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first row is read; any further matches are ignored.
            mySqldr.Read()

            ' mChkLoop is held False while the two cells are set. Without this, a grid handler
            ' that reacts to value changes could start another lookup from these writes.
            If mySqldr.HasRows = True Then
                mChkLoop = False
                GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likecode"),
                                                         mySqldr.Item("Likecode"))
                GridViewLike.SetFocusedRowCellValue(GridViewLike.Columns("Likedes"),
                                                         mySqldr.Item("Likedes"))
                mChkLoop = True
            End If
            ' Reset to True whether or not a row was found, so later user edits trigger lookups
            ' again.
            mChkLoop = True

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' On any failure the user sees the error text after the mErrorMsg prefix. The
            ' connection is closed and mChkLoop is restored, so the grid does not stay in the
            ' suppressed state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
            mChkLoop = True
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Opens the unlike-code search dialog modally and disposes it when it closes. A non-blank
    ''' value then left in myFormParameterStrA is looked up as if it had been typed into the cell.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick

        Dim F001 As New Frm_seekunlikecode
        F001.Location = New Point(129, 101)
        F001.ShowDialog(Me)
        F001.Dispose()
        Me.KeyPreview = False

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowUnLikecode(myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Same steps as ShowLikecode, but against the Unlikecode table. The found Unlikecode and
    ''' Unlikedes are written into the focused row of GridViewUnlike.
    ''' </summary>
    Private Sub ShowUnLikecode(ByVal SeekCode As String)

        Dim myAccessdr As OleDbDataReader
        Dim mySqlServerdr As SqlDataReader
        Dim myMySqldr As MySqlDataReader

        Dim Mysql As String = ""

        Dim mx As Integer

        Dim myParam As Object

        If SeekCode.Length = 0 Then Exit Sub

        mChkLoop = False

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Mysql = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The placeholder is chosen per provider exactly as in ShowLikecode.
            Mysql = "Select * From Unlikecode Where Unlikecode=" +
                    If(myDatabasetype = 0, "?", "@SeekCode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mysql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' mChkLoop is False during these writes, so GridViewUnlike_CellValueChanged returns at
            ' once instead of looking the code up again.
            If mySqldr.HasRows = True Then
                mChkLoop = False
                GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikecode"),
                                                         mySqldr.Item("Unlikecode"))
                GridViewUnlike.SetFocusedRowCellValue(GridViewUnlike.Columns("Unlikedes"),
                                                         mySqldr.Item("Unlikedes"))
                mChkLoop = True
            End If
            mChkLoop = True

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' The reader is not closed on this path; the connection is closed and mChkLoop set
            ' back to True.
            MessageBox.Show(mErrorMsg & ex.Message, "Message",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            mChkLoop = True
            Exit Sub
        End Try

    End Sub

    Private Sub GridViewUnlike_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewUnlike.CellValueChanged

        Dim SeekCode As String

        ' Skips changes made by a lookup in progress.
        If mChkLoop = False Then Exit Sub

        ' Only edits to the Unlikecode column start a lookup; changes to the description column
        ' pass through.
        If e.Column.Name = "Unlikecode" Then

            ' Nothing or DBNull becomes an empty string, which ShowUnLikecode treats as no lookup.
            SeekCode = If(e.Value Is Nothing OrElse IsDBNull(e.Value), "", CStr(e.Value))
            ShowUnLikecode(SeekCode)

        End If

    End Sub

    ''' <summary>
    ''' The loop finds the highest existing item number; Val turns blank or non-numeric cells into
    ''' 0. For example, items 1, 2 and 5 give a new item 6, and an empty grid gives 1.
    ''' </summary>
    Private Sub BtnAdditemcomment_Click(sender As Object, e As EventArgs) Handles BtnAdditemcomment.Click

        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewComments.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewComments.GetRowCellValue(i, "Arcommentsitem")))))
        Next
        GridViewComments.AddNewRow()
        ' The item number is one above the highest existing one. After deletes, numbers can leave
        ' gaps until the rows are renumbered.
        GridViewComments.SetFocusedRowCellValue(GridViewComments.Columns("Arcommentsitem"), mMaxItem + 1)
        GridViewComments.SetFocusedRowCellValue(GridViewComments.Columns("Arcomments"), "")

    End Sub

    ''' <summary>
    ''' Removes whichever row has focus, leaving the other item numbers unchanged.
    ''' </summary>
    Private Sub BtnDeleteitemcomment_Click(sender As Object, e As EventArgs) Handles BtnDeleteitemcomment.Click

        GridViewComments.DeleteRow(GridViewComments.FocusedRowHandle)

    End Sub

    ''' <summary>
    ''' Walks the rows in display order by moving focus and writes 1, 2, 3 and so on into
    ''' Arcommentsitem. For example, items 1, 3 and 6 become 1, 2 and 3. Focus ends on the first
    ''' row.
    ''' </summary>
    Private Sub BtnAdjustitemcomment_Click(sender As Object, e As EventArgs) Handles BtnAdjustitemcomment.Click

        Dim mx As Integer

        GridViewComments.MoveFirst()
        For mx = 1 To GridViewComments.RowCount
            GridViewComments.SetFocusedRowCellValue(GridViewComments.Columns("Arcommentsitem"), mx)
            GridViewComments.MoveNext()
        Next mx

        GridViewComments.MoveFirst()

    End Sub

    ''' <summary>
    ''' Same numbering as for comments: the new document-link row gets the current maximum plus one,
    ''' with an empty description and file path.
    ''' </summary>
    Private Sub BtnAdditemdoc_Click(sender As Object, e As EventArgs) Handles BtnAdditemdoc.Click

        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDoclink.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDoclink.GetRowCellValue(i, "Ardoclinkitem")))))
        Next
        GridViewDoclink.AddNewRow()

        GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Ardoclinkitem"), mMaxItem + 1)
        GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Doclinkdes"), "")
        GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Doclinkfilepath"), "")
    End Sub

    Private Sub BtnDeleteitemdoc_Click(sender As Object, e As EventArgs) Handles BtnDeleteitemdoc.Click

        GridViewDoclink.DeleteRow(GridViewDoclink.FocusedRowHandle)

    End Sub

    ''' <summary>
    ''' Renumbers Ardoclinkitem from 1 in display order, in the same way as the comment grid.
    ''' </summary>
    Private Sub BtnAdjustitemdoc_Click(sender As Object, e As EventArgs) Handles BtnAdjustitemdoc.Click

        Dim mx As Integer

        GridViewDoclink.MoveFirst()
        For mx = 1 To GridViewDoclink.RowCount

            GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Ardoclinkitem"), mx)
            GridViewDoclink.MoveNext()

        Next mx

        GridViewDoclink.MoveFirst()

    End Sub

    ''' <summary>
    ''' Policy rows carry no item number; a new row starts with an empty person code and name.
    ''' </summary>
    Private Sub BtnAdditempolicy_Click(sender As Object, e As EventArgs) Handles BtnAdditempolicy.Click

        GridViewPolicy.AddNewRow()
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"), "")
        GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"), "")

    End Sub

    Private Sub BtnDeleteitempolicy_Click(sender As Object, e As EventArgs) Handles BtnDeleteitempolicy.Click

        GridViewPolicy.DeleteRow(GridViewPolicy.FocusedRowHandle)

    End Sub

    ''' <summary>
    ''' Opens the person search dialog. A non-blank value left in myFormParameterStrA afterwards is
    ''' looked up with ShowPersoncode.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit6.ButtonClick

        Dim F002 As New Frm_seekpersoncode
        F002.Location = New Point(129, 101)
        F002.ShowDialog(Me)
        F002.Dispose()
        Me.KeyPreview = False

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Same steps as ShowLikecode, but against the Personcode table. The found Personcode and
    ''' Personname are written into the focused row of GridViewPolicy.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)

        Dim myAccessdr As OleDbDataReader
        Dim mySqlServerdr As SqlDataReader
        Dim myMySqldr As MySqlDataReader

        Dim Mysql As String = ""

        Dim mx As Integer

        Dim myParam As Object

        If SeekCode.Length = 0 Then Exit Sub

        mChkLoop = False

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Mysql = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Mysql = "Select * From Personcode Where Personcode=" +
                    If(myDatabasetype = 0, "?", "@SeekCode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Mysql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' mChkLoop stays False while Personcode is written back, which stops
            ' GridViewPolicy_CellValueChanged from looking up the same code again.
            If mySqldr.HasRows = True Then
                mChkLoop = False
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personcode"),
                                                         mySqldr.Item("Personcode"))
                GridViewPolicy.SetFocusedRowCellValue(GridViewPolicy.Columns("Personname"),
                                                         mySqldr.Item("Personname"))
                mChkLoop = True
            End If
            mChkLoop = True

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' On failure the connection is closed and mChkLoop set back to True, so later edits to
            ' the person code still trigger lookups.
            MessageBox.Show(mErrorMsg & ex.Message, "Message",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            mChkLoop = True
            Exit Sub
        End Try

    End Sub

    Private Sub GridViewPolicy_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPolicy.CellValueChanged

        Dim SeekCode As String

        ' Changes written by ShowPersoncode arrive here while mChkLoop is False and are ignored.
        If mChkLoop = False Then Exit Sub

        If e.Column.Name = "Personcode" Then

            ' A null or DBNull cell becomes an empty string, which makes ShowPersoncode return
            ' without querying.
            SeekCode = If(e.Value Is Nothing OrElse IsDBNull(e.Value), "", CStr(e.Value))
            ShowPersoncode(SeekCode)

        End If

    End Sub

End Class
