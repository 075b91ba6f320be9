' Loads one note, chosen by its document number, into this form's header controls and three grids:
' detail lines, policy entries and attached files. The shared database type flag picks the
' provider classes in ShowNote and the placeholder style in ParamMark, so the same SQL text runs
' on OLE DB, SQL Server or MySQL. A user at level "A" reads the header from Notehead. Any other
' user reads it through View_notepolicy and only sees notes naming them or marked with policy
' level 1. The Print and Design toolbar buttons both go to PrintData and differ only in the mode
' letter they pass.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb

Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form

    Private Function ParamMark(ByVal Name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & Name
    End Function

    ''' <summary>
    ''' Fills the form for SeekCode, or leaves the controls as they are if no header row is found or
    ''' visible to this user. It uses the shared myConn, myCmd, mySqldr and myAdapter, so calls must
    ''' not overlap.
    ''' </summary>
    Private Sub ShowNote(ByVal SeekCode As String)
        Dim Str As String = ""
        Dim ds As DataSet
        ' An empty document number returns at once, before any connection is created or opened.
        If SeekCode.Length = 0 Then Exit Sub
        ' A type outside 0 to 2 creates nothing here, so the myConn and myCmd objects left from
        ' earlier calls are reused.
        Select Case myModule.myDatabasetype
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
        Try
            With myConn
                ' The connection object was created just above, so the Open check matters only
                ' when an earlier object was kept because the type matched no case.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If myUserLevel = "A" Then
                Str = "Select * From Notehead "
                Str = Str & "Where Docno=" & ParamMark("Docno") & " "


                'Head
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Parameters.Clear()
                    ' Only one parameter is used, so the "@Docno" name binds correctly whether the
                    ' text holds "?" or "@Docno".
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                With mySqldr
                    ' The result of Read is not checked. HasRows alone decides whether a header
                    ' exists, and the fields below come from the first row.
                    .Read()
                    If .HasRows = True Then
                        Me.Text = SetMode(mFormtext, "Edit")
                        TxtDocno.Text = .Item("Docno")
                        TxtDays.DateTime = .Item("Days")
                        TxtNotesubject.Text = .Item("Notesubject")
                        ' A Noteactive value of "1" selects the first combo entry. Every other
                        ' value, including "0", selects the second.
                        If .Item("Noteactive") = "1" Then
                            ComboNoteactive.SelectedIndex = 0
                        Else
                            ComboNoteactive.SelectedIndex = 1
                        End If

                        If .Item("Policylevel") = "1" Then
                            ComboPolicylevel.SelectedIndex = 0
                        Else
                            ComboPolicylevel.SelectedIndex = 1
                        End If

                        ' The reader must be closed before the adapters reuse the same open
                        ' connection, because it would still hold that connection. The later Close
                        ' calls in this block act on this already closed reader.
                        .Close()
                        'Detail
                        Str = "Select * From Notedetail "
                        Str = Str & "Where Docno=" & ParamMark("Docno") & " "
                        Str = Str & "Order by Noteitem"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDbCommand(Str, myConn)
                            Case 1
                                myAdapter = New SqlDataAdapter
                                myAdapter.SelectCommand = New SqlCommand(Str, myConn)
                            Case 2
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Str, myConn)
                        End Select
                        ' This adds a parameter to the adapter's own new command, not to myCmd, so
                        ' the earlier Parameters.Clear does not touch it. Fill leaves the open
                        ' connection open for the next query.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                        ' Each grid gets its own new DataSet, so rebinding one grid does not
                        ' change the tables behind the other two.
                        ds = New DataSet
                        myAdapter.Fill(ds, "Notedetail")
                        GridControlDetail.DataSource = ds.Tables("Notedetail")
                        .Close()
                        'Policy
                        Str = "Select * From Notepolicy "
                        Str = Str & "Where Docno=" & ParamMark("Docno") & " "
                        ' Policy rows are sorted by person code. Unlike the header query, this one
                        ' is not filtered by user, so any user who can see the note sees all of
                        ' its policy entries.
                        Str = Str & "Order by Personcode"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDbCommand(Str, myConn)
                            Case 1
                                myAdapter = New SqlDataAdapter
                                myAdapter.SelectCommand = New SqlCommand(Str, myConn)
                            Case 2
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Str, myConn)
                        End Select
                        myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                        ds = New DataSet
                        myAdapter.Fill(ds, "Notepolicy")
                        GridControlPolicy.DataSource = ds.Tables("Notepolicy")
                        .Close()
                        'npfiele
                        Str = "Select * From Notefile "
                        Str = Str & "Where Docno=" & ParamMark("Docno") & " "
                        Str = Str & "Order by Notefileitem"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDbCommand(Str, myConn)
                            Case 1
                                myAdapter = New SqlDataAdapter
                                myAdapter.SelectCommand = New SqlCommand(Str, myConn)
                            Case 2
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Str, myConn)
                        End Select
                        myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                        ds = New DataSet
                        myAdapter.Fill(ds, "Notefile")
                        GridControlFile.DataSource = ds.Tables("Notefile")
                        .Close()

                    End If
                    ' If no header row exists, this close is the only one reached, and the form
                    ' keeps whatever it showed before.
                    .Close()
                End With
            Else 'สิทธิ์ของ User
                Str = "Select * From View_notepolicy "
                ' The parentheses keep the Or inside the Docno filter. With policy level 1 the
                ' note is visible to every user, otherwise only to the person named on the row.
                ' For example, user "U1" sees note "N5" when a row has Personcode "U1" or
                ' Policylevel "1".
                Str = Str & "Where (Personcode=" & ParamMark("Personcode") & " Or Policylevel='1') "
                Str = Str & " And Docno=" & ParamMark("Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Parameters.Clear()
                    ' Personcode is added before Docno because its placeholder comes first in the
                    ' text. Under OLE DB the "?" marks bind by position, so swapping these two
                    ' lines would compare the person code with the document number.
                    .Parameters.AddWithValue("@Personcode", myUserCode)
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                With mySqldr
                    .Read()
                    ' The view may return several rows for one document, one per policy entry. The
                    ' header fields are read from the first row only.
                    If .HasRows = True Then
                        Me.Text = SetMode(mFormtext, "Edit")
                        TxtDocno.Text = .Item("Docno")
                        TxtDays.DateTime = .Item("Days")
                        TxtNotesubject.Text = .Item("Notesubject")
                        If .Item("Noteactive") = "1" Then
                            ComboNoteactive.SelectedIndex = 0
                        Else
                            ComboNoteactive.SelectedIndex = 1
                        End If

                        If .Item("Policylevel") = "1" Then
                            ComboPolicylevel.SelectedIndex = 0
                        Else
                            ComboPolicylevel.SelectedIndex = 1
                        End If

                        .Close()
                        'Detail
                        Str = "Select * From Notedetail "
                        Str = Str & "Where Docno=" & ParamMark("Docno") & " "
                        Str = Str & "Order by Noteitem"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDbCommand(Str, myConn)
                            Case 1
                                myAdapter = New SqlDataAdapter
                                myAdapter.SelectCommand = New SqlCommand(Str, myConn)
                            Case 2
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Str, myConn)
                        End Select
                        ' The detail, policy and file loads repeat the level "A" branch exactly. A
                        ' change to one branch's queries or grids usually needs the same change in
                        ' the other.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                        ds = New DataSet
                        myAdapter.Fill(ds, "Notedetail")
                        GridControlDetail.DataSource = ds.Tables("Notedetail")
                        .Close()
                        'Policy
                        Str = "Select * From Notepolicy "
                        Str = Str & "Where Docno=" & ParamMark("Docno") & " "
                        Str = Str & "Order by Personcode"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDbCommand(Str, myConn)
                            Case 1
                                myAdapter = New SqlDataAdapter
                                myAdapter.SelectCommand = New SqlCommand(Str, myConn)
                            Case 2
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Str, myConn)
                        End Select
                        myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                        ds = New DataSet
                        myAdapter.Fill(ds, "Notepolicy")
                        GridControlPolicy.DataSource = ds.Tables("Notepolicy")
                        .Close()
                        'npfiele
                        Str = "Select * From Notefile "
                        Str = Str & "Where Docno=" & ParamMark("Docno") & " "
                        Str = Str & "Order by Notefileitem"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDbCommand(Str, myConn)
                            Case 1
                                myAdapter = New SqlDataAdapter
                                myAdapter.SelectCommand = New SqlCommand(Str, myConn)
                            Case 2
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Str, myConn)
                        End Select
                        myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                        ds = New DataSet
                        myAdapter.Fill(ds, "Notefile")
                        GridControlFile.DataSource = ds.Tables("Notefile")


                    Else
                        ' A user with no matching row closes the reader and connection and
                        ' returns. The form keeps its previous contents and Me.Text is not
                        ' switched to edit mode.
                        .Close()
                        myConn.Close()
                        Exit Sub
                    End If
                    .Close()

                End With
            End If
            ' The connection is opened and closed within each call, so no connection stays open
            ' between loads.
            myConn.Close()
        Catch ex As Exception
            ' Any failure, while opening, querying or converting a column value, is shown as a
            ' warning prefixed with mErrorMsg. Controls already filled before the failure keep
            ' their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Closing here also releases a connection that an open reader or a failed Fill left in
            ' use.
            myConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Passes mode "P" to PrintData. The Design button below differs only by passing "D".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub



End Class
