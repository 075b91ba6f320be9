' Looks up an appointment record by document number and copies its customer fields into the form's
' text boxes and province combo. It also wires the customer-code button and the code box's Leave
' event to ShowArcode. ShowArappoint builds its connection and command from the shared
' myDatabasetype, myStrConn, myConn, myCmd and mySqldr values. It picks the query by myUserLevel:
' level "A" reads the head table directly, and any other level reads a view filtered by the
' current user.
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------
    'แสดงรายละเอียดลูกค้า
    '--------------------------------------------------------------------------  
    Private Sub ShowArappoint(ByVal SeekCode As String)
        Dim strSql As String
        Dim pDocno As String
        Dim pUser As String

        ' An empty code returns before any connection or command is created.
        If SeekCode.Length = 0 Then Exit Sub

        ' Case 0 is OleDb, case 1 is SqlClient and case 2 is MySQL, and each pairs a matching
        ' connection and command.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select

        ' OleDb binds positional "?" markers in the order parameters are added, while the other
        ' providers bind by name.
        If myDatabasetype = 0 Then
            pDocno = "?"
            pUser = "?"
        Else
            pDocno = "@Docno"
            pUser = "@Personcode"
        End If

        strSql = ""
        Try
            With myConn
                ' The connection is closed first if it is still open, because the connection
                ' string can only be assigned while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            If myUserLevel = "A" Then
                ' For type 1 the text becomes "Select * From Arappointhead Where Docno=@Docno ".
                strSql = "Select * From Arappointhead Where Docno=" & pDocno & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Parameters.AddWithValue(pDocno, SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' Only the first returned row is read, and later rows with the same Docno are
                ' ignored.
                mySqldr.Read()
                ' If no row matches, the fields keep their earlier values.
                If mySqldr.HasRows = True Then
                    TxtRefdoc.Text = mySqldr.Item("Docno")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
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
                End If
                mySqldr.Close()

            Else
                ' A row is visible if it belongs to myUserCode or has Policylevel '1'.
                strSql = "Select * From View_arappointpolicy Where (Personcode=" & pUser & " Or Policylevel='1') "
                strSql = strSql & " And Docno=" & pDocno & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    ' The user parameter must be added before Docno so that the two OleDb "?"
                    ' markers line up with the SQL text.
                    .Parameters.AddWithValue(pUser, myUserCode)
                    .Parameters.AddWithValue(pDocno, SeekCode)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtRefdoc.Text = mySqldr.Item("Docno")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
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
                Else
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()
            End If


            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Any failure, including a null column that cannot be assigned to Text, is reported
            ' with the mErrorMsg prefix and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArcode.Click
        Dim myfrm As New Frm_seekarcode
        ' The lookup dialog opens modally at a fixed point relative to the screen.
        myfrm.Location = New System.Drawing.Point(129, 101)
        myfrm.ShowDialog(Me)
        myfrm.Dispose()

        ' After the dialog closes, the shared myFormParameterStrA is passed to ShowArcode.
        ShowArcode(myFormParameterStrA)
        TxtArcode.Focus()
    End Sub

    '--------------------------------------------------------------------------------------
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        ' Leaving the box re-runs the lookup with whatever code was typed, so a manual edit is
        ' also loaded.
        ShowArcode(TxtArcode.Text)
    End Sub

End Class
