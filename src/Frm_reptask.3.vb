' Looks up the code the user typed in the table picked by the form's radio buttons, and shows that
' code with its description; toolbar clicks either close the form or call PrintData with a mode
' letter. ShowData builds a new connection and command for the provider named by myDatabasetype.
' It binds the code as the single parameter and runs one query for each checked radio button over
' that connection, writing the results into TxtCode1 and LabelDes. The shared fields myConn, myCmd
' and mySqldr are replaced on each call.
Partial Public Class Frm_reptask
    Inherits System.Windows.Forms.Form

    Private Sub ShowData(ByVal SeekCode As String)
        Dim SqlStr As String

        ' An empty code returns before any connection is made, so the text box and label keep
        ' their current contents.
        If SeekCode.Length = 0 Then Exit Sub

        ' There is no Case Else: a value other than these three leaves myConn and myCmd holding
        ' whatever they held from an earlier call.
        Select Case myDatabasetype
            Case EnumDatabaseType.OleDb
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case EnumDatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case EnumDatabaseType.Mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        SqlStr = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position, while SqlClient and MySQL match the named
            ' marker "@SeekCode". The parameter is always named "@SeekCode", so the one value
            ' binds under either form.
            Dim ParamMark As String
            If myDatabasetype = EnumDatabaseType.OleDb Then
                ParamMark = "?"
            Else
                ParamMark = "@SeekCode"
            End If
            ' The parameter is held as Object and its properties are set through late binding, so
            ' one path serves all three command types.
            Dim SeekParam As Object = myCmd.CreateParameter()
            SeekParam.ParameterName = "@SeekCode"
            SeekParam.Value = SeekCode
            ' Clearing leaves the command with exactly one parameter, matching the single
            ' placeholder in each query below.
            myCmd.Parameters.Clear()
            myCmd.Parameters.Add(SeekParam)

            ' These blocks are separate Ifs, not ElseIf. If several radio buttons are checked,
            ' each query runs in turn and the last one's result is what TxtCode1 and LabelDes
            ' show.
            If RadioButton4.Checked Then
                'セクターコード----------------------------------------------------------------
                SqlStr = "Select * From Arsectorcode " _
                       & "Where Arsectorcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader()
                End With
                ' Only the first matching row is used. When no row matches, HasRows is False and
                ' both the code box and the description label are cleared.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Arsectorcode")
                    ' セクターのDescriptionを取得。
                    If mySqldr("Arsectordes") <> "" Then
                        LabelDes.Text = mySqldr("Arsectordes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            If RadioButton6.Checked Then
                'タスクコード----------------------------------------------------------------
                SqlStr = "Select * From Taskcode " _
                       & "Where Taskcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Taskcode")
                    ' タスクのDescriptionを取得。
                    If mySqldr("Taskdes") <> "" Then
                        LabelDes.Text = mySqldr("Taskdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            If RadioButton7.Checked Then
                'クライアントコード----------------------------------------------------------------
                SqlStr = "Select * From Personcode " _
                       & "Where Personcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Personcode")
                    ' クライアントのDescriptionを取得。
                    If mySqldr("Personname") <> "" Then
                        ' The title is shown only when Personname is non-empty, joined by one
                        ' space; for example, title "A" and name "B" give "A B".
                        LabelDes.Text = mySqldr("Persontitle") & " " & mySqldr("Personname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mySqldr.Close()
            End If

            ' This runs the same Personcode lookup as the RadioButton7 block, so both choices fill
            ' the controls the same way.
            If RadioButton11.Checked Then
                'クライアントコード----------------------------------------------------------------
                SqlStr = "Select * From Personcode " _
                       & "Where Personcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Personcode")
                    ' クライアントのDescriptionを取得。
                    If mySqldr("Personname") <> "" Then
                        LabelDes.Text = mySqldr("Persontitle") & " " & mySqldr("Personname")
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
            ' A failure shows mErrorMsg followed by the exception text. The controls keep whatever
            ' earlier blocks already wrote, and the connection is closed here because the Close in
            ' the Try is skipped.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' The Print and Design buttons share PrintData and differ only in the letter passed, "P"
        ' here and "D" below.
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class
