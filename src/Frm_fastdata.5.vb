' Searches customer records (Arcode) and their contacts (Arcontact) by one text box across columns
' picked with check boxes, and shows the results in two DevExpress grids. SeekArcode picks OleDb,
' SqlClient or MySql objects from myDatabasetype and opens the class-level myConn from myStrConn.
' It empties both grids, then runs the customer query, the contact query or both, each through a
' fresh adapter. Clicking a customer row afterwards replaces the contact grid with that customer's
' contacts. Both methods rebuild myConn and myAdapter on every call, so neither relies on the
' other's connection state.
Imports DevExpress
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the search typed in TxtSeekArcode and binds the results to GridControlArcode and
    ''' GridControlContact; any database error is shown in a message box instead of being raised.
    ''' </summary>
    Private Sub SeekArcode()
        ' Creates a provider-specific connection and command for the configured backend, so that
        ' myConn has the right type before it is opened below. A myDatabasetype matching none of
        ' the cases leaves the previous myConn in place.
        Select Case myDatabasetype
            Case DatabaseType.accbase
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.sqlbase
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.mysql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myReader As DataSet

        Dim mySQL As String
        mySQL = ""
        Try
            ' Closes a connection left open by an earlier call before the connection string is
            ' reassigned, because the string can only be changed while the connection is closed.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim FindNameString, FindTelString, FindAddrString, FindNickNameString, FindMailAddrString,
                FindProvinceString, FindFaxString, findMobileString, FindArcodeString As String
            ' When neither search target is ticked, customer search (CheckBox8) is turned on so
            ' that the search always queries at least one table.
            If Not CheckBox8.Checked And Not CheckBox9.Checked Then CheckBox8.Checked = True
            ' Each criterion starts as the literal XXBLANKXX, so an unticked column still appears
            ' in the OR chain but only matches values that contain that literal. For example, with
            ' text "Som" and only CheckBox1 and CheckBox4 ticked, the query tests Arname and Artel
            ' against '%Som%' and every other column against '%XXBLANKXX%'.
            FindNameString = "XXBLANKXX" : FindTelString = "XXBLANKXX" : FindAddrString = "XXBLANKXX"
            FindNickNameString = "XXBLANKXX" : FindMailAddrString = "XXBLANKXX" : FindProvinceString = "XXBLANKXX"
            FindFaxString = "XXBLANKXX" : findMobileString = "XXBLANKXX" : FindArcodeString = "XXBLANKXX"
            If CheckBox1.Checked Then FindNameString = SqlText(TxtSeekArcode.Text)
            If CheckBox2.Checked Then FindNickNameString = SqlText(TxtSeekArcode.Text)
            If CheckBox3.Checked Then FindAddrString = SqlText(TxtSeekArcode.Text)
            ' CheckBox3 drives both the street-address and mailing-address criteria, so ticking it
            ' searches all four address columns of a customer.
            If CheckBox3.Checked Then FindMailAddrString = SqlText(TxtSeekArcode.Text)
            If CheckBox4.Checked Then FindTelString = SqlText(TxtSeekArcode.Text)
            If CheckBox5.Checked Then findMobileString = SqlText(TxtSeekArcode.Text)
            If CheckBox6.Checked Then FindProvinceString = SqlText(TxtSeekArcode.Text)
            ' CheckBox7 matches against the customer code itself, and the same value is used
            ' against Arcode in the contact query.
            If CheckBox7.Checked Then FindArcodeString = SqlText(TxtSeekArcode.Text)
            If CheckBox10.Checked Then FindFaxString = SqlText(TxtSeekArcode.Text)

            ' The connection is closed and reopened with the same string before the queries run;
            ' the adapters below use this open myConn.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'first clear all items
            mySQL = "Select * From Arcode Where Arcode='XXBLANKXX' "
            ' The query just built selects only rows whose code equals XXBLANKXX, and binding it
            ' gives the customer grid its columns while clearing the old results before the real
            ' search runs.
            Select Case myDatabasetype
                Case DatabaseType.accbase
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case DatabaseType.sqlbase
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case DatabaseType.mysql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select

            myReader = New DataSet
            myAdapter.Fill(myReader, "Arcode")
            GridControlArcode.DataSource = myReader.Tables("Arcode")

            ' The contact grid is cleared the same way, so a search that covers only customers
            ' still leaves no stale contacts on screen.
            mySQL = "Select * From Arcontact Where Arcode='XXBLANKXX' "
            Select Case myDatabasetype
                Case DatabaseType.accbase
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case DatabaseType.sqlbase
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case DatabaseType.mysql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select

            myReader = New DataSet
            myAdapter.Fill(myReader, "Arcontact")
            GridControlContact.DataSource = myReader.Tables("Arcontact")

            ' Customer search. Level "A" users query the Arcode table directly with no row
            ' restriction; every other level gets a restricted view.
            If CheckBox8.Checked Then
                If myUserLevel = "A" Then
                    mySQL = "Select * From Arcode Where "
                    mySQL = mySQL & " Arname Like '%" & FindNameString & "%' "
                    mySQL = mySQL & " Or Arnickname Like '%" & FindNickNameString & "%' "
                    mySQL = mySQL & " Or Araddr1 Like '%" & FindAddrString & "%' "
                    mySQL = mySQL & " Or Araddr2 Like '%" & FindAddrString & "%' "   'mailaddr 
                    mySQL = mySQL & " Or Armailaddr1 Like '%" & FindMailAddrString & "%' "
                    mySQL = mySQL & " Or Armailaddr2 Like '%" & FindMailAddrString & "%' "
                    mySQL = mySQL & " Or Artel Like '%" & FindTelString & "%' "
                    mySQL = mySQL & " Or Armobile Like '%" & findMobileString & "%' "
                    mySQL = mySQL & " Or Arfax Like '%" & FindFaxString & "%' "
                    mySQL = mySQL & " Or Arprovince Like '%" & FindProvinceString & "%' "
                    mySQL = mySQL & " Or Arcode Like '%" & FindArcodeString & "%' "
                    mySQL = mySQL & " Order By Arcode"
                Else
                    ' For non-"A" users, rows come from View_arcodepolicy and are limited to
                    ' customers assigned to this user's Personcode or marked Policylevel '1'. The
                    ' search terms are wrapped in parentheses so that the OR chain sits inside
                    ' that restriction. Group By over every selected column folds duplicate rows
                    ' for a customer into one, which happens when both policy conditions match.
                    mySQL = "Select Arcode,Artype,Artitle,Arname,Arnickname,Araddr1,Araddr2,Arprovince,Arpostcode,"
                    mySQL = mySQL & "Armailaddr1, Armailaddr2, Armailprovince, Armailpostcode, Artel, Arfax, Armobile "
                    mySQL = mySQL & " From View_arcodepolicy Where (Personcode='" & SqlText(myUserCode) & "' Or  Policylevel='1' )"
                    mySQL = mySQL & " And ("
                    mySQL = mySQL & " Arname Like '%" & FindNameString & "%' "
                    mySQL = mySQL & " Or Arnickname Like '%" & FindNickNameString & "%' "
                    mySQL = mySQL & " Or Araddr1 Like '%" & FindAddrString & "%' "
                    mySQL = mySQL & " Or Araddr2 Like '%" & FindAddrString & "%' "   'mailaddr 
                    mySQL = mySQL & " Or Armailaddr1 Like '%" & FindMailAddrString & "%' "
                    mySQL = mySQL & " Or Armailaddr2 Like '%" & FindMailAddrString & "%' "
                    mySQL = mySQL & " Or Artel Like '%" & FindTelString & "%' "
                    mySQL = mySQL & " Or Armobile Like '%" & findMobileString & "%' "
                    mySQL = mySQL & " Or Arfax Like '%" & FindFaxString & "%' "
                    mySQL = mySQL & " Or Arprovince Like '%" & FindProvinceString & "%' "
                    mySQL = mySQL & " Or Arcode Like '%" & FindArcodeString & "%') "
                    mySQL = mySQL & " Group By Arcode,Artype,Artitle,Arname,Arnickname,Araddr1,Araddr2,Arprovince,Arpostcode,"
                    mySQL = mySQL & "Armailaddr1, Armailaddr2, Armailprovince, Armailpostcode, Artel, Arfax, Armobile "
                    mySQL = mySQL & " Order by Arcode  "
                End If

                ' The adapter type must match the connection type. Fill opens nothing new here
                ' because myConn is already open, and it leaves the connection open.
                Select Case myDatabasetype
                    Case DatabaseType.accbase
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                    Case DatabaseType.sqlbase
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                    Case DatabaseType.mysql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                ' A new DataSet replaces the cleared table, so the grid shows only this query's
                ' rows.
                myReader = New DataSet
                myAdapter.Fill(myReader, "Arcode")
                GridControlArcode.DataSource = myReader.Tables("Arcode")

            End If
            ' Contact search runs independently of the customer search. When both are ticked, the
            ' contact grid shows matches from the contact columns rather than contacts of the
            ' customers found above.
            If CheckBox9.Checked Then
                If myUserLevel = "A" Then
                    ' Level "A" users search View_arcontact unrestricted. Unlike the customer
                    ' query, there is no mailing-address criterion here, so CheckBox3 only affects
                    ' Arcontactaddr1 and Arcontactaddr2.
                    mySQL = "SELECT  * FROM  View_arcontact   "
                    mySQL = mySQL & "Where Arcontactname Like '%" & FindNameString & "%' "
                    mySQL = mySQL & " Or Arcontactnickname Like '%" & FindNickNameString & "%' "
                    mySQL = mySQL & " Or Arcontactaddr1 Like '%" & FindAddrString & "%' "
                    mySQL = mySQL & " Or Arcontactaddr2 Like '%" & FindAddrString & "%' "
                    mySQL = mySQL & " Or Arcontacttel Like '%" & FindTelString & "%' "
                    mySQL = mySQL & " Or Arcontactmobile Like '%" & findMobileString & "%' "
                    mySQL = mySQL & " Or Arcontactfax Like '%" & FindFaxString & "%' "
                    mySQL = mySQL & " Or Arcontactprovince Like '%" & FindProvinceString & "%' "
                    mySQL = mySQL & " Or Arcode Like '%" & FindArcodeString & "%'"
                    mySQL = mySQL & " Order By Arcode,Arcontactitem"
                Else
                    ' For other users, Arpolicy is joined on Arcode to test whether the contact's
                    ' customer is assigned to the user, or whether the view row has Policylevel
                    ' '1'. A contact whose customer has several Arpolicy rows appears once per
                    ' distinct Personcode/Personname pair after the Group By, because both columns
                    ' are part of the grouping.
                    mySQL = "SELECT  View_arcontact.Arcode, View_arcontact.Arcontactitem, View_arcontact.Arcontacttitle, View_arcontact.Arcontactname, View_arcontact.Arcontactnickname, View_arcontact.Arcontactposition, "
                    mySQL = mySQL & " View_arcontact.Arcontactaddr1, View_arcontact.Arcontactaddr2, View_arcontact.Arcontactprovince, View_arcontact.Arcontactpostcode, View_arcontact.Arcontacttel, View_arcontact.Arcontactmobile, "
                    mySQL = mySQL & " View_arcontact.Arcontactfax, Arpolicy.Personcode, Arpolicy.Personname"
                    mySQL = mySQL & " FROM  View_arcontact  LEFT OUTER JOIN"
                    mySQL = mySQL & " Arpolicy ON View_arcontact.Arcode = Arpolicy.Arcode"
                    mySQL = mySQL & " Where (Arpolicy.Personcode='" & SqlText(myUserCode) & "' Or  View_arcontact.Policylevel='1' )"
                    mySQL = mySQL & " And ( View_arcontact.Arcontactname Like '%" & FindNameString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcontactnickname Like '%" & FindNickNameString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcontactaddr1 Like '%" & FindAddrString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcontactaddr2 Like '%" & FindAddrString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcontacttel Like '%" & FindTelString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcontactfax Like '%" & FindFaxString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcontactmobile Like '%" & findMobileString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcontactprovince Like '%" & FindProvinceString & "%' "
                    mySQL = mySQL & " Or View_arcontact.Arcode Like '%" & FindArcodeString & "%' )"
                    mySQL = mySQL & " Group by  View_arcontact.Arcode, View_arcontact.Arcontactitem, View_arcontact.Arcontacttitle, View_arcontact.Arcontactname, View_arcontact.Arcontactnickname, View_arcontact.Arcontactposition, "
                    mySQL = mySQL & " View_arcontact.Arcontactaddr1, View_arcontact.Arcontactaddr2, View_arcontact.Arcontactprovince, View_arcontact.Arcontactpostcode, View_arcontact.Arcontacttel, View_arcontact.Arcontactmobile, "
                    mySQL = mySQL & " View_arcontact.Arcontactfax, Arpolicy.Personcode, Arpolicy.Personname"
                    mySQL = mySQL & " Order By View_arcontact.Arcode,View_arcontact.Arcontactitem"
                End If
                ' Same provider switch as above; the contact results replace the empty contact
                ' table bound earlier.
                Select Case myDatabasetype
                    Case DatabaseType.accbase
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                    Case DatabaseType.sqlbase
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                    Case DatabaseType.mysql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myReader = New DataSet
                myAdapter.Fill(myReader, "Arcontact")
                GridControlContact.DataSource = myReader.Tables("Arcontact")
            End If

            ' Closed on success here and in the Catch on failure. If opening fails, Close on an
            ' unopened connection is called on the error path.
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg is prefixed to the provider's message. Whatever tables were bound before
            ' the failure stay in the grids.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the contacts of the customer focused in GridViewArcode, replacing whatever the contact
    ''' search put in GridControlContact.
    ''' </summary>
    Private Sub GridViewArcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewArcode.Click
        ' An empty customer grid has no focused row to read an Arcode from, so nothing is queried.
        If GridViewArcode.RowCount = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.accbase
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.sqlbase
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.mysql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myReader As DataSet

        Dim mySQL As String
        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The focused row's Arcode cell value is passed through SqlText and compared for exact
            ' equality, so only contacts of that single customer are returned. No policy
            ' restriction is applied here, because the customer grid was already filtered by user
            ' level.
            mySQL = "Select * From Arcontact " & " Where Arcode='" & SqlText(GridViewArcode.GetFocusedRowCellValue("Arcode")) & "'"
            Select Case myDatabasetype
                Case DatabaseType.accbase
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case DatabaseType.sqlbase
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case DatabaseType.mysql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select
            ' Binding a new table drops any earlier contact results, including those from a
            ' contact search in SeekArcode.
            myReader = New DataSet
            myAdapter.Fill(myReader, "Arcontact")
            GridControlContact.DataSource = myReader.Tables("Arcontact")

            myConn.Close()
        Catch ex As Exception
            ' Errors are reported the same way as in SeekArcode, and the connection is closed so
            ' that the next click or search can reopen it.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
