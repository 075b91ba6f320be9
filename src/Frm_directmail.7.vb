' Fills the direct-mail detail grid with Arcode rows whose Arcode lies between the values in
' TxtBegin and TxtEnd. The rows can be narrowed by the Artype combo, and also by mail province
' when CheckProvince is ticked. The SQL text and the values are built separately: QueryParameter
' writes the placeholder that suits the active provider, and AddQueryParameters binds the values
' in the same order, so the two must agree on position. The three click handlers open the
' Frm_seekarcode search dialog modally and read its answer from myFormParameterStrA after it
' closes.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

#Region " Function & Sub "

    Private Function QueryParameter(ByVal myIndex As Integer) As String
        If myDatabasetype = 0 Then
            Return "?"
        Else
            Return "@p" & myIndex
        End If
    End Function

    Private Sub AddQueryParameters(ByVal myCommand As Object, ByVal ParamArray myValues() As String)
        For myIndex As Integer = 0 To myValues.Length - 1
            myCommand.Parameters.AddWithValue("@p" & myIndex, myValues(myIndex))
        Next
    End Sub

    ''' <summary>
    ''' Chooses one of four query shapes from two switches: whether CheckProvince is ticked and
    ''' whether ComboArtype is on its first entry. Each shape runs the same query twice, first into
    ''' the "Directmail" table, whose row count goes into myInt, then into "Directmaildetail", which
    ''' becomes the grid's data source. Errors are shown in a message box instead of being raised,
    ''' so a load that fails before the binding step leaves the grid bound to its earlier data.
    ''' </summary>
    Private Sub ShowArcode()
        ' mChkLoop stays False for the whole load and is set back to True in Finally, so it is
        ' restored even when the load fails.
        mChkLoop = False
        Dim myDs As DataSet
        Dim myInt As Integer
        Dim strQuery As String = ""
        myInt = 0
        SetTemp()
        ' A new connection of the provider chosen by myDatabasetype is created on every call. The
        ' adapter and command types below follow the same numbering, so all these Select Case
        ' blocks must stay in step.
        Select Case myDatabasetype  'Truong hop CSDL la Access
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Try
            With myConn
                ' Closes an open connection before its connection string is replaced, because
                ' ADO.NET does not allow changing the string of an open connection.
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If Not (CheckProvince.Checked) Then
                'ComboArtype.SelectedIndex=0 tuc la khong loc theo artype
                If ComboArtype.SelectedIndex = 0 Then
                    ' BETWEEN includes both ends and compares against the values as typed, so
                    ' begin "A001" and end "A010" return both endpoint rows. If begin sorts after
                    ' end, no rows come back.
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & "Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    ' Binds begin and then end, matching @p0 and @p1 in that order.
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text)

                    ' A fresh DataSet is made for each fill, so the count table and the detail
                    ' table never hold rows from an earlier fill.
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmail")
                    If Not (myDs.Tables("Directmail").Rows.Count = 0) Then
                        myInt = myDs.Tables("Directmail").Rows.Count
                    Else
                        myInt = 0

                    End If
                    ' Runs the same query again; this result, not the counted one, is what gets
                    ' bound to GridControlDetail.
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & "Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text)

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmaildetail")
                    Me.GridControlDetail.DataSource = myDs.Tables("Directmaildetail")
                Else    'tuc la loc theo artype
                    ' The Artype filter adds a third marker, so three values must be bound.
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & " And Artype=" & QueryParameter(2) & " "
                    strQuery = strQuery & " Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    ' Only the first character of the combo text is sent as Artype, so the text "K
                    ' - something" binds "K" and an empty text binds an empty string.
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text, Mid(ComboArtype.Text, 1, 1))

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmail")
                    If Not (myDs.Tables("Directmail").Rows.Count = 0) Then
                        myInt = myDs.Tables("Directmail").Rows.Count
                    Else
                        myInt = 0

                    End If
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & " And Artype=" & QueryParameter(2) & " "
                    strQuery = strQuery & "Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text, Mid(ComboArtype.Text, 1, 1))

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmaildetail")
                    Me.GridControlDetail.DataSource = myDs.Tables("Directmaildetail")
                End If
            Else
                ' In the province branches the province text is bound whole, as typed, unlike the
                ' Artype value.
                If ComboArtype.SelectedIndex = 0 Then
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & " And Armailprovince=" & QueryParameter(2) & " "
                    strQuery = strQuery & "Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text, Me.ComboArmailprovince.Text)

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmail")
                    If Not (myDs.Tables("Directmail").Rows.Count = 0) Then
                        myInt = myDs.Tables("Directmail").Rows.Count
                    Else
                        myInt = 0

                    End If
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & " And Armailprovince=" & QueryParameter(2) & " "
                    strQuery = strQuery & "Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text, Me.ComboArmailprovince.Text)

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmaildetail")
                    Me.GridControlDetail.DataSource = myDs.Tables("Directmaildetail")
                Else
                    ' With both filters the markers run begin, end, Artype, province. The
                    ' AddQueryParameters calls below must pass the values in exactly that order,
                    ' because OleDb binds by position.
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & " And Artype=" & QueryParameter(2) & " "
                    strQuery = strQuery & " And Armailprovince=" & QueryParameter(3) & " "
                    strQuery = strQuery & " Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text, Mid(ComboArtype.Text, 1, 1), Me.ComboArmailprovince.Text)

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmail")
                    If Not (myDs.Tables("Directmail").Rows.Count = 0) Then
                        myInt = myDs.Tables("Directmail").Rows.Count
                    Else
                        myInt = 0

                    End If
                    strQuery = "Select * From  Arcode  Where Arcode Between " & QueryParameter(0) & " And " & QueryParameter(1) & " "
                    strQuery = strQuery & " And Artype=" & QueryParameter(2) & " "
                    strQuery = strQuery & " And Armailprovince=" & QueryParameter(3) & " "
                    strQuery = strQuery & "Order by Arcode"
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDbCommand(strQuery, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strQuery, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strQuery, myConn)
                    End Select
                    AddQueryParameters(myAdapter.SelectCommand, Me.TxtBegin.Text, Me.TxtEnd.Text, Mid(ComboArtype.Text, 1, 1), Me.ComboArmailprovince.Text)

                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Directmaildetail")
                    Me.GridControlDetail.DataSource = myDs.Tables("Directmaildetail")
                End If
            End If

            'myInt là số bản ghi đã được trả về

            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg is put before the provider's message, and the exception goes no further
            ' than this message box.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            ' Runs on success and on failure. Closing an ADO.NET connection that is already closed
            ' does nothing, so this second close causes no error.
            myConn.Close()
        End Try
    End Sub

#End Region

#Region " Control Events "

    'hiển thị Popup search cho ô mã hợp đồng bắt đầu In
    Private Sub BtnSeekbegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin.Click
        ' ShowDialog blocks until the search dialog closes, so myFormParameterStrA is read only
        ' after the user has finished the search.
        Dim myFormSearch As Frm_seekarcode
        myFormSearch = New Frm_seekarcode()
        myFormSearch.Location = New Point(129, 101)
        myFormSearch.ShowDialog(Me)
        ' A modal form is hidden, not disposed, when it closes, so Dispose is called here. The
        ' result survives because it is held in myFormParameterStrA, not on the dialog.
        myFormSearch.Dispose()

        ' myFormParameterStrA is not cleared before the dialog opens, so if the dialog leaves it
        ' unchanged, the textbox gets the value left by an earlier search.
        Me.TxtBegin.Text = myFormParameterStrA        'myFormParameterStrA chứa kết quả trả về
    End Sub
    'hiển thị popup search cho ô mã hợp đồn kết thúc In
    Private Sub BtnSeekend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend.Click
        ' Follows the same flow as BtnSeekbegin_Click but writes the chosen code to the end of the
        ' range.
        Dim myFormSearch As Frm_seekarcode
        myFormSearch = New Frm_seekarcode()
        myFormSearch.Location = New Point(129, 101)
        myFormSearch.ShowDialog(Me)
        myFormSearch.Dispose()

        Me.TxtEnd.Text = myFormParameterStrA        'myFormParameterStrA chứa kết quả trả về
    End Sub
    'hien thi popup search on customer
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        ' The grid-cell button editor's version of the search; instead of filling a textbox, it
        ' passes the result to ShowDataArcode.
        Dim myFormSearch As Frm_seekarcode
        myFormSearch = New Frm_seekarcode()
        myFormSearch.Location = New Point(129, 101)
        myFormSearch.ShowDialog(Me)
        myFormSearch.Dispose()
        ' Blank or whitespace-only results such as "   " are skipped, so ShowDataArcode is called
        ' only with non-blank text.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowDataArcode(myFormParameterStrA)
        End If
    End Sub

#End Region

End Class
