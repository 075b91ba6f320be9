' Loads one call-center document, chosen by its code, into this form. It opens a new connection
' for the provider that myDatabasetype selects and reads the header row into the edit controls. It
' then fills the detail, policy and file grids, and finally highlights BtnTrack when tracking rows
' refer to the document. Level "A" users read the header from Callcenterhead, while other users
' read it from View_callcenterpolicy and only see rows that are theirs or have policy level '1'.
' All queries run in turn on the shared myConn, so each reader is closed before the next command
' or fill, and any exception is shown in a message box.
Imports AldeVio.myModule
Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form
    Private Sub ShowCallcenter(ByVal SeekCode As String)
        ' An empty code returns at once and leaves every control untouched. A Nothing code fails
        ' on .Length here, before the Try is entered.
        If SeekCode.Length = 0 Then Exit Sub
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL, and new connection and command objects are
        ' made on each call. Any other value keeps whatever myConn and myCmd already hold.
        Select Case myDatabasetype
            Case 0 : myConn = New System.Data.OleDb.OleDbConnection : myCmd = New System.Data.OleDb.OleDbCommand
            Case 1 : myConn = New System.Data.SqlClient.SqlConnection : myCmd = New System.Data.SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection : myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""
        ' OleDb binds parameters by position with "?", while the other two providers bind by name.
        ' For 0 the head query becomes "Docno=? " and for 1 or 2 it becomes "Docno=@Docno ", so
        ' only the order of AddWithValue calls matters for OleDb.
        Dim pDocno As String = If(myDatabasetype = 0, "?", "@Docno")
        Dim pUser As String = If(myDatabasetype = 0, "?", "@Personcode")

        Try
            With myConn
                ' Closing first is needed because ConnectionString cannot be set while the
                ' connection is open.
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn : .Open()
            End With

            ' Level "A" reads any document. Every other level goes through the view, which limits
            ' it to documents whose Personcode is the current user or whose Policylevel is '1'.
            If myUserLevel = "A" Then

                'head
                mySQL = "Select * From Callcenterhead Where Docno=" & pDocno & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' Read moves onto the first row so Item can be used, HasRows tells whether Docno
                ' matched, and only that first row is used.
                mySqldr.Read()
                ' When no header matches, the controls and grids keep their previous contents, but
                ' the code still goes on to the Track check below.
                If mySqldr.HasRows = True Then
                    Me.Text = SetMode(mFormtext, "Edit")

                    TxtDocno.Text = mySqldr.Item("Docno")
                    ' Values go straight from the reader into the controls, so each column must
                    ' convert to the control's type. A DBNull here raises an exception that ends
                    ' in the Catch message, with the later fields left unset.
                    TxtDays.DateTime = mySqldr.Item("Days")
                    TxtTimes.Text = mySqldr.Item("Times")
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
                    TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                    TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                    TxtArlevelcode.Text = mySqldr.Item("Arlevelcode")
                    TxtArleveldes.Text = mySqldr.Item("Arleveldes")

                    TxtMediacode.Text = mySqldr.Item("Mediacode")
                    TxtMediades.Text = mySqldr.Item("Mediades")

                    TxtContactcode.Text = mySqldr.Item("Contactcode")
                    TxtContactdes.Text = mySqldr.Item("Contactdes")
                    ComboContactdepartment.Text = mySqldr.Item("Contactdepartment")

                    TxtProblemcode.Text = mySqldr.Item("Problemcode")
                    TxtProblemdes.Text = mySqldr.Item("Problemdes")

                    TxtPersoncodecontact.Text = mySqldr.Item("Personcodecontact")
                    TxtPersonnamecontact.Text = mySqldr.Item("Personnamecontact")
                    ComboCallstatus.Text = mySqldr.Item("Callstatus")
                    ComboRemote.Text = mySqldr.Item("Remoteservice")
                    ' Urgent "1", "2" or "3" maps to list index 0, 1 or 2. Any other value leaves
                    ' ComboUrgent's current selection in place.
                    If mySqldr.Item("Urgent") = "1" Then
                        ComboUrgent.SelectedIndex = 0
                    ElseIf mySqldr.Item("Urgent") = "2" Then
                        ComboUrgent.SelectedIndex = 1
                    ElseIf mySqldr.Item("Urgent") = "3" Then
                        ComboUrgent.SelectedIndex = 2
                    End If
                    ' Only "1" selects index 0, and every other Policylevel value, empty included,
                    ' selects index 1.
                    If mySqldr.Item("Policylevel") = "1" Then
                        ComboPolicylevel.SelectedIndex = 0
                    Else
                        ComboPolicylevel.SelectedIndex = 1
                    End If

                    ' The reader is closed here so the connection is free for the adapters below,
                    ' which run new commands on it.
                    mySqldr.Close()

                    ' Ordering by CallItem makes the grid list call items in sequence.
                    mySQL = "Select * From Callcenterdetail Where Docno=" & pDocno & " Order By CallItem"
                    'detail
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New System.Data.OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mySQL, myConn)
                        Case 1 : myAdapter = New System.Data.SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mySQL, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                    End Select
                    ' Each adapter has its own new command, so the Docno parameter is added again.
                    ' Fill runs on the already open myConn and leaves it open for the next query.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                    ' A new DataSet per grid keeps each grid bound to a table that later fills do
                    ' not touch.
                    Dim newDataSet As New DataSet
                    myAdapter.Fill(newDataSet, "Callcenterdetail")

                    GridControlDetail.DataSource = newDataSet.Tables("Callcenterdetail")

                    'policy
                    mySQL = "Select * From Callcenterpolicy Where Docno=" & pDocno
                    ' The provider switch repeats for each grid because myAdapter is replaced by a
                    ' new adapter and command for every query.
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New System.Data.OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mySQL, myConn)
                        Case 1 : myAdapter = New System.Data.SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mySQL, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                    newDataSet = New DataSet
                    myAdapter.Fill(newDataSet, "Callcenterpolicy")

                    GridControlPolicy.DataSource = newDataSet.Tables("Callcenterpolicy")

                    'file
                    mySQL = "Select * From Callcenterfile Where Docno=" & pDocno & " "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New System.Data.OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mySQL, myConn)
                        Case 1 : myAdapter = New System.Data.SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mySQL, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                    newDataSet = New DataSet
                    myAdapter.Fill(newDataSet, "Callcenterfile")

                    ' The grids are bound only when a header row was found, so an unknown Docno
                    ' never replaces their contents.
                    GridControlFile.DataSource = newDataSet.Tables("Callcenterfile")

                End If

                ' This close covers the no-match case, where the reader was still open, and is
                ' harmless after the close above.
                mySqldr.Close()

            Else
                'user ทั่วไป
                mySQL = "Select * From View_callcenterpolicy Where (Personcode=" & pUser & " Or Policylevel='1') "
                ' For OleDb this gives "(Personcode=? Or Policylevel='1') And Docno=?", so
                ' Personcode must be added before Docno.
                mySQL = mySQL & " And Docno=" & pDocno & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Personcode", myUserCode)
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                ' This branch fills the same header fields as the admin branch except Callstatus
                ' and Remoteservice, which it leaves as they are.
                If mySqldr.HasRows = True Then
                    Me.Text = SetMode(mFormtext, "Edit")

                    TxtDocno.Text = mySqldr.Item("Docno")
                    TxtDays.DateTime = mySqldr.Item("Days")
                    TxtTimes.Text = mySqldr.Item("Times")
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
                    TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                    TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                    TxtArlevelcode.Text = mySqldr.Item("Arlevelcode")
                    TxtArleveldes.Text = mySqldr.Item("Arleveldes")

                    TxtMediacode.Text = mySqldr.Item("Mediacode")
                    TxtMediades.Text = mySqldr.Item("Mediades")

                    TxtContactcode.Text = mySqldr.Item("Contactcode")
                    TxtContactdes.Text = mySqldr.Item("Contactdes")
                    ComboContactdepartment.Text = mySqldr.Item("Contactdepartment")

                    TxtProblemcode.Text = mySqldr.Item("Problemcode")
                    TxtProblemdes.Text = mySqldr.Item("Problemdes")

                    TxtPersoncodecontact.Text = mySqldr.Item("Personcodecontact")
                    TxtPersonnamecontact.Text = mySqldr.Item("Personnamecontact")

                    If mySqldr.Item("Urgent") = "1" Then
                        ComboUrgent.SelectedIndex = 0
                    ElseIf mySqldr.Item("Urgent") = "2" Then
                        ComboUrgent.SelectedIndex = 1
                    ElseIf mySqldr.Item("Urgent") = "3" Then
                        ComboUrgent.SelectedIndex = 2
                    End If
                    If mySqldr.Item("Policylevel") = "1" Then
                        ComboPolicylevel.SelectedIndex = 0
                    Else
                        ComboPolicylevel.SelectedIndex = 1
                    End If

                    mySqldr.Close()

                    ' This detail query has no Order By, so rows appear in whatever order the
                    ' database returns.
                    mySQL = "Select * From Callcenterdetail Where Docno=" & pDocno & " "
                    'detail
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New System.Data.OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mySQL, myConn)
                        Case 1 : myAdapter = New System.Data.SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mySQL, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                    Dim newDataSet As New DataSet
                    myAdapter.Fill(newDataSet, "Callcenterdetail")

                    GridControlDetail.DataSource = newDataSet.Tables("Callcenterdetail")


                    'policy
                    mySQL = "Select * From Callcenterpolicy Where Docno=" & pDocno & " "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New System.Data.OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mySQL, myConn)
                        Case 1 : myAdapter = New System.Data.SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mySQL, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                    newDataSet = New DataSet
                    myAdapter.Fill(newDataSet, "Callcenterpolicy")

                    GridControlPolicy.DataSource = newDataSet.Tables("Callcenterpolicy")

                    'file
                    mySQL = "Select * From Callcenterfile Where Docno=" & pDocno & " "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New System.Data.OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mySQL, myConn)
                        Case 1 : myAdapter = New System.Data.SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mySQL, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                    newDataSet = New DataSet
                    myAdapter.Fill(newDataSet, "Callcenterfile")

                    GridControlFile.DataSource = newDataSet.Tables("Callcenterfile")
                Else
                    ' An unknown Docno, or a document this user may not see, ends the call here
                    ' with the connection closed and the Track button unchanged.
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()
            End If
            ' On both paths that reach here the reader is already closed, and closing it again is
            ' harmless.
            mySqldr.Close()

            'check Track
            mySQL = "Select * From Trackhead Where Refdoc=" & pDocno

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                ' Track rows match on Refdoc, but pDocno supplies the placeholder text, so the
                ' "@Docno" parameter binds for every provider.
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' Any Trackhead row referring to this document turns the button bold red. Having none
            ' resets it to regular black, so the previous document's style does not carry over.
            If mySqldr.HasRows = True Then
                ' A new Font is built from the current one because a Font's style cannot be
                ' changed in place.
                BtnTrack.Font = New Font(BtnTrack.Font, FontStyle.Bold)
                BtnTrack.ForeColor = Color.Red
            Else
                BtnTrack.Font = New Font(BtnTrack.Font, FontStyle.Regular)
                BtnTrack.ForeColor = Color.Black
            End If
            mySqldr.Close()

            ' The connection is opened and closed within this call, so none stays open between
            ' documents.
            myConn.Close()
        Catch ex As Exception
            ' The message is mErrorMsg followed by the exception text, and the close that follows
            ' runs whichever step failed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
End Class
