Imports MySql.Data.MySqlClient

Partial Public Class Frm_quotation
    Inherits System.Windows.Forms.Form

#Region "EditData"
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        Dim mySQL As String
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ChkPolicy()
        If Not mChkPolicy Then
            MessageBox.Show(mNotPolicyeditMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySQL = "Select * From  Quotationhead Where Docno='" & TxtDocno.Text & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mySQL = "Update Quotationhead Set "
            mySQL = mySQL & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            mySQL = mySQL & "Times='" & TxtTimes.Text & "',"
            mySQL = mySQL & "Arsectorcode='" & TxtArsectorcode.Text & "',"
            mySQL = mySQL & "Arsectordes='" & TxtArsectordes.Text & "',"
            mySQL = mySQL & "Arcode='" & TxtArcode.Text & "',"
            mySQL = mySQL & "Artitle='" & TxtArtitle.Text & "',"
            mySQL = mySQL & "Arname='" & TxtArname.Text & "',"
            mySQL = mySQL & "Araddr1='" & TxtAraddr1.Text & "',"
            mySQL = mySQL & "Araddr2='" & TxtAraddr2.Text & "',"
            mySQL = mySQL & "Artel='" & TxtArtel.Text & "',"
            mySQL = mySQL & "Arfax='" & TxtArfax.Text & "',"
            mySQL = mySQL & "Armail='" & TxtArmail.Text & "',"
            mySQL = mySQL & " Saletype='" & Mid(ComboSaletype.Text, 1, 1) & "',"
            mySQL = mySQL & "Dateline='" & CheckDate(TxtDateline.DateTime) & "',"
            mySQL = mySQL & "Sendday='" & CheckDate(TxtSendday.DateTime) & "',"
            mySQL = mySQL & " Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "',"
            mySQL = mySQL & "Taxrate=" & CStr(TxtTaxrate.Value) & ","
            mySQL = mySQL & "Totalamount=" & CStr(TxtTotalamount.Value) & ","
            mySQL = mySQL & "Reducepercent=" & CStr(TxtReducepercent.Value) & ","
            mySQL = mySQL & "Totalreduce=" & CStr(TxtTotalreduce.Value) & ","
            mySQL = mySQL & "Totalall=" & CStr(TxtTotalall.Value) & ","
            mySQL = mySQL & "Totaltrade=" & CStr(TxtTotaltrade.Value) & ","
            mySQL = mySQL & "Totaltax=" & CStr(TxtTotaltax.Value) & ","
            mySQL = mySQL & "Comments='" & TxtComments.Text & "',"
            mySQL = mySQL & "Condition1='" & TxtCondition1.Text & "',"
            mySQL = mySQL & "Condition2='" & TxtCondition2.Text & "',"
            mySQL = mySQL & "Condition3='" & TxtCondition3.Text & "',"
            mySQL = mySQL & "Salecode='" & TxtSalecode.Text & "',"
            mySQL = mySQL & "Salename='" & TxtSalename.Text & "',"
            mySQL = mySQL & "Saleteam='" & TxtSaleteam.Text & "',"
            mySQL = mySQL & " Presalestatus='" & Mid(ComboPresalestatus.Text, 1, 1) & "',"
            mySQL = mySQL & " Paystatus='" & Mid(ComboPaystatus.Text, 1, 1) & "',"
            mySQL = mySQL & "Remain=" & CStr(TxtRemain.Value) & ","
            mySQL = mySQL & " Usercode='" & myUserCode & "',"
            mySQL = mySQL & " Policylevel='" & Mid(ComboPolicylevel.Text, 1, 1) & "' "
            mySQL = mySQL & " Where Docno='" & TxtDocno.Text & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mySQL = "Delete From Quotationdetail "
            mySQL = mySQL & "Where Docno='" & TxtDocno.Text & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            Dim mi, i As Integer
            mi = 0
            GridViewDetail.MoveFirst()
            For i = 0 To GridViewDetail.RowCount - 1
                If GridViewDetail.GetFocusedRowCellValue("Stcode") <> "" Then
                    mi = mi + 1
                    mySQL = "Insert Into Quotationdetail(Docno,Item,Stcode,Stdes,Commission,"
                    mySQL = mySQL & " Stcount,SN,Quan,Price,Sumprice,Reduceitempercent,ReduceItem,Amount)"
                    mySQL = mySQL & " Values ('" & TxtDocno.Text & "',"
                    mySQL = mySQL & "" & CStr(mi) & ","
                    mySQL = mySQL & "'" & GridViewDetail.GetFocusedRowCellValue("Stcode") & "',"
                    mySQL = mySQL & "'" & GridViewDetail.GetFocusedRowCellValue("Stdes") & "',"
                    mySQL = mySQL & "'" & Mid(CStr(GridViewDetail.GetFocusedRowCellValue("Commission")), 1, 1) & "',"
                    mySQL = mySQL & "'" & GridViewDetail.GetFocusedRowCellValue("Stcount") & "',"
                    mySQL = mySQL & "'" & GridViewDetail.GetFocusedRowCellValue("SN") & "',"
                    mySQL = mySQL & "" & GridViewDetail.GetFocusedRowCellValue("Quan") & ","
                    mySQL = mySQL & "" & GridViewDetail.GetFocusedRowCellValue("Price") & ","
                    mySQL = mySQL & "" & GridViewDetail.GetFocusedRowCellValue("Sumprice") & ","
                    mySQL = mySQL & "" & GridViewDetail.GetFocusedRowCellValue("Reduceitempercent") & ","
                    mySQL = mySQL & "" & GridViewDetail.GetFocusedRowCellValue("ReduceItem") & ","
                    mySQL = mySQL & "" & GridViewDetail.GetFocusedRowCellValue("Amount") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next i
            GridViewDetail.MoveFirst()

            mySQL = "Delete From Quotationpolicy "
            mySQL = mySQL & "Where Docno='" & TxtDocno.Text & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mySQL = "Delete From Quotationfile "
            mySQL = mySQL & "Where Docno='" & TxtDocno.Text & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewFile.MoveFirst()
            For i = 0 To GridViewFile.RowCount - 1
                If GridViewFile.GetFocusedRowCellValue("Qfiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Qfilepath") <> "" Then
                    mySQL = "Insert Into Quotationfile(Docno,Qfileitem,Qfiledes,Qfilepath)"
                    mySQL = mySQL & " Values ('" & TxtDocno.Text & "',"
                    mySQL = mySQL & "" & GridViewFile.GetFocusedRowCellValue("Qfileitem") & ","
                    mySQL = mySQL & "'" & GridViewFile.GetFocusedRowCellValue("Qfiledes") & "',"
                    If myDatabasetype = 2 Then
                        Dim mpath As String = Replace(CStr(GridViewFile.GetFocusedRowCellValue("Qfilepath")), "\", "\\")
                        mySQL = mySQL & "'" & mpath & "')"
                    Else
                        mySQL = mySQL & "'" & GridViewFile.GetFocusedRowCellValue("Qfilepath") & "')"
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next i
            GridViewFile.MoveFirst()

            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                    mySQL = "Insert Into Quotationpolicy(Docno,Personcode,Personname)"
                    mySQL = mySQL & " Values ('" & TxtDocno.Text & "',"
                    mySQL = mySQL & "'" & GridViewPolicy.GetFocusedRowCellValue("Personcode") & "',"
                    mySQL = mySQL & "'" & GridViewPolicy.GetFocusedRowCellValue("Personname") & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next i
            GridViewPolicy.MoveFirst()

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name,
                                       TxtDocno.Text, "E", "",
                                       myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name,
                                       TxtDocno.Text, "E", "",
                                       myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name,
                                       TxtDocno.Text, "E", "",
                                       myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
