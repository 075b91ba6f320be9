' Loads one appointment document, found by its document number, into this form. The header row
' fills the text boxes and combo boxes, and the detail, policy and file rows go into three grids.
' Provider objects are picked from myDatabasetype: 0 is OleDb with positional "?" markers, 1 is
' SQL Server and 2 is MySQL, both with named parameters. Level "A" users read the header table
' directly, while other users read a view filtered by their user code. The shared myConn, myCmd,
' mySqldr and myAdapter are reused throughout, so the reader must be closed before the adapters
' fill on the same connection.
Imports System.Data.SqlClient
Imports System.Data
Imports VB = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient


Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

#Region "Show Arappoint"
    ''' <summary>
    ''' SeekCode is the Docno to show. When no header row matches, the form keeps whatever it
    ''' displayed before, and only the connection and reader are closed.
    ''' </summary>
    Private Sub ShowArappoint(ByVal SeekCode As String)
        Dim i As Integer
        Dim StrSql As String
        Dim Ds As DataSet
        Dim PrmDocno As String
        Dim PrmUser1 As String
        Dim PrmUser2 As String


        ' An empty code returns before any connection or command is created.
        If SeekCode.Length = 0 Then Exit Sub
        ' For any value other than 0, 1 or 2, myConn and myCmd keep their earlier objects, and the
        ' steps below run on those.
        Select Case myDatabasetype

            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand

            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand

        End Select
        StrSql = ""
        ' OleDb binds parameters by position, not by name. The AddWithValue calls below must
        ' therefore add values in the same order as the "?" markers appear in the SQL text.
        If myDatabasetype = 0 Then
            PrmDocno = "?"
            PrmUser1 = "?"
            PrmUser2 = "?"
        Else
            PrmDocno = "@Docno"
            PrmUser1 = "@Usercode1"
            PrmUser2 = "@Usercode2"
        End If

        Try
            With myConn
                ' The connection is closed first because ConnectionString cannot be changed while
                ' the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" reads any document straight from Arappointhead. Every other level goes
            ' through View_arappointpolicy, which also checks who may see the document.
            If myUserLevel = "A" Then

                StrSql = "Select * From Arappointhead Where Docno=" & PrmDocno & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    ' With OleDb the name "@Docno" is ignored, and the value fills the single "?"
                    ' by position.
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' Read moves to the first row. HasRows then decides the branch, so a missing Docno
                ' skips all loading and falls through to the closing steps.
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    Text = SetMode(mFormtext, "Edit")
                    TxtDocno.Text = mySqldr.Item("Docno")
                    ' A DBNull in any of these columns throws when it is assigned to a control.
                    ' The Catch then reports it, and fields filled before that point stay filled.
                    TxtDays.DateTime = mySqldr.Item("Days")
                    ComboTimes.Text = mySqldr.Item("Times")
                    TxtSubject.Text = mySqldr.Item("Subject")
                    TxtLocation.Text = mySqldr.Item("Location")
                    TxtAppointcode.Text = mySqldr.Item("Appointcode")
                    TxtAppointdes.Text = mySqldr.Item("Appointdes")
                    ' Status codes map A→0, O→1, M→2 and B→3. Any other code leaves the combo on
                    ' its previous selection.
                    If mySqldr.Item("Appointstatus") = "A" Then ComboAppointstatus.SelectedIndex = 0 _
                    Else If mySqldr.Item("Appointstatus") = "O" Then ComboAppointstatus.SelectedIndex = 1 _
                    Else If mySqldr.Item("Appointstatus") = "M" Then ComboAppointstatus.SelectedIndex = 2 _
                    Else If mySqldr.Item("Appointstatus") = "B" Then ComboAppointstatus.SelectedIndex = 3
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
                    ' Appointlevel "1", "2" and "3" map to indexes 0, 1 and 2, and any other value
                    ' leaves the selection unchanged.
                    If mySqldr.Item("Appointlevel") = "1" Then ComboAppointlevel.SelectedIndex = 0 Else If mySqldr.Item("Appointlevel") = "2" Then ComboAppointlevel.SelectedIndex = 1 Else If mySqldr.Item("Appointlevel") = "3" Then ComboAppointlevel.SelectedIndex = 2
                    ' Only "1" selects index 0, and every other value, including "2", selects
                    ' index 1.
                    If mySqldr.Item("Policylevel") = "1" Then ComboPolicylevel.SelectedIndex = 0 Else ComboPolicylevel.SelectedIndex = 1
                    ' The reader is closed here so that the adapters below can run their own
                    ' commands on the same open connection.
                    mySqldr.Close()
                    ' Unlike the non-"A" branch, this query has no Order By, so the database
                    ' decides the order of the detail rows.
                    StrSql = "Select * From Arappointdetail Where Docno=" & PrmDocno
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(StrSql, myConn)
                        Case 1
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(StrSql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(StrSql, myConn)

                    End Select
                    ' Fill runs on the already open myConn and leaves it open for the next two
                    ' queries.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    ' Each grid gets a fresh DataSet, so the grids bind to separate tables and do
                    ' not share rows from the previous query.
                    Ds = New DataSet
                    myAdapter.Fill(Ds, "Arappointdetail")
                    GridControlDetail.DataSource = Ds.Tables("Arappointdetail")

                    ' Policy rows for the same Docno use the same provider switch and the same
                    ' single parameter.
                    StrSql = "Select * From Arappointpolicy Where Docno=" & PrmDocno
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(StrSql, myConn)
                        Case 1
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(StrSql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(StrSql, myConn)

                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    Ds = New DataSet
                    myAdapter.Fill(Ds, "Arappointpolicy")
                    GridControlPolicy.DataSource = Ds.Tables("Arappointpolicy")

                    ' Attached file rows for the document are loaded last and bound to the file
                    ' grid.
                    StrSql = "Select * From Arappointfile Where Docno=" & PrmDocno & " "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(StrSql, myConn)
                        Case 1
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(StrSql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(StrSql, myConn)

                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    Ds = New DataSet
                    myAdapter.Fill(Ds, "Arappointfile")
                    GridControlFile.DataSource = Ds.Tables("Arappointfile")

                End If

            Else

                ' The parentheses keep the Or inside, so every row must also match the user code
                ' and the Docno. For example, with user "U01" a row passes when Usercode is U01
                ' and either Personcode is U01 or Policylevel is '1'.
                StrSql = "Select * From View_arappointpolicy Where (Personcode=" & PrmUser1 & " Or Policylevel='1')"
                StrSql += " And Usercode=" & PrmUser2 & " "
                StrSql += " And Docno=" & PrmDocno & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    ' The same user code is added twice because each OleDb "?" needs its own
                    ' value. The order Usercode1, Usercode2, Docno matches the order of the
                    ' markers in the text.
                    .Parameters.AddWithValue("@Usercode1", myUserCode)
                    .Parameters.AddWithValue("@Usercode2", myUserCode)
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' If the view returns no row, the user either has no access or the Docno does not
                ' exist, and the Else below handles both cases the same way.
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ' The field loading repeats the level "A" mapping, so any change to the status
                    ' or level codes must be made in both branches.
                    Text = SetMode(mFormtext, "Edit")
                    TxtDocno.Text = mySqldr.Item("Docno")
                    TxtDays.DateTime = mySqldr.Item("Days")
                    ComboTimes.Text = mySqldr.Item("Times")
                    TxtSubject.Text = mySqldr.Item("Subject")
                    TxtLocation.Text = mySqldr.Item("Location")
                    TxtAppointcode.Text = mySqldr.Item("Appointcode")
                    TxtAppointdes.Text = mySqldr.Item("Appointdes")
                    If mySqldr.Item("Appointstatus") = "A" Then ComboAppointstatus.SelectedIndex = 0 _
                    Else If mySqldr.Item("Appointstatus") = "O" Then ComboAppointstatus.SelectedIndex = 1 _
                    Else If mySqldr.Item("Appointstatus") = "M" Then ComboAppointstatus.SelectedIndex = 2 _
                    Else If mySqldr.Item("Appointstatus") = "B" Then ComboAppointstatus.SelectedIndex = 3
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
                    If mySqldr.Item("Appointlevel") = "1" Then ComboAppointlevel.SelectedIndex = 0 Else If mySqldr.Item("Appointlevel") = "2" Then ComboAppointlevel.SelectedIndex = 1 Else If mySqldr.Item("Appointlevel") = "3" Then ComboAppointlevel.SelectedIndex = 2
                    If mySqldr.Item("Policylevel") = "1" Then ComboPolicylevel.SelectedIndex = 0 Else ComboPolicylevel.SelectedIndex = 1
                    ' The reader is closed before the adapters use the connection, just as in the
                    ' level "A" branch.
                    mySqldr.Close()
                    ' Here the detail rows are sorted by AppointItem.
                    StrSql = "Select * From Arappointdetail Where Docno=" & PrmDocno & " Order By AppointItem"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(StrSql, myConn)
                        Case 1
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(StrSql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(StrSql, myConn)

                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    Ds = New DataSet
                    myAdapter.Fill(Ds, "Arappointdetail")
                    GridControlDetail.DataSource = Ds.Tables("Arappointdetail")

                    ' Policy rows are read from the base table by Docno alone; the user filter
                    ' applied to the view above is not repeated here.
                    StrSql = "Select * From Arappointpolicy Where Docno=" & PrmDocno & " "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(StrSql, myConn)
                        Case 1
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(StrSql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(StrSql, myConn)

                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    Ds = New DataSet
                    myAdapter.Fill(Ds, "Arappointpolicy")
                    GridControlPolicy.DataSource = Ds.Tables("Arappointpolicy")

                    ' File rows are loaded the same way and bound to GridControlFile.
                    StrSql = "Select * From Arappointfile Where Docno=" & PrmDocno & " "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(StrSql, myConn)
                        Case 1
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(StrSql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(StrSql, myConn)

                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                    Ds = New DataSet
                    myAdapter.Fill(Ds, "Arappointfile")
                    GridControlFile.DataSource = Ds.Tables("Arappointfile")
                Else
                    ' With no visible row, the method closes everything and returns, so the form
                    ' keeps its earlier contents.
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                ' The reader is already closed at this point, and closing it again has no effect.
                mySqldr.Close()
            End If


            ' For level "A" with no matching row, this is where the still-open reader is closed.
            ' In other paths the call repeats an earlier close.
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            ' Any failure, whether in connecting, querying, converting a column or binding a grid,
            ' is shown with the mErrorMsg prefix. Closing the connection afterwards also releases
            ' a reader left open by the failed step.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
#End Region
End Class
