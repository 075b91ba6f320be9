' Fills the detail grid's Arcode, Artitle and Arname cells from the Arcode table when a code is
' entered in the focused row. Editing the Arcode cell raises CellValueChanged, which passes the
' new value to ShowDataArcode for a parameterized lookup on the configured database type. The
' shared mChkLoop flag is cleared while code writes cells, so those writes don't re-enter the
' lookup.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

    Private Sub ShowDataArcode(ByVal SeekCode As String)
        ' An empty code returns before the flag or connection is touched, so blanking a cell runs
        ' no query.
        If SeekCode.Length = 0 Then Exit Sub

        ' Cleared so the three SetFocusedRowCellValue calls below, which raise CellValueChanged,
        ' don't start another lookup.
        mChkLoop = False
        Select Case myDatabasetype
            Case dbType.dbMSAccess
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case dbType.dbSqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case dbType.dbMySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Arcode Where Arcode=@Arcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
            End With
            Dim prmArcode As IDbDataParameter = DirectCast(myCmd, IDbCommand).CreateParameter()
            prmArcode.ParameterName = "@Arcode"
            prmArcode.Value = SeekCode
            DirectCast(myCmd, IDbCommand).Parameters.Add(prmArcode)
            mySqldr = myCmd.ExecuteReader
            ' Only the first matching row is used; with no match HasRows is false and the row
            ' keeps what was typed.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Arcode"), mySqldr("Arcode"))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Artitle"), mySqldr("Artitle"))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Arname"), mySqldr("Arname"))
            End If
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' Runs on success and on error, so a failed query never leaves the change handler
            ' disabled.
            mChkLoop = True
        End Try
    End Sub

    Private Sub GridViewDetail_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        If mChkLoop = False Then Exit Sub

        ' Edits to any other column are ignored, so writing Artitle or Arname triggers nothing.
        If e.Column.Name = "Arcode" Then
            Dim mArcode As String
            mArcode = Convert.ToString(e.Value)
            ShowDataArcode(mArcode)
        End If

    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' The guard stays off while the new row is blanked and is set again once all three cells
        ' hold empty strings.
        mChkLoop = False
        GridViewDetail.AddNewRow()
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Arcode"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Artitle"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Arname"), "")
        mChkLoop = True

    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub


End Class
