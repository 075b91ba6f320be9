' Loads one plan document, identified by its Docno, into the form: header fields go into text,
' date and numeric editors, and the related detail, file and policy rows go into three grids.
' ShowMakplan builds the connection, command and adapters for whichever provider myDatabasetype
' selects (OLE DB, SQL Server or MySQL), and keeps them in the shared fields myConn, myCmd,
' myAdapter, mySqldr and myDs. Users at level "A" read the header straight from Makplanhead. Other
' users see it only through View_makplanpolicy, when they are the listed person or the plan's
' policy level is "1". SqlQuote escapes every value spliced into these SQL strings.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils

Partial Public Class Frm_makplan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for a single-quoted SQL literal by doubling each single quote, so O'Neil
    ''' becomes O''Neil. For MySQL, backslashes are doubled as well, because MySQL treats them as
    ''' escape characters inside string literals; a\b becomes a\\b.
    ''' </summary>
    Private Function SqlQuote(ByVal Value As String) As String
        If myDatabasetype = MyDbtype.Mysqldb Then
            Return Replace(Replace(Value, "\", "\\"), "'", "''")
        End If
        Return Replace(Value, "'", "''")
    End Function

    Private Sub ShowMakplan(ByVal SeekCode As String)

        ' An empty code means there is nothing to load, so the form and the shared connection
        ' fields are left untouched.
        If SeekCode.Length = 0 Then Exit Sub

        ' Connection and command objects are recreated for the active provider on every call; a
        ' type matching none of the three cases leaves myConn and myCmd as they were.
        Select Case myDatabasetype
            Case MyDbtype.Oledb
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case MyDbtype.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case MyDbtype.Mysqldb
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySelect As String = ""

        Try

            With myConn
                ' Closing first guards against opening a connection that is already open; it then
                ' opens with the shared connection string, and any failure jumps to the Catch.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Level "A" sees any document by its code; every other level goes through the policy
            ' view in the Else branch.
            If myUserLevel = "A" Then

                mySelect = "Select * From Makplanhead Where Docno='" & SqlQuote(SeekCode) & "'"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelect
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                ' Only the first row is read. HasRows reports whether the query returned any row
                ' at all, so with no match the form keeps its current contents.
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ' The title switches to edit mode through SetMode, and each header column is
                    ' copied into its editor; a null in a text or date column cannot be converted
                    ' and ends in the Catch message.
                    Me.Text = SetMode(mFormtext, "Edit")
                    Me.TxtDocno.Text = mySqldr("Docno")
                    Me.TxtDays.DateTime = mySqldr("Days")
                    Me.TxtBeginday.DateTime = mySqldr("Beginday")
                    Me.TxtEndday.DateTime = mySqldr("Endday")
                    Me.TxtPlantopic.Text = mySqldr("Plantopic")
                    Me.TxtPlantaget1.Text = mySqldr("Plantaget1")
                    Me.TxtPlantaget2.Text = mySqldr("Plantaget2")
                    Me.TxtPlantaget3.Text = mySqldr("Plantaget3")
                    Me.TxtPlantaget4.Text = mySqldr("Plantaget4")
                    Me.TxtPlantaget5.Text = mySqldr("Plantaget5")
                    Me.TxtPlanbudget.Value = mySqldr("Planbudget")
                    Me.TxtPlancomment.Text = mySqldr("Plancomment")

                    ' Policy level "1" selects the first combo entry; any other value selects the
                    ' second.
                    If mySqldr("Policylevel") = "1" Then
                        ComboPolicylevel.SelectedIndex = 0
                    Else
                        ComboPolicylevel.SelectedIndex = 1
                    End If


                    ' The reader must be closed before the adapters run their own commands on the
                    ' same connection, because the connection allows only one open reader at a
                    ' time.
                    mySqldr.Close()

                    ' Each child table is loaded into its own new DataSet and bound to its grid,
                    ' so after all three loads myDs holds only the policy rows.
                    mySelect = "Select * From Makplandetail Where Docno='" & SqlQuote(SeekCode) & "'"

                    Select Case myDatabasetype
                        Case MyDbtype.Oledb
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(mySelect, myConn)
                        Case MyDbtype.SqlServer
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(mySelect, myConn)
                        Case MyDbtype.Mysqldb
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)
                    End Select

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Makplandetail")
                    GridControldetail.DataSource = myDs.Tables("Makplandetail")

                    mySqldr.Close()

                    mySelect = "Select * From Makplanfile Where Docno='" & SqlQuote(SeekCode) & "'"

                    Select Case myDatabasetype
                        Case MyDbtype.Oledb
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(mySelect, myConn)
                        Case MyDbtype.SqlServer
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(mySelect, myConn)
                        Case MyDbtype.Mysqldb
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)
                    End Select

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Makplanfile")
                    GridControlFile.DataSource = myDs.Tables("Makplanfile")

                    mySqldr.Close()

                    mySelect = "Select * From Makplanpolicy Where Docno='" & SqlQuote(SeekCode) & "'"

                    Select Case myDatabasetype
                        Case MyDbtype.Oledb
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(mySelect, myConn)
                        Case MyDbtype.SqlServer
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(mySelect, myConn)
                        Case MyDbtype.Mysqldb
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)
                    End Select

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Makplanpolicy")
                    GridControlPolicy.DataSource = myDs.Tables("Makplanpolicy")


                    mySqldr.Close()

                End If ' -- Mysqldr.Hasrow


                mySqldr.Close()

            Else

                ' A view row is returned when the user is the listed person for the plan, or when
                ' the plan is open to everyone at policy level "1". The parentheses keep the Or
                ' from bypassing the Docno test; without them, a level "1" row from any document
                ' would match.
                mySelect = "Select * From View_makplanpolicy Where (Personcode='" & SqlQuote(myUserCode) & "' Or Policylevel='1') "
                mySelect = mySelect & " And Docno='" & SqlQuote(SeekCode) & "' "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelect
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                ' If several view rows match, for example one per listed person, only the first
                ' supplies the header fields.
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    Me.Text = SetMode(mFormtext, "Edit")
                    Me.TxtDocno.Text = mySqldr("Docno")
                    Me.TxtDays.DateTime = mySqldr("Days")
                    Me.TxtBeginday.DateTime = mySqldr("Beginday")
                    Me.TxtEndday.DateTime = mySqldr("Endday")
                    Me.TxtPlantopic.Text = mySqldr("Plantopic")
                    Me.TxtPlantaget1.Text = mySqldr("Plantaget1")
                    Me.TxtPlantaget2.Text = mySqldr("Plantaget2")
                    Me.TxtPlantaget3.Text = mySqldr("Plantaget3")
                    Me.TxtPlantaget4.Text = mySqldr("Plantaget4")
                    Me.TxtPlantaget5.Text = mySqldr("Plantaget5")
                    Me.TxtPlanbudget.Value = mySqldr("Planbudget")
                    Me.TxtPlancomment.Text = mySqldr("Plancomment")

                    If mySqldr("Policylevel") = "1" Then
                        ComboPolicylevel.SelectedIndex = 0
                    Else
                        ComboPolicylevel.SelectedIndex = 1
                    End If

                    mySqldr.Close()

                    ' Unlike the admin branch, detail rows here are sorted by Planitem.
                    mySelect = "Select * From Makplandetail Where Docno='" & SqlQuote(SeekCode) & "' Order By Planitem"

                    Select Case myDatabasetype
                        Case MyDbtype.Oledb
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(mySelect, myConn)
                        Case MyDbtype.SqlServer
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(mySelect, myConn)
                        Case MyDbtype.Mysqldb
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)
                    End Select

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Makplandetail")
                    GridControldetail.DataSource = myDs.Tables("Makplandetail")

                    mySqldr.Close()

                    mySelect = "Select * From Makplanfile Where Docno='" & SqlQuote(SeekCode) & "'"

                    Select Case myDatabasetype
                        Case MyDbtype.Oledb
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(mySelect, myConn)
                        Case MyDbtype.SqlServer
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(mySelect, myConn)
                        Case MyDbtype.Mysqldb
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)
                    End Select

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Makplanfile")
                    GridControlFile.DataSource = myDs.Tables("Makplanfile")

                    mySqldr.Close()

                    mySelect = "Select * From Makplanpolicy Where Docno='" & SqlQuote(SeekCode) & "'"

                    Select Case myDatabasetype
                        Case MyDbtype.Oledb
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(mySelect, myConn)
                        Case MyDbtype.SqlServer
                            myAdapter = New SqlDataAdapter
                            myAdapter.SelectCommand = New SqlCommand(mySelect, myConn)
                        Case MyDbtype.Mysqldb
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(mySelect, myConn)
                    End Select

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Makplanpolicy")
                    GridControlPolicy.DataSource = myDs.Tables("Makplanpolicy")

                    mySqldr.Close()

                Else

                    ' No visible row for this user: the form is left as it was, and the connection
                    ' is closed here because Exit Sub skips the close at the end of the Try.
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub

                End If ' --- Mysqldr.hasrow

                mySqldr.Close()

            End If

            ' Closing releases the connection; the grids keep showing their rows because the
            ' DataSets hold disconnected copies.
            myConn.Close()

        Catch ex As Exception

            ' Errors from opening, querying or converting values are shown after the mErrorMsg
            ' prefix, and the connection is closed so the next call starts from a closed state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try

    End Sub

End Class
