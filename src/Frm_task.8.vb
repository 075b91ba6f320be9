' Loads a task into this form by looking it up through its reference document. One header row
' fills the text boxes and combo boxes, and three related tables fill the detail, policy and file
' grids. The database kind in myDatabaseType picks the provider classes for the shared myConn,
' myCmd, mySqldr and myAdapter fields, and it also picks the parameter marker style written into
' the SQL. The header must be read first, because the Docno it puts in TxtDocno is the key for all
' three grid queries. A user level of "A" reads Taskhead directly, while any other level reads
' View_taskpolicy, filtered to the current user or to rows with policy level 1.
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches the Refdoc column for SeekCode. When no matching header is found, the controls are
    ''' left as they were and no message is shown.
    ''' </summary>
    Private Sub ShowRefTask(ByVal SeekCode As String)
        ' An empty code returns before any connection or command is created.
        If SeekCode.Length = 0 Then : Exit Sub : End If
        'Default
        Select Case myDatabaseType
            ' Each case builds a fresh connection and command of that provider's own type, so
            ' parameters added on an earlier call are not carried into this command. A value
            ' outside these three cases leaves myConn and myCmd as they were.
            Case enumDatabase.oleDB
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case enumDatabase.SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case enumDatabase.Mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim ArSQL As String = ""
        Dim ds As DataSet
        Dim UserMark As String = "@Usercode"
        Dim SeekMark As String = "@Seekcode"
        Dim DocMark As String = "@Docno"
        ' OleDb uses positional "?" markers, so its parameters bind in the order they are added
        ' and their names are ignored. SqlClient and MySQL bind by the "@" names, which must match
        ' the names given to AddWithValue below.
        If myDatabaseType = enumDatabase.oleDB Then
            UserMark = "?"
            SeekMark = "?"
            DocMark = "?"
        End If
        Try
            With myConn
                ' A connection string can only be changed while the connection is closed, so an
                ' open connection is closed before the new string is assigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'ShowData
            If myUserLevel = "A" Then
                ' Level "A" sees any task with this reference document. The query has one marker,
                ' so one parameter covers every provider.
                ArSQL = "Select * From Taskhead Where Refdoc=" & SeekMark & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ArSQL
                    .Connection = myConn
                    .Parameters.AddWithValue("@Seekcode", SeekCode)
                    ' The reader lives in the shared mySqldr field and stays open on myConn until
                    ' it is closed before the grid queries.
                    mySqldr = .ExecuteReader
                End With
                ' Only the first returned row is used: Read moves onto it, and HasRows then tells
                ' whether the query matched anything at all.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    Me.Text = SetMode(mFormtext, "Edit")
                    ' Column values go straight into the controls. A DBNull in any of them makes
                    ' the conversion fail, which jumps to the Catch and leaves the form partly
                    ' filled.
                    Me.TxtDocno.Text = mySqldr.Item("Docno")
                    Me.TxtDays.DateTime = mySqldr.Item("Days")
                    Me.TxtDateline.DateTime = mySqldr.Item("Dateline")
                    ' The update date is set to the current time instead of being read from the
                    ' row.
                    Me.TxtDateupdate.DateTime = Date.Now
                    ' Only Refdoctype "1" selects the first entry; every other value selects the
                    ' second.
                    If mySqldr.Item("Refdoctype") = "1" Then
                        Me.ComboRefdoctype.SelectedIndex = 0
                    Else
                        Me.ComboRefdoctype.SelectedIndex = 1
                    End If
                    Me.TxtRefdoc.Text = mySqldr.Item("Refdoc")
                    Me.TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    Me.TxtArsectordes.Text = mySqldr.Item("Arsectordes")
                    Me.TxtArcode.Text = mySqldr.Item("Arcode")
                    Me.TxtArtitle.Text = mySqldr.Item("Artitle")
                    Me.TxtArname.Text = mySqldr.Item("Arname")
                    Me.TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    Me.TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    Me.ComboArprovince.Text = mySqldr.Item("Arprovince")
                    Me.TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    Me.TxtArtel.Text = mySqldr.Item("Artel")
                    Me.TxtArmobile.Text = mySqldr.Item("Armobile")
                    Me.TxtArfax.Text = mySqldr.Item("Arfax")
                    Me.TxtArmail.Text = mySqldr.Item("Armail")
                    Me.TxtArweb.Text = mySqldr.Item("Arweb")
                    Me.TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                    Me.TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                    Me.TxtTaskcode.Text = mySqldr.Item("Taskcode")
                    Me.TxtTaskdes.Text = mySqldr.Item("Taskdes")
                    Me.ComboTaskdepartment.Text = mySqldr.Item("Taskdepartment")
                    Me.TxtTasksubject.Text = mySqldr.Item("Tasksubject")

                    ' Urgent codes "1" to "3" map to indexes 0 to 2; for example, "2" selects
                    ' index 1. Any other code leaves the combo on whatever it showed before.
                    If mySqldr.Item("Urgent") = "1" Then
                        Me.ComboUrgent.SelectedIndex = 0
                    Else
                        If mySqldr.Item("Urgent") = "2" Then
                            Me.ComboUrgent.SelectedIndex = 1
                        Else
                            If mySqldr.Item("Urgent") = "3" Then
                                Me.ComboUrgent.SelectedIndex = 2
                            End If
                        End If
                    End If

                    ' Task status codes "1" to "5" map to indexes 0 to 4 the same way, so "4"
                    ' selects index 3. Codes outside that range keep the previous selection.
                    If mySqldr.Item("Taskstatus") = "1" Then
                        Me.ComboTaskstatus.SelectedIndex = 0
                    Else
                        If mySqldr.Item("Taskstatus") = "2" Then
                            Me.ComboTaskstatus.SelectedIndex = 1
                        Else
                            If mySqldr.Item("Taskstatus") = "3" Then
                                Me.ComboTaskstatus.SelectedIndex = 2
                            Else
                                If mySqldr.Item("Taskstatus") = "4" Then
                                    Me.ComboTaskstatus.SelectedIndex = 3
                                Else
                                    If mySqldr.Item("Taskstatus") = "5" Then
                                        Me.ComboTaskstatus.SelectedIndex = 4
                                    End If
                                End If
                            End If
                        End If
                    End If
                    Me.TxtPercentcomplete.Text = mySqldr.Item("Percentcomplete")
                    ' As with Refdoctype, only "1" gives index 0 and every other value gives index
                    ' 1.
                    If mySqldr.Item("Policylevel") = "1" Then
                        Me.ComboPolicylevel.SelectedIndex = 0
                    Else
                        Me.ComboPolicylevel.SelectedIndex = 1
                    End If

                    ' The reader is closed here because the grid queries run next on the same open
                    ' connection. SqlClient and the MySQL provider refuse a second command on a
                    ' connection that still has an open reader.
                    mySqldr.Close()
                    ' Detail rows are keyed by the Docno just placed in TxtDocno, not by SeekCode.
                    ' In this branch their order is left to the database.
                    ArSQL = "Select * From Taskdetail Where Docno=" & DocMark
                    ' Each grid query gets a new adapter and command of the current provider's
                    ' type, bound to the already open myConn. Fill uses that open connection and
                    ' leaves it open.
                    Select Case myDatabaseType
                        Case enumDatabase.oleDB
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(ArSQL, myConn)
                        Case enumDatabase.SQLServer
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(ArSQL, myConn)
                        Case enumDatabase.Mysql
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(ArSQL, myConn)
                    End Select
                    ' One Docno parameter serves both marker styles: SqlClient and MySQL match it
                    ' to "@Docno" by name, while OleDb binds it to the single "?".
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                    ' A new DataSet per grid means each grid is bound to its own table rather than
                    ' one shared with the other grids.
                    ds = New DataSet
                    myAdapter.Fill(ds, "Taskdetail")
                    Me.GridControlDetail.DataSource = ds.Tables("Taskdetail")
                    '................................................
                    ArSQL = "Select * From Taskpolicy Where Docno=" & DocMark
                    ' Policy rows for the same document are fetched exactly like the detail rows
                    ' and bound to the policy grid.
                    Select Case myDatabaseType
                        Case enumDatabase.oleDB
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(ArSQL, myConn)
                        Case enumDatabase.SQLServer
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(ArSQL, myConn)
                        Case enumDatabase.Mysql
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(ArSQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                    ds = New DataSet
                    myAdapter.Fill(ds, "Taskpolicy")
                    Me.GridControlPolicy.DataSource = ds.Tables("Taskpolicy")
                    '................................................
                    ArSQL = "Select * From Taskfile Where Docno=" & DocMark & " "
                    ' File rows for the same document follow the same pattern and fill the file
                    ' grid.
                    Select Case myDatabaseType
                        Case enumDatabase.oleDB
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(ArSQL, myConn)
                        Case enumDatabase.SQLServer
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(ArSQL, myConn)
                        Case enumDatabase.Mysql
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(ArSQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)

                    ds = New DataSet
                    myAdapter.Fill(ds, "Taskfile")
                    Me.GridControlFile.DataSource = ds.Tables("Taskfile")
                End If
                ' On the level "A" no-match path, this is where the reader gets closed.
                mySqldr.Close()
            Else
                ' Other levels see a task only when their own user code is the row's Personcode or
                ' the row's Policylevel is '1'. For example, with OleDb, user "U1" and code "R9",
                ' the text becomes "...Where (Personcode=? Or Policylevel='1')  And Refdoc=? ",
                ' and "U1" then "R9" bind to the two markers in that order.
                ArSQL = "Select * From View_taskpolicy Where (Personcode=" & UserMark & " Or Policylevel='1') "
                ArSQL = ArSQL + " And Refdoc=" & SeekMark & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = ArSQL
                    .Connection = myConn
                    ' The add order must follow the marker order in the SQL, user code first and
                    ' reference second, because OleDb binds by position.
                    .Parameters.AddWithValue("@Usercode", myUserCode)
                    .Parameters.AddWithValue("@Seekcode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' This is the same first-row-only read as in the level "A" branch, but over the
                ' filtered view.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    Me.Text = SetMode(mFormtext, "Edit")
                    Me.TxtDocno.Text = mySqldr.Item("Docno")
                    Me.TxtDays.DateTime = mySqldr.Item("Days")
                    Me.TxtDateline.DateTime = mySqldr.Item("Dateline")
                    ' As above, the update date takes the current time, not a stored value.
                    Me.TxtDateupdate.DateTime = Date.Now
                    If mySqldr.Item("Refdoctype") = "1" Then
                        Me.ComboRefdoctype.SelectedIndex = 0
                    Else
                        Me.ComboRefdoctype.SelectedIndex = 1
                    End If
                    Me.TxtRefdoc.Text = mySqldr.Item("Refdoc")
                    Me.TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    Me.TxtArsectordes.Text = mySqldr.Item("Arsectordes")
                    Me.TxtArcode.Text = mySqldr.Item("Arcode")
                    Me.TxtArtitle.Text = mySqldr.Item("Artitle")
                    Me.TxtArname.Text = mySqldr.Item("Arname")
                    Me.TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    Me.TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    Me.ComboArprovince.Text = mySqldr.Item("Arprovince")
                    Me.TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    Me.TxtArtel.Text = mySqldr.Item("Artel")
                    Me.TxtArmobile.Text = mySqldr.Item("Armobile")
                    Me.TxtArfax.Text = mySqldr.Item("Arfax")
                    Me.TxtArmail.Text = mySqldr.Item("Armail")
                    Me.TxtArweb.Text = mySqldr.Item("Arweb")
                    Me.TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                    Me.TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                    Me.TxtTaskcode.Text = mySqldr.Item("Taskcode")
                    Me.TxtTaskdes.Text = mySqldr.Item("Taskdes")
                    Me.ComboTaskdepartment.Text = mySqldr.Item("Taskdepartment")
                    Me.TxtTasksubject.Text = mySqldr.Item("Tasksubject")

                    If mySqldr.Item("Urgent") = "1" Then
                        Me.ComboUrgent.SelectedIndex = 0
                    Else
                        If mySqldr.Item("Urgent") = "2" Then
                            Me.ComboUrgent.SelectedIndex = 1
                        Else
                            If mySqldr.Item("Urgent") = "3" Then
                                Me.ComboUrgent.SelectedIndex = 2
                            End If
                        End If
                    End If

                    If mySqldr.Item("Taskstatus") = "1" Then
                        Me.ComboTaskstatus.SelectedIndex = 0
                    Else
                        If mySqldr.Item("Taskstatus") = "2" Then
                            Me.ComboTaskstatus.SelectedIndex = 1
                        Else
                            If mySqldr.Item("Taskstatus") = "3" Then
                                Me.ComboTaskstatus.SelectedIndex = 2
                            Else
                                If mySqldr.Item("Taskstatus") = "4" Then
                                    Me.ComboTaskstatus.SelectedIndex = 3
                                Else
                                    If mySqldr.Item("Taskstatus") = "5" Then
                                        Me.ComboTaskstatus.SelectedIndex = 4
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' Percentcomplete is shown as text, with no range check on the value read.
                    Me.TxtPercentcomplete.Text = mySqldr.Item("Percentcomplete")
                    If mySqldr.Item("Policylevel") = "1" Then
                        Me.ComboPolicylevel.SelectedIndex = 0
                    Else
                        Me.ComboPolicylevel.SelectedIndex = 1
                    End If

                    ' The reader is closed before the grid queries reuse myConn, for the same
                    ' reason as in the level "A" branch.
                    mySqldr.Close()
                    ' Unlike the level "A" branch, detail rows here come back sorted by Taskitem.
                    ArSQL = "Select * From Taskdetail Where Docno=" & DocMark & " Order By Taskitem "
                    Select Case myDatabaseType
                        Case enumDatabase.oleDB
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(ArSQL, myConn)
                        Case enumDatabase.SQLServer
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(ArSQL, myConn)
                        Case enumDatabase.Mysql
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(ArSQL, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                    ds = New DataSet
                    myAdapter.Fill(ds, "Taskdetail")
                    Me.GridControlDetail.DataSource = ds.Tables("Taskdetail")
                    '................................................
                    ArSQL = "Select * From Taskpolicy Where Docno=" & DocMark & " "
                    Select Case myDatabaseType
                        Case enumDatabase.oleDB
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(ArSQL, myConn)
                        Case enumDatabase.SQLServer
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(ArSQL, myConn)
                        Case enumDatabase.Mysql
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(ArSQL, myConn)
                    End Select
                    ' Bound to the Docno already in TxtDocno, so policy rows follow the header
                    ' just loaded.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                    ds = New DataSet
                    myAdapter.Fill(ds, "Taskpolicy")
                    Me.GridControlPolicy.DataSource = ds.Tables("Taskpolicy")
                    '................................................
                    ArSQL = "Select * From Taskfile Where Docno=" & DocMark & " "
                    Select Case myDatabaseType
                        Case enumDatabase.oleDB
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(ArSQL, myConn)
                        Case enumDatabase.SQLServer
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(ArSQL, myConn)
                        Case enumDatabase.Mysql
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(ArSQL, myConn)
                    End Select
                    ' As with the other grids, this is bound by name for SqlClient and MySQL and
                    ' by position for OleDb.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                    ds = New DataSet
                    myAdapter.Fill(ds, "Taskfile")
                    Me.GridControlFile.DataSource = ds.Tables("Taskfile")
                Else
                    ' No task is visible to this user, so the reader and connection are closed and
                    ' the method returns without touching the controls or showing a message.
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()
            End If
            ' The normal path ends with the connection closed. The grids keep their filled
            ' DataTables, which need no open connection.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Any failure, from opening the connection to converting a column value, is shown as
            ' mErrorMsg followed by the exception text, and then the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
