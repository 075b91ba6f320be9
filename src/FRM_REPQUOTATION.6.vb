' Looks up a code in the Arcode table and shows it on the quotation report form. ShowData1 puts
' the matched code in TxtCode2 and ShowData2 puts it in TxtCode3, and both write the title and
' name to LabelDes. Each lookup builds a provider-specific connection and command in the shared
' myConn and myCmd fields, chosen by myDatabasetype. It then opens myStrConn, runs one
' parameterised query and closes the connection again. The BtnSeek3 handler shows the
' Frm_seekarcode dialog modally, then passes myFormParameterStrA to ShowData2.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report.Preview
Imports Stimulsoft.Report

Partial Public Class Frm_repquotation
    Inherits System.Windows.Forms.Form

    'SHOW SR
    Private Sub ShowData1(ByVal SeekCode As String)
        Dim a As String
        Dim myoledbDr As OleDbDataReader
        Dim mymysqlDr As MySqlDataReader
        Dim mye As Exception
        Dim x As Integer

        ' An empty code returns before any connection is built, so the textbox and label keep
        ' their previous values.
        If (SeekCode.Length = 0) Then Exit Sub

        ' New connection and command objects are made on each call, so the command's parameter
        ' list always starts empty. The value 0 selects OLE DB, 1 SQL Server and 2 MySQL.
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

        a = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The query runs only when RadioButton14 is checked; otherwise the connection is just
            ' opened and closed with no change to the form.
            If RadioButton14.Checked Then
                ' OLE DB uses positional ? placeholders, so the @Arcode name set below only binds
                ' by name for the SQL Server and MySQL providers.
                a = "Select * From Arcode Where Arcode=" & If(myDatabasetype = 0, "?", "@Arcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = a
                    .Connection = myConn
                    Dim myParam As Object = .CreateParameter()
                    myParam.ParameterName = "@Arcode"
                    myParam.Value = SeekCode
                    .Parameters.Add(myParam)
                    mySqldr = .ExecuteReader
                End With
                ' Reads the first matching row; when nothing matches, both the textbox and the
                ' label are cleared.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode2.Text = mySqldr.Item("Arcode")
                    ' A null or empty Arname blanks the label instead of showing the title alone.
                    If Not IsDBNull(mySqldr.Item("Arname")) AndAlso mySqldr.Item("Arname") <> "" Then
                        LabelDes.Text = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode2.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            myConn.Close()

        Catch mye
            ' Any error, including a failed Open, is reported with the shared mErrorMsg prefix,
            ' and then the connection is closed.
            MessageBox.Show(mErrorMsg & mye.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek3.Click
        Dim FormSeek As Frm_seekarcode
        Dim myCuspoint As System.Drawing.Point

        If RadioButton14.Checked Then
            FormSeek = New Frm_seekarcode
            myCuspoint = New Point(129, 101)
            FormSeek.Location = myCuspoint
            ' ShowDialog blocks until the seek form closes. A form shown modally is not disposed
            ' on close, hence the explicit Dispose.
            FormSeek.ShowDialog(Me)
            FormSeek.Dispose()
            ' The dialog result is not checked here. ShowData2 reads myFormParameterStrA, and an
            ' empty value leaves TxtCode3 unchanged.
            ShowData2(myFormParameterStrA)
        End If
    End Sub

    'SHOW SR
    Private Sub ShowData2(ByVal SeekCode As String)
        ' Runs the same lookup as ShowData1, except that the matched code goes to TxtCode3.
        Dim a As String
        Dim myoledbDr As OleDbDataReader
        Dim mymysqlDr As MySqlDataReader
        Dim mye As Exception
        Dim x As Integer

        If (SeekCode.Length = 0) Then Exit Sub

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

        a = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton14.Checked Then
                a = "Select * From Arcode Where Arcode=" & If(myDatabasetype = 0, "?", "@Arcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = a
                    .Connection = myConn
                    Dim myParam As Object = .CreateParameter()
                    myParam.ParameterName = "@Arcode"
                    myParam.Value = SeekCode
                    .Parameters.Add(myParam)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode3.Text = mySqldr.Item("Arcode")
                    If Not IsDBNull(mySqldr.Item("Arname")) AndAlso mySqldr.Item("Arname") <> "" Then
                        LabelDes.Text = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode3.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            myConn.Close()

        Catch mye
            MessageBox.Show(mErrorMsg & mye.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
