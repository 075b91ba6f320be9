' Sets up and fills the filter controls of a quotation report form. ClearText resets the criteria
' to their default look: the date range and sale-status combo are shown, and the code boxes and
' seek buttons are hidden. BtnSeek1 opens a lookup dialog chosen by the checked radio button.
' ShowData then looks up the code in myFormParameterStrA and writes the matched code into TxtCode1
' and its description into LabelDes. The toolbar buttons close the form or pass a mode letter to
' PrintData.
Partial Public Class Frm_repquotation
    Inherits System.Windows.Forms.Form

    Private Sub ClearText()
        ' Each code box is both hidden and emptied, so no earlier code can leak into the next
        ' report's criteria.
        TxtCode1.Visible = False : TxtCode1.Text = "" : TxtCode2.Visible = False : TxtCode2.Text = "" : TxtCode3.Visible = False : TxtCode3.Text = ""

        Label1.Visible = True : Label2.Visible = True : Label3.Visible = True
        ' Label3 and the sale-status combo go back to fixed coordinates, so every reset gives the
        ' same layout.
        Label3.Location = New System.Drawing.Point(472, 84)

        Label4.Visible = False : Label5.Visible = False : Label6.Visible = False : Label7.Visible = False : Label8.Visible = False
        Label9.Visible = False : Label10.Visible = False : Label11.Visible = False : Label12.Visible = False
        LabelDes.Text = ""

        BtnSeek1.Visible = False : BtnSeek2.Visible = False : BtnSeek3.Visible = False

        Txtdaybegin.Visible = True : Txtdaybegin.DateTime = System.DateTime.Now
        Txtdayend.Visible = True : Txtdayend.DateTime = System.DateTime.Now
        ' SelectedIndex 0 needs the combo to hold at least one item, or WinForms throws
        ' ArgumentOutOfRangeException.
        ComboPresalestatus.SelectedIndex = 0
        ComboPresalestatus.Visible = True
        ComboPresalestatus.Location = New System.Drawing.Point(588, 81)
        ComboTaxtype.Visible = False
        ComboSaletype.Visible = False
        ComboPaystatus.Visible = False

        ' Checking RadioButton1 makes it the default report type after each reset.
        RadioButton1.Checked = True : RadioButton1.Focus() : TxtCode1.Focus()
    End Sub

    ''' <summary>
    ''' Only the code-box seek is handled here, and one dialog type serves two radio buttons for
    ''' persons (8, 11) and for sale teams (9, 12). Each branch disposes its dialog, then passes
    ''' myFormParameterStrA to ShowData; if that string is empty, ShowData returns at once and
    ''' TxtCode1 stays as it was.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        Dim f As Frm_seekarsectorcode
        Dim f1 As Frm_seekarcode
        Dim f2 As Frm_seekpersoncode
        Dim f3 As Frm_seeksaleteam

        If RadioButton3.Checked Then
            f = New Frm_seekarsectorcode
            f.Location = New System.Drawing.Point(129, 101)
            f.ShowDialog(Me)
            f.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton7.Checked Then
            f1 = New Frm_seekarcode
            f1.Location = New System.Drawing.Point(129, 101)
            f1.ShowDialog(Me)
            f1.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton8.Checked Or RadioButton11.Checked Then
            f2 = New Frm_seekpersoncode
            f2.Location = New System.Drawing.Point(129, 101)
            f2.ShowDialog(Me)
            f2.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton9.Checked Or RadioButton12.Checked Then
            f3 = New Frm_seeksaleteam
            f3.Location = New System.Drawing.Point(129, 101)
            f3.ShowDialog(Me)
            f3.Dispose()
            ShowData(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Builds a provider-specific connection and command from myDatabasetype, runs one
    ''' parameterised lookup for the checked radio button, and uses only the first row. For example,
    ''' with RadioButton7 and a row where Artitle is "Mr" and Arname is "Lee", LabelDes becomes "Mr
    ''' Lee". An empty Arname gives an empty LabelDes even when a title exists. No match clears both
    ''' TxtCode1 and LabelDes. Any exception is shown after mErrorMsg, and the connection is closed.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.MSDataBase
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.MSSERVER2005
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MYDataBase
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim QuerySql As String = ""
        Dim ParamMark As String = "@SeekCode"
        ' OleDb binds parameters by position with "?", so the "@SeekCode" name added below only
        ' matters for SqlClient and MySQL.
        If myDatabasetype = DatabaseType.MSDataBase Then ParamMark = "?"

        Try
            With myConn
                ' ADO.NET refuses to change ConnectionString on an open connection, so an open one
                ' is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With

            If RadioButton3.Checked Then
                QuerySql = "Select * From Arsectorcode Where Arsectorcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text : .CommandText = QuerySql : .Connection = myConn
                    .Parameters.Clear() : .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader : End With
                ' HasRows says whether the query returned anything at all, while Read moves onto
                ' the first row so that Item can be used.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arsectorcode")
                    If Convert.ToString(mySqldr.Item("Arsectordes")) <> "" Then LabelDes.Text = mySqldr.Item("Arsectordes") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = "" : LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            If RadioButton7.Checked Then
                QuerySql = "Select * From Arcode Where Arcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text : .CommandText = QuerySql : .Connection = myConn
                    .Parameters.Clear() : .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader : End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arcode")
                    If Convert.ToString(mySqldr.Item("Arname")) <> "" Then LabelDes.Text = Convert.ToString(mySqldr.Item("Artitle")) & " " & mySqldr.Item("Arname") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = "" : LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            If RadioButton8.Checked Or RadioButton11.Checked Then
                QuerySql = "Select * From Personcode Where Personcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text : .CommandText = QuerySql : .Connection = myConn
                    .Parameters.Clear() : .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader : End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    If Convert.ToString(mySqldr.Item("Personname")) <> "" Then LabelDes.Text = Convert.ToString(mySqldr.Item("Persontitle")) & " " & mySqldr.Item("Personname") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = "" : LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            If RadioButton9.Checked Or RadioButton12.Checked Then
                QuerySql = "Select * From Saleteam Where Saleteam=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text : .CommandText = QuerySql : .Connection = myConn
                    .Parameters.Clear() : .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader : End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Saleteam")
                    If Convert.ToString(mySqldr.Item("Saleteamdes")) <> "" Then LabelDes.Text = mySqldr.Item("Saleteamdes") Else LabelDes.Text = ""
                Else
                    TxtCode1.Text = "" : LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If
            ' The connection is closed after each lookup, so every call to ShowData opens a fresh
            ' one.
            myConn.Close()
        Catch ex As Exception
            ' The catch block closes the connection as well, so a failed query does not leave it
            ' open for the next call.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' Print and Design both go through PrintData and differ only in the letter they pass, "P"
        ' here and "D" for Design.
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
