' Loads program-log rows whose date falls between the two date pickers and whose Systemevent and
' Eventdata start with the chosen filters, then shows them in the grid. SeekData picks a
' connection, adapter and command of the same provider from myDatabasetype and shares the
' form-level myConn and myAdapter. The query is built first; the connection is then opened with
' myStrConn, filled into a DataSet and closed again.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns


Partial Public Class Frm_programlog
    Inherits System.Windows.Forms.Form

    Private Sub SeekData()


        Select Case myDatabasetype
            Case DatabaseType.MicrosoftAccess
                myConn = New OleDbConnection
            Case DatabaseType.MicrosoftSQLServer
                myConn = New SqlConnection
            Case DatabaseType.MySql
                myConn = New MySqlConnection
        End Select

        Dim SqlStr As String = ""
        Dim SqlWhere As String = ""
        Dim Data As DataSet

        Dim Eventdata As String

        ' Either All label clears the filter, so the pattern below becomes just "%", which matches
        ' every event.
        If ComboSystemevent.Text = "ทั้งหมด" Or ComboSystemevent.Text = "All" Then
            SqlWhere = ""
        Else
            SqlWhere = ComboSystemevent.Text
        End If

        ' Index 0 means no filter; otherwise only the first character of the entry is kept, so an
        ' entry starting with "E" gives the pattern "E%".
        If ComboEventdata.SelectedIndex = 0 Then
            Eventdata = ""
        Else
            Eventdata = Mid(ComboEventdata.Text, 1, 1)
        End If

        Dim SystemeventParam As String = "@Systemevent"
        Dim EventdataParam As String = "@Eventdata"
        ' OleDb binds placeholders by position, so the Systemevent value must be added before the
        ' Eventdata value.
        If myDatabasetype = DatabaseType.MicrosoftAccess Then
            SystemeventParam = "?"
            EventdataParam = "?"
        End If

        ' SeekDate's output is concatenated straight into the SQL, so it must produce a date
        ' literal valid for the active database.
        SqlStr = "Select * From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & _
                " And " & SeekDate(TxtEndday.DateTime) & _
                " And Systemevent  Like " & SystemeventParam & _
                " And Eventdata  Like " & EventdataParam & " " & _
                " Order by Days,Times,Systemevent,Eventdata"

        Try

            ' ADO.NET does not allow changing ConnectionString on an open connection, so any open
            ' connection is closed first.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case DatabaseType.MicrosoftAccess
                    myAdapter = New OleDbDataAdapter
                    Dim OleCmd As New OleDbCommand(SqlStr, myConn)
                    OleCmd.Parameters.AddWithValue("@Systemevent", SqlWhere & "%")
                    OleCmd.Parameters.AddWithValue("@Eventdata", Eventdata & "%")
                    myAdapter.SelectCommand = OleCmd
                Case DatabaseType.MicrosoftSQLServer
                    myAdapter = New SqlDataAdapter
                    Dim SqlCmd As New SqlCommand(SqlStr, myConn)
                    SqlCmd.Parameters.AddWithValue("@Systemevent", SqlWhere & "%")
                    SqlCmd.Parameters.AddWithValue("@Eventdata", Eventdata & "%")
                    myAdapter.SelectCommand = SqlCmd
                Case DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    Dim MySqlCmd As New MySqlCommand(SqlStr, myConn)
                    MySqlCmd.Parameters.AddWithValue("@Systemevent", SqlWhere & "%")
                    MySqlCmd.Parameters.AddWithValue("@Eventdata", Eventdata & "%")
                    myAdapter.SelectCommand = MySqlCmd
            End Select

            Data = New DataSet
            myAdapter.Fill(Data, "Programlog")

            GridControl.DataSource = Data.Tables("Programlog")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub

        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
