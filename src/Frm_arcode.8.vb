' Loads one customer or vendor record, chosen by its code, into this form's text boxes, combos and
' grids. It picks the ADO.NET provider from myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL). It
' first reads the Arcode master row through myConn. Only when that row is found does it fill the
' related Arcontact, Arlike, Arunlike, Arcomments, Ardoclink and Arpolicy grids, and load
' Arhistory twice into dsHistoryMain and dsHistory on their own connections. It closes all three
' connections and calls SetTempData, both on success and when the lookup finds nothing; on any
' exception it shows a warning and closes the connections instead.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    '顯示客戶或廠商
    Private Sub ShowArcode(ByVal SeekCode As String)
        ' An empty code returns before any connection or command is created, so the form keeps
        ' whatever it already shows.
        If SeekCode.Length = 0 Then Exit Sub

        ' The shared myConn and myCmd fields are replaced with fresh objects of the chosen
        ' provider on every call. There is no Case Else, so any other myDatabasetype value leaves
        ' them as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand

        End Select

        Dim myTempsql As String = ""
        Dim myDsTemp As DataSet

        ' SqlClient and MySQL bind parameters by these names. OleDb ignores names and binds "?"
        ' placeholders strictly by position, so the order of the AddWithValue calls below must
        ' match the order of the placeholders in the SQL.
        Dim mySeekParam As String = "@SeekCode"
        Dim myUserParam As String = "@UserCode"
        If myDatabasetype = 0 Then
            mySeekParam = "?"
            myUserParam = "?"
        End If

        Try
            With myConn
                ' Closing a connection that is already open lets the connection string be
                ' reassigned. Setting ConnectionString on an open connection would throw.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '讀取Arcode

            If myUserLevel = "A" Then
                ' Level "A" users read the Arcode table directly with no ownership filter.
                myTempsql = "Select * From Arcode  Where Arcode=" & mySeekParam & " "
            Else
                ' Other users go through View_arcodepolicy and see the code only if their
                ' Personcode is listed or the record's Policylevel is '1'. The user placeholder
                ' comes first in this text.
                myTempsql = "Select * From View_arcodepolicy  Where (Personcode=" & myUserParam & " Or Policylevel='1') "
                myTempsql = myTempsql & " And Arcode=" & mySeekParam & " "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myTempsql
                .Connection = myConn
                ' The user value is added before the code value to mirror the placeholder order in
                ' the filtered query. For OleDb, swapping these two lines would compare Personcode
                ' with the customer code.
                If myUserLevel <> "A" Then .Parameters.AddWithValue(myUserParam, myUserCode)
                .Parameters.AddWithValue(mySeekParam, SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is read, so one matching row fills the fields. HasRows then
            ' decides between loading the record and leaving the form untouched.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtArcode.Text = mySqldr.Item("Arcode")
                ' Artype "1" selects combo item 0 and "2" selects item 1. Any other value leaves
                ' the previous selection, and Policylevel below follows the same rule.
                If mySqldr.Item("Artype") = "1" Then Me.ComboArtype.SelectedIndex = 0
                If mySqldr.Item("Artype") = "2" Then Me.ComboArtype.SelectedIndex = 1

                ' Each column is implicitly converted to String. A NULL (DBNull) column throws
                ' here, which skips the remaining fields and grids and goes straight to the Catch
                ' block.
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtArnickname.Text = mySqldr.Item("Arnickname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                TxtArmailaddr1.Text = mySqldr.Item("Armailaddr1")
                TxtArmailaddr2.Text = mySqldr.Item("Armailaddr2")
                TxtArmailpostcode.Text = mySqldr.Item("Armailpostcode")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtArmobile.Text = mySqldr.Item("Armobile")
                TxtArmail.Text = mySqldr.Item("Armail")
                TxtArweb.Text = mySqldr.Item("Arweb")
                TxtArlevelcode.Text = mySqldr.Item("Arlevelcode")
                TxtArleveldes.Text = mySqldr.Item("Arleveldes")
                TxtArgroup.Text = mySqldr.Item("Argroup")
                TxtArgroupdes.Text = mySqldr.Item("Argroupdes")
                TxtArbirthday.Text = mySqldr.Item("Arbirthday")

                TxtBusinesscode.Text = mySqldr.Item("Businesscode")
                TxtBusinessdes.Text = mySqldr.Item("Businessdes")

                TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                TxtArsectordes.Text = mySqldr.Item("Arsectordes")

                TxtHistorylinkID.Value = mySqldr.Item("HistorylinkID")

                If mySqldr.Item("Policylevel") = "1" Then Me.ComboPolicylevel.SelectedIndex = 0
                If mySqldr.Item("Policylevel") = "2" Then Me.ComboPolicylevel.SelectedIndex = 1

                ComboArprovince.Text = mySqldr.Item("Arprovince")
                ComboArmailprovince.Text = mySqldr.Item("Armailprovince")

                ' The reader must be closed before the adapters below reuse myConn, because a
                ' connection with an open reader cannot run another command.
                mySqldr.Close()

                ' 讀取Arcontact
                myTempsql = "Select * From Arcontact  Where Arcode=" & mySeekParam & " Order by  Arcontactitem"

                '連結資料庫-----------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(myTempsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(myTempsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(myTempsql, myConn)

                End Select
                ' Each adapter gets its own parameter collection, so the code value must be added
                ' again for every query, even though the placeholder name is the same.
                myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)
                myDsTemp = New DataSet
                ' Fill runs on the already-open myConn and leaves it open for the next query. Each
                ' grid is bound to a table from a new DataSet, so grids never share a table.
                myAdapter.Fill(myDsTemp, "Arcontact")
                GridControlContact.DataSource = myDsTemp.Tables("Arcontact")

                '連結資料庫 ---------------------------------
                With mTempHistoryConnMain
                    ' The unsorted history copy uses the separate mTempHistoryConnMain, which is
                    ' reset and opened with the same connection string as myConn.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' This query has no ORDER BY, unlike the dsHistory load further down, so the row
                ' order in dsHistoryMain is whatever the database returns.
                myTempsql = "Select * From Arhistory Where Arcode=" & mySeekParam
                Select Case myDatabasetype
                    Case 0
                        daHistoryMain = New OleDbDataAdapter
                        daHistoryMain.SelectCommand = New OleDbCommand(myTempsql, mTempHistoryConnMain)
                    Case 1
                        daHistoryMain = New SqlDataAdapter
                        daHistoryMain.SelectCommand = New SqlCommand(myTempsql, mTempHistoryConnMain)
                    Case 2
                        daHistoryMain = New MySqlDataAdapter
                        daHistoryMain.SelectCommand = New MySqlCommand(myTempsql, mTempHistoryConnMain)
                End Select
                ' daHistoryMain and dsHistoryMain are form-level fields, so this adapter and its
                ' data stay available after the method returns, unlike the local myDsTemp grids.
                daHistoryMain.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)
                dsHistoryMain = New DataSet
                daHistoryMain.Fill(dsHistoryMain, "Arhistory")

                '---------取得相關客戶資料-----------------
                ' 讀取Arlike
                myTempsql = "Select * From Arlike  Where Arcode=" & mySeekParam & " Order by Likecode"
                '連結資料庫-----------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(myTempsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(myTempsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(myTempsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)

                ' A new DataSet is created for each grid, so rebinding GridControlLike does not
                ' disturb the Arcontact table already bound to GridControlContact.
                myDsTemp = New DataSet
                myAdapter.Fill(myDsTemp, "Arlike")
                GridControlLike.DataSource = myDsTemp.Tables("Arlike")

                ' 讀取Arunlike
                myTempsql = "Select * From Arunlike  Where Arcode=" & mySeekParam & " Order by Unlikecode"
                '連結資料庫-----------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(myTempsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(myTempsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(myTempsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)

                myDsTemp = New DataSet
                myAdapter.Fill(myDsTemp, "Arunlike")
                GridControlUnlike.DataSource = myDsTemp.Tables("Arunlike")

                '讀取備註
                myTempsql = "Select * From Arcomments Where Arcode=" & mySeekParam & " Order by  Arcommentsitem "
                '連結資料庫-----------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(myTempsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(myTempsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(myTempsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)

                myDsTemp = New DataSet
                myAdapter.Fill(myDsTemp, "Arcomments")
                GridControlComments.DataSource = myDsTemp.Tables("Arcomments")

                'Doclink
                myTempsql = "Select * From Ardoclink Where Arcode=" & mySeekParam & " Order by Ardoclinkitem"
                '連結資料庫-----------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(myTempsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(myTempsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(myTempsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)

                myDsTemp = New DataSet
                myAdapter.Fill(myDsTemp, "Ardoclink")
                GridControlDoclink.DataSource = myDsTemp.Tables("Ardoclink")

                '讀取權限項目-------------------------------------
                myTempsql = "Select * From Arpolicy Where Arcode=" & mySeekParam & " Order by Personcode"
                '連結資料庫-----------------------------
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(myTempsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(myTempsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(myTempsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)

                myDsTemp = New DataSet
                myAdapter.Fill(myDsTemp, "Arpolicy")
                ' The Arpolicy grid lists every person entry for this code ordered by Personcode,
                ' regardless of which user level opened the record.
                GridControlPolicy.DataSource = myDsTemp.Tables("Arpolicy")

                '讀取歷史記錄

                '連結資料庫 ---------------------------------
                With mTempHistoryConn
                    ' The second history connection is prepared the same way, so dsHistory can be
                    ' loaded independently of dsHistoryMain.
                    If .State = ConnectionState.Open Then .Close()

                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' This is the same Arhistory row set as dsHistoryMain, but ordered by
                ' HistorylinkID, and it is filled into the field dsHistory through daHistory.
                myTempsql = "Select * From Arhistory Where Arcode=" & mySeekParam & " Order by HistorylinkID"
                Select Case myDatabasetype
                    Case 0
                        daHistory = New OleDbDataAdapter
                        daHistory.SelectCommand = New OleDbCommand(myTempsql, mTempHistoryConn)
                    Case 1
                        daHistory = New SqlDataAdapter
                        daHistory.SelectCommand = New SqlCommand(myTempsql, mTempHistoryConn)
                    Case 2
                        daHistory = New MySqlDataAdapter
                        daHistory.SelectCommand = New MySqlCommand(myTempsql, mTempHistoryConn)
                End Select
                daHistory.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)
                dsHistory = New DataSet
                daHistory.Fill(dsHistory, "Arhistory")
            End If

            ' All three connections are closed even when no record was found. Closing a connection
            ' that was never opened does nothing, so this is safe on the no-row path.
            mTempHistoryConn.Close()
            mTempHistoryConnMain.Close()
            myConn.Close()

            ' SetTempData runs after every successful lookup, whether or not a record was found.
            SetTempData()

        Catch ex As Exception
            ' Any failure, such as a connection error, a missing column or a NULL conversion, is
            ' reported by prefixing mErrorMsg to the exception text. The form keeps whatever
            ' fields were already filled before the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mTempHistoryConn.Close()
            mTempHistoryConnMain.Close()
            myConn.Close()
        End Try

    End Sub

End Class
