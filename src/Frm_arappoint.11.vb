' Loads one Arcode record and its contact into this form's fields, and opens the record's web
' address on request. ShowArcode creates a fresh connection and command for the provider chosen by
' myDatabasetype. It builds its SQL with ParamMark and binds values with AddSeekParameter. It then
' copies the first matching row into the text boxes. Users at level "A" read the Arcode table
' directly, while other users read View_arcodepolicy filtered by their own person code or a
' level-1 policy. The shared fields myConn, myCmd and mySqldr are reused by every query, so each
' reader is closed before the next command runs.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    Private Function ParamMark(ByVal ParamName As String) As String
        If myDatabasetype = EnuMyDatabasetype.MSAccess Then Return "?"
        Return "@" & ParamName
    End Function

    ''' <summary>
    ''' Binds a value to the shared myCmd under "@" plus the name for every provider; with Access
    ''' the name is ignored and only position counts, so calls must follow the order of the markers
    ''' in the SQL.
    ''' </summary>
    Private Sub AddSeekParameter(ByVal ParamName As String, ByVal ParamValue As Object)
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & ParamName
        myParam.Value = ParamValue
        myCmd.Parameters.Add(myParam)
    End Sub

    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim mltSql As String = ""
        ' An empty code loads nothing and leaves the fields as they are.
        If SeekCode.Length = 0 Then Exit Sub
        ' Each call builds a new connection and command for the configured provider; the rest of
        ' the method reaches them only through the shared fields.
        Select Case myDatabasetype
            Case EnuMyDatabasetype.MSAccess
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case EnuMyDatabasetype.SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case EnuMyDatabasetype.MySQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If myUserLevel = "A" Then '系统管理员
                ' Level "A" users see any Arcode row, with no policy filter.
                mltSql = "Select * From Arcode Where Arcode=" & ParamMark("Arcode")

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mltSql
                    .Connection = myConn
                    .Parameters.Clear()
                    AddSeekParameter("Arcode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' Only the first row is used; HasRows tells whether the query matched anything at
                ' all.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    ComboArprovince.Text = mySqldr.Item("Arprovince")
                    TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArmobile.Text = mySqldr.Item("Armobile")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArweb.Text = mySqldr.Item("Arweb")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
                    ' The contact is looked up only while the contact name box is blank, so a name
                    ' already shown is kept.
                    If Trim(TxtArcontactname.Text).Length = 0 Then
                        ' The reader is closed before the command is reused, because the
                        ' connection stays busy while a reader is open.
                        mySqldr.Close()
                        mltSql = "Select * From Arcontact Where Arcode=" & ParamMark("Arcode")

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mltSql
                            .Connection = myConn
                            .Parameters.Clear()
                            AddSeekParameter("Arcode", SeekCode)
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                            TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                        End If
                    End If
                End If
                mySqldr.Close()
            Else
                ' Other users get a row only when a policy row names their person code or has
                ' policy level '1'. For example, code C01 with only a level-2 row for another
                ' person returns nothing, and the fields stay unchanged.
                mltSql = "Select * From View_arcodepolicy Where (Personcode=" & ParamMark("Personcode") & " Or Policylevel='1') "

                mltSql = mltSql & " And Arcode=" & ParamMark("Arcode") & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mltSql
                    .Connection = myConn
                    .Parameters.Clear()
                    ' Personcode is bound before Arcode to match the order of the markers, which
                    ' Access relies on.
                    AddSeekParameter("Personcode", myUserCode)
                    AddSeekParameter("Arcode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    ComboArprovince.Text = mySqldr.Item("Arprovince")
                    TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArmobile.Text = mySqldr.Item("Armobile")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArweb.Text = mySqldr.Item("Arweb")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
                    If Trim(TxtArcontactname.Text).Length = 0 Then
                        mySqldr.Close()
                        mltSql = "Select * From Arcontact Where Arcode=" & ParamMark("Arcode")

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mltSql
                            .Connection = myConn
                            .Parameters.Clear()
                            AddSeekParameter("Arcode", SeekCode)
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                            TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                        End If
                    End If
                End If
                ' Closes whichever reader is still open, either the code reader or the contact
                ' reader.
                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure in opening or querying is shown to the user with mErrorMsg in front, and
            ' the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLink.Click
        Try
            ' A blank web address does nothing.
            If Len(TxtArweb.Text) > 0 Then
                ' The text is handed to the shell, which opens it with the program registered for
                ' it, such as the default browser for a URL; failures are reported with
                ' mNotOpenMsg.
                Process.Start(TxtArweb.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
