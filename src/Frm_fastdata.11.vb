' Loads and opens message records from the two message grids. A single click on the master grid
' fills the detail grid with the Messagedetail rows for the focused Docno, choosing connection,
' command and adapter classes by myDatabasetype. A double click on either grid stores the focused
' Docno and the name "Frm_message" in shared fields, then starts Frm_main's TimerShow, which
' receives the request.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils


Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    Private Sub GridViewMessage_Click(sender As Object, e As System.EventArgs) Handles GridViewMessage.Click
        Dim mDataSet As DataSet
        Dim mySqlS As String

        Dim myReader As OleDbDataReader
        Dim myTran As OleDbTransaction
        Dim myReaderSQL As SqlDataReader
        Dim myTranSQL As SqlTransaction
        Dim myReaderMYSQL As MySqlDataReader
        Dim myTranMYSQL As MySqlTransaction

        ' With no rows there is no focused row to read a Docno from, so nothing is queried.
        If GridViewMessage.RowCount = 0 Then
            Exit Sub
        End If

        ' A new connection and command are built on every click, so no state carries over from an
        ' earlier query.
        Select Case myDatabasetype
            Case DbnameType.ACCESS
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DbnameType.SQLSERVER
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DbnameType.MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        '----------------------------------Read---------------------------------------
        mySqlS = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Convert.ToString turns a Nothing or DBNull cell into an empty string, so the query
            ' still runs and matches only rows with that Docno.
            Dim mDocno As String = Convert.ToString(GridViewMessage.GetFocusedRowCellValue("Docno"))
            ' Rows come back in Messageitem order; the single @Docno parameter binds the same way
            ' under all three providers.
            mySqlS = "Select * From Messagedetail   Where Docno=@Docno Order By Messageitem"
            Select Case myDatabasetype
                Case DbnameType.ACCESS
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySqlS, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", mDocno)
                Case DbnameType.SQLSERVER
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySqlS, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", mDocno)
                Case DbnameType.MYSQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySqlS, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", mDocno)
            End Select
            mDataSet = New DataSet
            myAdapter.Fill(mDataSet, "Messagedetail")
            ' Rebinding replaces whatever the detail grid showed for the previously clicked
            ' document.
            GridControlMessageDetail.DataSource = mDataSet.Tables("Messagedetail")

            myConn.Close()
        Catch ex As Exception
            ' Errors are shown with the mErrorMsg prefix, and the connection is still closed so it
            ' is not left open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridViewMessage_DoubleClick(sender As Object, e As System.EventArgs) Handles GridViewMessage.DoubleClick
        Try
            ' Any failure here is swallowed by the empty Catch, so the timer is not started.
            myFormParameterStrA = GridViewMessage.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_message"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Detail rows carry the same Docno as their master row, so this opens the same message.
    ''' </summary>
    Private Sub GridViewMessagedetail_DoubleClick(sender As Object, e As System.EventArgs) Handles GridViewMessagedetail.DoubleClick
        Try
            myFormParameterStrA = GridViewMessagedetail.GetFocusedRowCellValue("Docno")
            myFormDataShow = "Frm_message"
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Catch
        End Try
    End Sub
End Class
