' Looks up a person code entered in the service-card detail grid and copies the matching code and
' name into the focused row, and sets or clears the Status flag on the grid's rows from a
' checkbox. The lookup builds a new connection and command in the shared myModule fields for the
' provider chosen by myDatabasetype, opens it with myStrConn, reads one row and closes everything
' again.
Imports System.Media
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Sub ShowPersoncodeservice(ByVal SeekCode As String)
        ' An empty code returns before any connection is made, leaving the grid unchanged.
        If SeekCode.Length = 0 Then Exit Sub
        ' Provider 0 is OleDb, 1 is SQL Server and 2 is MySQL; new objects are made on each call,
        ' replacing whatever the shared fields held.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDb.OleDbConnection
                myModule.myCmd = New OleDb.OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySqlClient.MySqlConnection
                myModule.myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mySqlstr As String = ""
        Try
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            ' OleDb binds parameters by position through "?", so the name given below only has to
            ' match "@Personcode" for the other two providers.
            If myModule.myDatabasetype = 0 Then
                mySqlstr = "Select * From Personcode Where Personcode=? "
            Else
                mySqlstr = "Select * From Personcode Where Personcode=@Personcode "
            End If
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myModule.myConn
                ' Held as Object so one late-bound block can build a parameter for whichever
                ' provider's command was created.
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Personcode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                myModule.mySqldr = .ExecuteReader()
            End With
            ' When nothing matches, HasRows is False and the focused row keeps its current values.
            myModule.mySqldr.Read()
            If myModule.mySqldr.HasRows = True Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Personcodeservice"), myModule.mySqldr.Item("Personcode"))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Personnameservice"), myModule.mySqldr.Item("Personname"))
            End If
            myModule.mySqldr.Close()
            myModule.myConn.Close()
        Catch ex As Exception
            ' Any failure in opening, querying or reading is reported with the mErrorMsg prefix,
            ' and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub ChkStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkStatus.CheckedChanged
        If ChkStatus.Checked = True Then
            ' Every row handle from 0 to RowCount - 1 gets "Y" (checked) or "N" (unchecked); an
            ' empty grid makes both loops do nothing.
            For myVisibleRow As Integer = 0 To GridViewDetail.RowCount - 1
                GridViewDetail.SetRowCellValue(myVisibleRow, "Status", "Y")
            Next
        Else
            For myVisibleRow As Integer = 0 To GridViewDetail.RowCount - 1
                GridViewDetail.SetRowCellValue(myVisibleRow, "Status", "N")
            Next
        End If
    End Sub
End Class
