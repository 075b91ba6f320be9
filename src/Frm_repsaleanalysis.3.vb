' Lets the user pick a Personcode, Stcode or Arcode for a report form and shows what it refers to.
' The seek buttons open the lookup dialog that matches the checked radio button. After each dialog
' closes and is disposed, the code reads myFormParameterStrA as the picked value. The picked code
' either goes straight into a code box or is passed to ShowData. ShowData opens a new connection
' for the configured provider, runs a query built with SeekParam, and fills TxtCode1 and LabelDes
' from the first matching row. The toolbar buttons close the form or pass a mode letter to
' PrintData.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_repsaleanalysis
    Inherits System.Windows.Forms.Form

#Region "Variable Area"

    ' Management Variables
    '

#End Region

    ''' <summary>
    ''' Each checked option has its own branch: options 5, 7 and 9 send the pick to ShowData for a
    ''' database lookup, while options 6 and 11 copy it into TxtCode1 without querying.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton5.Checked = True Then                             ' Personcode
            Dim myForm As New Frm_seekpersoncode
            myForm.Location = New System.Drawing.Point(129, 101)
            myForm.ShowDialog(Me)
            myForm.Dispose()
            ' If the returned value is empty, ShowData exits at once and TxtCode1 and LabelDes
            ' keep their contents.
            ShowData(myFormParameterStrA)
        End If
        If RadioButton6.Checked = True Then                             ' Personcode
            Dim myForm As New Frm_seekpersoncode
            myForm.Location = New System.Drawing.Point(129, 101)
            myForm.ShowDialog(Me)
            myForm.Dispose()
            ' This branch has no length check, unlike the Arcode one below, so an empty result
            ' empties TxtCode1.
            TxtCode1.Text = myFormParameterStrA
        End If
        If RadioButton7.Checked = True Then                             ' Stcode
            Dim myForm As New Frm_seekstcode
            myForm.Location = New System.Drawing.Point(129, 101)
            myForm.ShowDialog(Me)
            myForm.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton9.Checked = True Then                             ' Arcode
            Dim myForm As New Frm_seekarcode
            myForm.Location = New System.Drawing.Point(129, 101)
            myForm.ShowDialog(Me)
            myForm.Dispose()
            ShowData(myFormParameterStrA)
        End If
        If RadioButton11.Checked = True Then                             ' Arcode
            Dim myForm As New Frm_seekarcode
            myForm.Location = New System.Drawing.Point(129, 101)
            myForm.ShowDialog(Me)
            myForm.Dispose()
            ' The length check keeps an empty result from overwriting a code already in the box.
            If myFormParameterStrA.Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only options 6 and 11 use a second code, so BtnSeek2 does nothing while any other option is
    ''' checked.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        If RadioButton6.Checked = True Then                             ' Personcode
            Dim myForm As New Frm_seekpersoncode
            myForm.Location = New System.Drawing.Point(129, 101)
            myForm.ShowDialog(Me)
            myForm.Dispose()
            TxtCode2.Text = myFormParameterStrA
        End If
        If RadioButton11.Checked = True Then                             ' Arcode
            Dim myForm As New Frm_seekarcode
            myForm.Location = New System.Drawing.Point(129, 101)
            myForm.ShowDialog(Me)
            myForm.Dispose()
            If myFormParameterStrA.Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ' Binds the seek code as a command parameter and returns its placeholder
    '
    Private Function SeekParam(ByVal SeekCode As String) As String
        ' Leaves exactly one parameter on myCmd, so it must be called after ShowData has created
        ' the command for the current provider.
        myCmd.Parameters.Clear()
        Dim Param As Object = myCmd.CreateParameter()
        Param.ParameterName = "@SeekCode"
        Param.Value = SeekCode
        myCmd.Parameters.Add(Param)
        ' OleDb binds parameters by position and expects a bare ? marker, while SqlClient and
        ' MySql match the @SeekCode name; with SeekCode ABC under type 0 the query becomes Where
        ' Personcode=? with ABC bound to it.
        If myDatabasetype = 0 Then Return "?"
        Return "@SeekCode"
    End Function

    ' Shows results
    '
    Private Sub ShowData(ByVal SeekCode As String)
        ' An empty code means there is nothing to look up, so no connection is opened and the
        ' display is left as it is.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        ' Type 0 is Access over OleDb, 1 is SqlClient and 2 is MySql; a new connection and command
        ' are built on each call for the configured type.
        Select Case myDatabasetype
            Case 0                                                  ' Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim SqlStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton5.Checked = True Then                             ' Personcode
                SqlStr = "Select * From Personcode Where Personcode=" & SeekParam(SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' Only the first row is read, and HasRows tells whether the query matched at all;
                ' a miss clears both the code box and the description.
                mySqldr.Read()
                If mySqldr.HasRows = True Then

                    ' The code box is rewritten with the stored value, so it shows the code as
                    ' saved in Personcode rather than as it was passed in.
                    TxtCode1.Text = mySqldr.Item("Personcode")

                    If mySqldr.Item("Personname") <> "" Then
                        ' Title and name are joined with a space, so Mr and Smith give Mr Smith.
                        LabelDes.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                    Else
                        LabelDes.Text = ""
                    End If

                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                ' The reader is closed before any later branch runs another query on the same
                ' connection.
                mySqldr.Close()
            End If

            If RadioButton7.Checked = True Then                             ' Stcode
                SqlStr = "Select * From Stcode Where Stcode=" & SeekParam(SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then

                    TxtCode1.Text = mySqldr.Item("Stcode")

                    If mySqldr.Item("Stdes") <> "" Then
                        LabelDes.Text = mySqldr.Item("Stdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If

                mySqldr.Close()
            End If

            If RadioButton9.Checked = True Then                             ' Arcode
                SqlStr = "Select * From Arcode Where Arcode=" & SeekParam(SeekCode)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Arcode")
                    ' Convert.ToString turns a database null into an empty string, so a missing
                    ' Arname gives an empty description.
                    If Convert.ToString(mySqldr.Item("Arname")) <> "" Then
                        LabelDes.Text = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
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
        Catch Myerror As Exception
            ' Any failure while opening, querying or reading shows a warning with the mErrorMsg
            ' prefix. The connection is then closed, and the boxes keep whatever had been written
            ' before the failure.
            MessageBox.Show(mErrorMsg & Myerror.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ' Exits the Form
    '
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ' Prints the Form
    '
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' The letter P goes to PrintData.
        PrintData("P")
    End Sub

    ''' <summary>
    ''' Uses the same PrintData routine as the print button but passes the letter D.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
