' Loads one task document into the task form for editing, looked up by its document number.
' ShowTask picks an ADO.NET provider from myDatabasetype and opens the form-level connection from
' myStrConn. It then reads the header row with a data reader: users at level "A" read Taskhead
' directly, while other users read View_taskpolicy, which limits them to rows that name them or
' have policy level 1. When a header row is found, its columns fill the text and combo boxes, the
' reader is closed, and three adapters on the same open connection fill the detail, policy and
' file grids. Any exception is reported in a message box.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Imports DevComponents.AdvTree
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraCharts

Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SeekCode is the document number. The shared connection, command, reader and adapter fields
    ''' are replaced on each call, so nothing carries over between lookups except the controls'
    ''' current values.
    ''' </summary>
    Private Sub ShowTask(ByVal SeekCode As String)
        ' An empty document number returns before any connection is made, leaving the form as it
        ' was. A Nothing SeekCode would throw here, outside the Try, and reach the caller.
        If SeekCode.Length = 0 Then Exit Sub
        ' New connection and command objects are created on each call, so the command's parameter
        ' collection starts empty and the AddWithValue calls below don't pile up across calls.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mydataset As DataSet
        Dim mq As String = ""
        ' These placeholder strings are spliced into the SQL text. SqlClient and MySQL use named
        ' parameters, and OleDb uses the positional ? marker.
        Dim pDocno As String = "@Docno"
        Dim pUser As String = "@Personcode"
        ' OleDb binds parameters by position and ignores their names, so for type 0 the values
        ' must be added in the same order as the ? markers in the text.
        If myDatabasetype = 0 Then
            pDocno = "?"
            pUser = "?"
        End If
        Try
            With myConn
                ' ConnectionString can only be set on a closed connection. The field was just
                ' replaced, so this matters only when myDatabasetype matched none of the cases and
                ' an older connection object was kept.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" users can open any task straight from Taskhead. Everyone else goes through
            ' View_taskpolicy and finds the task only if a policy row carries their person code or
            ' the row's Policylevel is '1'.
            If myUserLevel = "A" Then
                mq = "Select * From Taskhead Where Docno=" & pDocno & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mq
                    .Connection = myConn
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row, and HasRows is then tested instead of Read's
                ' result. If the document doesn't exist in this branch, the fields are left
                ' unchanged and control falls through to the closing calls.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The caption is rebuilt through SetMode from mFormtext and "Edit" only once a
                    ' record is found.
                    Me.Text = SetMode(mFormtext, "Edit")
                    ' Column values go straight into String and DateTime properties, so a NULL
                    ' column fails the conversion and jumps to the Catch block, leaving the form
                    ' partly filled.
                    TxtDocno.Text = mySqldr.Item("Docno")
                    TxtDays.DateTime = mySqldr.Item("Days")
                    TxtDateline.DateTime = mySqldr.Item("Dateline")
                    ' The update date is set to the current time, not read from the record.
                    TxtDateupdate.DateTime = Date.Now

                    ' Refdoctype "1" selects the first entry, and every other value selects the
                    ' second.
                    If mySqldr.Item("Refdoctype") = "1" Then
                        ComboRefdoctype.SelectedIndex = 0
                    Else
                        ComboRefdoctype.SelectedIndex = 1
                    End If
                    TxtRefdoc.Text = mySqldr.Item("Refdoc")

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

                    TxtTaskcode.Text = mySqldr.Item("Taskcode")
                    TxtTaskdes.Text = mySqldr.Item("Taskdes")
                    ComboTaskdepartment.Text = mySqldr.Item("Taskdepartment")
                    TxtTasksubject.Text = mySqldr.Item("Tasksubject")
                    ' Urgent codes map "1", "2" and "3" to indexes 0, 1 and 2. Any other code
                    ' keeps the combo's previous selection, which may belong to an earlier task.
                    If mySqldr.Item("Urgent") = "1" Then
                        ComboUrgent.SelectedIndex = 0
                    ElseIf mySqldr.Item("Urgent") = "2" Then
                        ComboUrgent.SelectedIndex = 1
                    ElseIf mySqldr.Item("Urgent") = "3" Then
                        ComboUrgent.SelectedIndex = 2
                    End If

                    ' Taskstatus codes "1" to "5" map to indexes 0 to 4; for example, status "4"
                    ' selects index 3. Any other code leaves the selection untouched.
                    If mySqldr.Item("Taskstatus") = "1" Then
                        ComboTaskstatus.SelectedIndex = 0
                    ElseIf mySqldr.Item("Taskstatus") = "2" Then
                        ComboTaskstatus.SelectedIndex = 1
                    ElseIf mySqldr.Item("Taskstatus") = "3" Then
                        ComboTaskstatus.SelectedIndex = 2
                    ElseIf mySqldr.Item("Taskstatus") = "4" Then
                        ComboTaskstatus.SelectedIndex = 3
                    ElseIf mySqldr.Item("Taskstatus") = "5" Then
                        ComboTaskstatus.SelectedIndex = 4
                    End If
                    TxtPercentcomplete.Text = mySqldr.Item("Percentcomplete")

                    ' Policylevel "1" selects index 0, and anything else selects index 1.
                    If mySqldr.Item("Policylevel") = "1" Then
                        ComboPolicylevel.SelectedIndex = 0
                    Else
                        ComboPolicylevel.SelectedIndex = 1
                    End If
                    ' The adapters below reuse myConn, so the reader has to be closed first.
                    ' SqlClient without MARS and MySQL both refuse a second command while a reader
                    ' is open on the connection.
                    mySqldr.Close()

                    ' Steps are ordered by Taskitem, the same as in the other branch.
                    mq = "Select * From Taskdetail Where Docno=" & pDocno & " Order By Taskitem "
                    ' Each grid query gets a provider-matched adapter on the already open
                    ' connection. Because the connection is open, Fill uses it and leaves it open
                    ' rather than opening and closing it itself.
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mq, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mq, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mq, myConn)
                    End Select
                    ' Only one parameter appears in this text, so its position and name agree for
                    ' all three providers.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    ' A new DataSet per query means each grid keeps its own table after mydataset
                    ' is reassigned for the next query.
                    mydataset = New DataSet
                    myAdapter.Fill(mydataset, "Taskdetail")
                    GridControlDetail.DataSource = mydataset.Tables("Taskdetail")

                    ' Policy rows for the document are loaded with no person filter, so every
                    ' policy entry of the task is listed.
                    mq = "Select * From Taskpolicy Where Docno=" & pDocno
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mq, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mq, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mq, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    mydataset = New DataSet
                    myAdapter.Fill(mydataset, "Taskpolicy")
                    GridControlPolicy.DataSource = mydataset.Tables("Taskpolicy")

                    ' The document's file rows fill the third grid in the same way.
                    mq = "Select * From Taskfile Where Docno=" & pDocno & " "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mq, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mq, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mq, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    mydataset = New DataSet
                    myAdapter.Fill(mydataset, "Taskfile")
                    GridControlFile.DataSource = mydataset.Tables("Taskfile")

                End If
                ' This also ends the reader in the not-found case; calling Close on an already
                ' closed reader has no further effect.
                mySqldr.Close()
            Else
                ' The parentheses keep the Or inside, so the Docno test below applies to both
                ' alternatives. Without them, a level '1' row from any document could match.
                mq = "Select * From View_taskpolicy Where (Personcode=" & pUser & " Or Policylevel='1') "

                mq &= " And Docno=" & pDocno & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mq
                    .Connection = myConn
                    ' Personcode is added before Docno because that is the order of the two ?
                    ' markers for OleDb. Swapping them would bind the user code to Docno.
                    .Parameters.AddWithValue("@Personcode", myUserCode)
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' If the view returns more than one row for the document, only the first is used
                ' for the header fields.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    Me.Text = SetMode(mFormtext, "Edit")
                    ' This uses the same column-to-control mapping as the level "A" branch, so a
                    ' change to one must be repeated in the other.
                    TxtDocno.Text = mySqldr.Item("Docno")
                    TxtDays.DateTime = mySqldr.Item("Days")
                    TxtDateline.DateTime = mySqldr.Item("Dateline")
                    TxtDateupdate.DateTime = Date.Now

                    If mySqldr.Item("Refdoctype") = "1" Then
                        ComboRefdoctype.SelectedIndex = 0
                    Else
                        ComboRefdoctype.SelectedIndex = 1
                    End If
                    TxtRefdoc.Text = mySqldr.Item("Refdoc")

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

                    TxtTaskcode.Text = mySqldr.Item("Taskcode")
                    TxtTaskdes.Text = mySqldr.Item("Taskdes")
                    ComboTaskdepartment.Text = mySqldr.Item("Taskdepartment")
                    TxtTasksubject.Text = mySqldr.Item("Tasksubject")
                    If mySqldr.Item("Urgent") = "1" Then
                        ComboUrgent.SelectedIndex = 0
                    ElseIf mySqldr.Item("Urgent") = "2" Then
                        ComboUrgent.SelectedIndex = 1
                    ElseIf mySqldr.Item("Urgent") = "3" Then
                        ComboUrgent.SelectedIndex = 2
                    End If

                    If mySqldr.Item("Taskstatus") = "1" Then
                        ComboTaskstatus.SelectedIndex = 0
                    ElseIf mySqldr.Item("Taskstatus") = "2" Then
                        ComboTaskstatus.SelectedIndex = 1
                    ElseIf mySqldr.Item("Taskstatus") = "3" Then
                        ComboTaskstatus.SelectedIndex = 2
                    ElseIf mySqldr.Item("Taskstatus") = "4" Then
                        ComboTaskstatus.SelectedIndex = 3
                    ElseIf mySqldr.Item("Taskstatus") = "5" Then
                        ComboTaskstatus.SelectedIndex = 4
                    End If
                    TxtPercentcomplete.Text = mySqldr.Item("Percentcomplete")

                    If mySqldr.Item("Policylevel") = "1" Then
                        ComboPolicylevel.SelectedIndex = 0
                    Else
                        ComboPolicylevel.SelectedIndex = 1
                    End If
                    ' The reader is closed before the adapters reuse the connection, as in the
                    ' level "A" branch.
                    mySqldr.Close()

                    mq = "Select * From Taskdetail Where Docno=" & pDocno & " Order By Taskitem "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mq, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mq, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mq, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    mydataset = New DataSet
                    myAdapter.Fill(mydataset, "Taskdetail")
                    GridControlDetail.DataSource = mydataset.Tables("Taskdetail")

                    ' The policy grid still lists all Taskpolicy rows of the document, not only
                    ' the rows that name the current user.
                    mq = "Select * From Taskpolicy Where Docno=" & pDocno & " "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mq, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mq, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mq, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    mydataset = New DataSet
                    myAdapter.Fill(mydataset, "Taskpolicy")
                    GridControlPolicy.DataSource = mydataset.Tables("Taskpolicy")

                    mq = "Select * From Taskfile Where Docno=" & pDocno & " "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mq, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mq, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mq, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    mydataset = New DataSet
                    myAdapter.Fill(mydataset, "Taskfile")
                    GridControlFile.DataSource = mydataset.Tables("Taskfile")
                Else
                    ' When the document is missing or the user isn't permitted to see it, the
                    ' reader and connection are closed and the method returns. The form keeps
                    ' whatever it showed before.
                    mySqldr.Close() : myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()
            End If

            ' This is the shared cleanup for both branches after a normal run.
            mySqldr.Close() : myConn.Close()
        Catch ex As Exception
            ' A failure in connecting, querying or converting a NULL column shows mErrorMsg
            ' followed by the exception text. Fields filled before the error keep their new
            ' values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed so the next call starts from a closed connection.
            myConn.Close()
        End Try
    End Sub
End Class
