' Looks up a code the user entered and shows that code and its description in TxtCode1 and
' LabelDes, picking the table by which radio button is checked. ShowData builds a connection and
' command for the provider chosen by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and opens it
' with myStrConn. It then reuses myCmd for each lookup. SeekMark and SetSeekParameter supply the
' matching placeholder and its single bound value. Toolbar handlers close the form or hand a mode
' letter to PrintData.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient


Partial Public Class Frm_repappointanalysis
    Inherits System.Windows.Forms.Form

    Private Function SeekMark() As String
        If myDatabasetype = 0 Then Return "?"
        Return "@SeekCode"
    End Function

    ''' <summary>
    ''' The parameter comes from the current command so its type matches the provider, and Object
    ''' lets one routine serve all three. Clearing first keeps exactly one parameter even though
    ''' myCmd is reused across lookups.
    ''' </summary>
    Private Sub SetSeekParameter(ByVal SeekCode As String)
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = "@SeekCode"
        prm.Value = SeekCode
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(prm)
    End Sub

    Private Sub ShowData(ByVal SeekCode As String)
        Dim sqlstr As String
        Dim TmpDr1 As OleDbDataReader
        Dim TmpDr2 As SqlDataReader
        Dim TmpDr3 As MySqlDataReader

        ' An empty code does no lookup and leaves both fields as they were.
        If SeekCode.Length = 0 Then Exit Sub
        ' A new connection and command are made on every call; a value outside 0 to 2 leaves the
        ' previous objects in place.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        sqlstr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Sector codes are read from Arsectorcode; a later block whose button is also checked
            ' overwrites the same fields.
            If RadioButton3.Checked Or RadioButton4.Checked Then
                sqlstr = "Select * From Arsectorcode Where Arsectorcode=" & SeekMark()
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
                    .Connection = myConn
                    Call SetSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row, and HasRows then chooses between filling and
                ' clearing, so an unknown code blanks both TxtCode1 and LabelDes.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arsectorcode")
                    If mySqldr.Item("Arsectordes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Arsectordes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                ' The reader is closed so myCmd can run another query on the same open connection.
                mySqldr.Close()
            End If
            ' Appointment codes follow the same lookup pattern against the Appointcode table.
            If RadioButton7.Checked Or RadioButton7.Checked Then
                sqlstr = "Select * From Appointcode Where Appointcode=" & SeekMark()
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
                    .Connection = myConn
                    Call SetSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Appointcode")
                    If mySqldr.Item("Appointdes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Appointdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            If RadioButton8.Checked Or RadioButton8.Checked Then
                sqlstr = "Select * From Appointcode Where Appointcode=" & SeekMark()
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
                    .Connection = myConn
                    Call SetSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Appointcode")
                    If mySqldr.Item("Appointdes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Appointdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure while opening or querying shows mErrorMsg followed by the exception
            ' text, then closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Print and Design both go through PrintData and differ only in the one-letter mode passed.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

End Class
