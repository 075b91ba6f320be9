' Loads one quotation, chosen by its document number, into this form: header fields go into the
' editors and combos, and the quotation's detail lines, attachments and policy rows go into three
' grids. The provider classes are picked from myDatabasetype: 0 is OLE DB, 1 is SQL Server and 2
' is MySQL. The connection, command, reader and adapter are members kept outside this method, and
' each call replaces them. Level "A" users read the header from Quotationhead. Other users read it
' through View_quotationpolicy, which limits them to their own or level-1 quotations. If no header
' row is found, the form is left untouched.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Partial Public Class Frm_quotation
  Inherits Form

  ''' <summary>
  ''' SeekCode is the document number. An empty string returns at once, before any connection is
  ''' made.
  ''' </summary>
  Private Sub ShowQuotation(ByVal SeekCode As String)
    Dim mySqlText As String
    Dim myDs As DataSet
    Dim myRowno As Integer
    Dim mySeek As String
    Dim myUser As String
    If SeekCode.Length = 0 Then Return

    ' Single quotes are doubled so the values can sit inside the single-quoted SQL literals below.
    ' For example, O'Neil becomes O''Neil.
    mySeek = Replace(SeekCode, "'", "''")
    myUser = Replace(myUserCode, "'", "''")
    ' MySQL also reads a backslash as an escape inside string literals by default, so backslashes
    ' are doubled for that provider only. For example, A\B becomes A\\B.
    If myDatabasetype = 2 Then
      mySeek = Replace(mySeek, "\", "\\")
      myUser = Replace(myUser, "\", "\\")
    End If

    ' Fresh provider objects are created on every call. Any myDatabasetype value other than 0, 1
    ' or 2 creates none, and the earlier objects stay in place.
    Select Case myDatabasetype
      Case 0
        myConn = New OleDbConnection
        myCmd = New OleDbCommand
      Case 1
        myConn = New SqlConnection
        myCmd = New SqlCommand
      Case 2
        myConn = New MySqlConnection
        myCmd = New MySqlCommand
    End Select

    mySqlText = ""

    Try
      '---------------表头-----------------
      With myConn
        ' A connection's ConnectionString can only be set while it is closed, so an open
        ' connection is closed before the string is assigned.
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With

      ' Level "A" reads the base header table with no owner filter. Every other level goes through
      ' the filtered view in the Else branch.
      If myUserLevel = "A" Then
        mySqlText = "Select * From Quotationhead Where Docno='" & mySeek & "'"

        With myCmd
          .CommandType = CommandType.Text
          .CommandText = mySqlText
          .Connection = myConn

          mySqldr = .ExecuteReader
        End With

        ' Only the first row is used. HasRows reports whether the query returned any row at all,
        ' even after Read has moved past the data.
        mySqldr.Read()
        If mySqldr.HasRows = True Then
          ' The caption is rebuilt from mFormtext in "Edit" mode once a matching header exists.
          Text = SetMode(mFormtext, "Edit")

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
          TxtArtel.Text = mySqldr.Item("Artel")
          TxtArfax.Text = mySqldr.Item("Arfax")
          TxtArmail.Text = mySqldr.Item("Armail")
          ' Stored codes map to combo positions, where code "n" selects index n-1. For example,
          ' Taxtype "3" selects index 2. A code outside the listed values leaves the combo's
          ' current selection unchanged.
          If mySqldr.Item("Saletype") = "1" Then ComboSaletype.SelectedIndex = 0
          If mySqldr.Item("Saletype") = "2" Then ComboSaletype.SelectedIndex = 1
          TxtDateline.DateTime = mySqldr.Item("Dateline")
          TxtSendday.DateTime = mySqldr.Item("Sendday")
          If mySqldr.Item("Taxtype") = "1" Then ComboTaxtype.SelectedIndex = 0
          If mySqldr.Item("Taxtype") = "2" Then ComboTaxtype.SelectedIndex = 1
          If mySqldr.Item("Taxtype") = "3" Then ComboTaxtype.SelectedIndex = 2
          TxtTaxrate.Value = mySqldr.Item("Taxrate")
          TxtTotalamount.Value = mySqldr.Item("Totalamount")
          TxtReducepercent.Value = mySqldr.Item("Reducepercent")
          TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
          TxtTotalall.Value = mySqldr.Item("Totalall")
          TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
          TxtTotaltax.Value = mySqldr.Item("Totaltax")
          TxtComments.Text = mySqldr.Item("Comments")
          TxtCondition1.Text = mySqldr.Item("Condition1")
          TxtCondition2.Text = mySqldr.Item("Condition2")
          TxtCondition3.Text = mySqldr.Item("Condition3")
          TxtSalecode.Text = mySqldr.Item("Salecode")
          TxtSalename.Text = mySqldr.Item("Salename")
          TxtSaleteam.Text = mySqldr.Item("Saleteam")
          If mySqldr.Item("Presalestatus") = "1" Then ComboPresalestatus.SelectedIndex = 0
          If mySqldr.Item("Presalestatus") = "2" Then ComboPresalestatus.SelectedIndex = 1
          If mySqldr.Item("Presalestatus") = "3" Then ComboPresalestatus.SelectedIndex = 2
          If mySqldr.Item("Presalestatus") = "4" Then ComboPresalestatus.SelectedIndex = 3
          If mySqldr.Item("Paystatus") = "1" Then ComboPaystatus.SelectedIndex = 0
          If mySqldr.Item("Paystatus") = "2" Then ComboPaystatus.SelectedIndex = 1
          If mySqldr.Item("Paystatus") = "3" Then ComboPaystatus.SelectedIndex = 2
          TxtRemain.Value = mySqldr.Item("Remain")
          ' Only "1" selects index 0; any other Policylevel value selects index 1.
          If mySqldr.Item("Policylevel") = "1" Then ComboPolicylevel.SelectedIndex = 0 Else ComboPolicylevel.SelectedIndex = 1
          ' The reader must be closed before the adapters below run commands on the same
          ' connection, because only one open reader per connection is allowed here.
          mySqldr.Close()

          '----------------------读取明细数据
          mySqlText = "Select * From Quotationdetail Where Docno='" & mySeek & "' Order By Item "

          Select Case myDatabasetype
            Case 0
              myAdapter = New OleDbDataAdapter
              myAdapter.SelectCommand = New OleDbCommand(mySqlText, myConn)
            Case 1
              myAdapter = New SqlDataAdapter
              myAdapter.SelectCommand = New SqlCommand(mySqlText, myConn)
            Case 2
              myAdapter = New MySqlDataAdapter
              myAdapter.SelectCommand = New MySqlCommand(mySqlText, myConn)
          End Select

          ' Each grid gets its own new DataSet, so no rows from an earlier quotation stay in the
          ' bound table.
          myDs = New DataSet
          myAdapter.Fill(myDs, "Quotationdetail")

          GridControlDetail.DataSource = myDs.Tables("Quotationdetail")

          '----------------------读取附件数据
          mySqlText = "Select * From Quotationfile Where Docno='" & mySeek & "'"

          Select Case myDatabasetype
            Case 0
              myAdapter = New OleDbDataAdapter
              myAdapter.SelectCommand = New OleDbCommand(mySqlText, myConn)
            Case 1
              myAdapter = New SqlDataAdapter
              myAdapter.SelectCommand = New SqlCommand(mySqlText, myConn)
            Case 2
              myAdapter = New MySqlDataAdapter
              myAdapter.SelectCommand = New MySqlCommand(mySqlText, myConn)
          End Select

          myDs = New DataSet
          myAdapter.Fill(myDs, "Quotationfile")

          GridControlFile.DataSource = myDs.Tables("Quotationfile")

          ' The policy rows for the same document number are loaded into the third grid.
          mySqlText = "Select * From Quotationpolicy Where Docno='" & mySeek & "'"

          Select Case myDatabasetype
            Case 0
              myAdapter = New OleDbDataAdapter
              myAdapter.SelectCommand = New OleDbCommand(mySqlText, myConn)
            Case 1
              myAdapter = New SqlDataAdapter
              myAdapter.SelectCommand = New SqlCommand(mySqlText, myConn)
            Case 2
              myAdapter = New MySqlDataAdapter
              myAdapter.SelectCommand = New MySqlCommand(mySqlText, myConn)
          End Select

          myDs = New DataSet
          myAdapter.Fill(myDs, "Quotationpolicy")

          GridControlPolicy.DataSource = myDs.Tables("Quotationpolicy")
        End If
        ' This closes the reader when no header row was found. When the row was found, the reader
        ' is already closed and this second Close has no further effect.
        mySqldr.Close()

      Else '----------------------if not supervision
        ' The view returns a row only if the user's code is in Personcode or the quotation's
        ' Policylevel is "1". For example, user U01 sees its own quotations plus every level-1
        ' one.
        mySqlText = "Select * From View_quotationpolicy Where (Personcode='" & myUser & "' Or Policylevel='1') "
        ' The document-number condition is joined with And after the parenthesised Or, so it
        ' applies to both alternatives.
        mySqlText = mySqlText & " And Docno='" & mySeek & "' "

        With myCmd
          .CommandType = CommandType.Text
          .CommandText = mySqlText
          .Connection = myConn

          mySqldr = .ExecuteReader
        End With

        mySqldr.Read()
        ' If no row comes back, the quotation either doesn't exist or isn't visible to this user.
        ' In both cases nothing is loaded.
        If mySqldr.HasRows = True Then

          Text = SetMode(mFormtext, "Edit")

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
          TxtArtel.Text = mySqldr.Item("Artel")
          TxtArfax.Text = mySqldr.Item("Arfax")
          TxtArmail.Text = mySqldr.Item("Armail")
          If mySqldr.Item("Saletype") = "1" Then ComboSaletype.SelectedIndex = 0
          If mySqldr.Item("Saletype") = "2" Then ComboSaletype.SelectedIndex = 1
          TxtDateline.DateTime = mySqldr.Item("Dateline")
          TxtSendday.DateTime = mySqldr.Item("Sendday")
          If mySqldr.Item("Taxtype") = "1" Then ComboTaxtype.SelectedIndex = 0
          If mySqldr.Item("Taxtype") = "2" Then ComboTaxtype.SelectedIndex = 1
          If mySqldr.Item("Taxtype") = "3" Then ComboTaxtype.SelectedIndex = 2
          TxtTaxrate.Value = mySqldr.Item("Taxrate")
          TxtTotalamount.Value = mySqldr.Item("Totalamount")
          TxtReducepercent.Value = mySqldr.Item("Reducepercent")
          TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
          TxtTotalall.Value = mySqldr.Item("Totalall")
          TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
          TxtTotaltax.Value = mySqldr.Item("Totaltax")
          TxtComments.Text = mySqldr.Item("Comments")
          TxtCondition1.Text = mySqldr.Item("Condition1")
          TxtCondition2.Text = mySqldr.Item("Condition2")
          TxtCondition3.Text = mySqldr.Item("Condition3")
          TxtSalecode.Text = mySqldr.Item("Salecode")
          ' Unlike the level-A branch, this branch does not fill TxtSaleteam, so that field keeps
          ' whatever value it had before.
          TxtSalename.Text = mySqldr.Item("Salename")
          If mySqldr.Item("Presalestatus") = "1" Then ComboPresalestatus.SelectedIndex = 0
          If mySqldr.Item("Presalestatus") = "2" Then ComboPresalestatus.SelectedIndex = 1
          If mySqldr.Item("Presalestatus") = "3" Then ComboPresalestatus.SelectedIndex = 2
          If mySqldr.Item("Presalestatus") = "4" Then ComboPresalestatus.SelectedIndex = 3
          If mySqldr.Item("Paystatus") = "1" Then ComboPaystatus.SelectedIndex = 0
          If mySqldr.Item("Paystatus") = "2" Then ComboPaystatus.SelectedIndex = 1
          If mySqldr.Item("Paystatus") = "3" Then ComboPaystatus.SelectedIndex = 2
          TxtRemain.Value = mySqldr.Item("Remain")
          If mySqldr.Item("Policylevel") = "1" Then ComboPolicylevel.SelectedIndex = 0 Else ComboPolicylevel.SelectedIndex = 1
          ' Closed before the adapters reuse the connection, for the same reason as in the level-A
          ' branch.
          mySqldr.Close()


          '----------------------读取明细数据
          mySqlText = "Select * From Quotationdetail Where Docno='" & mySeek & "' Order By Item "

          Select Case myDatabasetype
            Case 0
              myAdapter = New OleDbDataAdapter
              myAdapter.SelectCommand = New OleDbCommand(mySqlText, myConn)
            Case 1
              myAdapter = New SqlDataAdapter
              myAdapter.SelectCommand = New SqlCommand(mySqlText, myConn)
            Case 2
              myAdapter = New MySqlDataAdapter
              myAdapter.SelectCommand = New MySqlCommand(mySqlText, myConn)
          End Select

          myDs = New DataSet
          myAdapter.Fill(myDs, "Quotationdetail")

          GridControlDetail.DataSource = myDs.Tables("Quotationdetail")

          '----------------------读取附件数据
          mySqlText = "Select * From Quotationfile Where Docno='" & mySeek & "'"

          Select Case myDatabasetype
            Case 0
              myAdapter = New OleDbDataAdapter
              myAdapter.SelectCommand = New OleDbCommand(mySqlText, myConn)
            Case 1
              myAdapter = New SqlDataAdapter
              myAdapter.SelectCommand = New SqlCommand(mySqlText, myConn)
            Case 2
              myAdapter = New MySqlDataAdapter
              myAdapter.SelectCommand = New MySqlCommand(mySqlText, myConn)
          End Select

          myDs = New DataSet
          myAdapter.Fill(myDs, "Quotationfile")

          GridControlFile.DataSource = myDs.Tables("Quotationfile")

          mySqlText = "Select * From Quotationpolicy Where Docno='" & mySeek & "'"

          Select Case myDatabasetype
            Case 0
              myAdapter = New OleDbDataAdapter
              myAdapter.SelectCommand = New OleDbCommand(mySqlText, myConn)
            Case 1
              myAdapter = New SqlDataAdapter
              myAdapter.SelectCommand = New SqlCommand(mySqlText, myConn)
            Case 2
              myAdapter = New MySqlDataAdapter
              myAdapter.SelectCommand = New MySqlCommand(mySqlText, myConn)
          End Select

          myDs = New DataSet
          myAdapter.Fill(myDs, "Quotationpolicy")

          GridControlPolicy.DataSource = myDs.Tables("Quotationpolicy")
        Else
          ' Returns from inside the Try, so the reader and connection are closed here first.
          mySqldr.Close()
          ' The connection is closed here because the Return skips the closing steps at the end of
          ' the Try.
          myConn.Close()
          Return
        End If
        ' The reader is already closed at this point, so this call and the one after the If block
        ' do nothing more.
        mySqldr.Close()

      End If

      mySqldr.Close()
      ' Normal completion releases the connection. The grids keep their filled DataTables, which
      ' need no open connection.
      myConn.Close()

    Catch ex As Exception
      ' Any failure, such as a column value that can't be converted to its editor's type, is shown
      ' as mErrorMsg followed by the exception text. Fields already assigned before the failure
      ' keep their new values.
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      ' On error only the connection is closed. The reader object is not closed in this path.
      myConn.Close()
    End Try
  End Sub

End Class
