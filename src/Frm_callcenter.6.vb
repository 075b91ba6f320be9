Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Enums
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    Private Sub EditData()
        If mCanedit = "N" Then
        Else
            If TxtDocno.Text.Length = 0 Then
                MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If Trim(ComboCallstatus.Text).Length = 0 Then
                    MessageBox.Show(mNotStatusMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    If Trim(ComboRemote.Text).Length = 0 Then
                        MessageBox.Show(mNotRemoteMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        ChkPolicy()
                        If mChkPolicy = False Then
                            MessageBox.Show(mNotPolicyeditMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                                Exit Sub
                            Else
                                Select Case myDatabasetype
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
                                Dim sql As String = ""
                                Dim i As Integer
                                Try
                                    With myConn
                                        If .State = ConnectionState.Open Then .Close()
                                        .ConnectionString = myStrConn
                                        .Open()
                                    End With
                                    myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                                    sql = "Select * From  Callcenterhead Where Docno='" & TxtDocno.Text & "'"
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        mySqldr = .ExecuteReader
                                    End With
                                    mySqldr.Read()
                                    If mySqldr.HasRows = False Then
                                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        mySqldr.Close() : myConn.Close()
                                        Exit Sub
                                    Else
                                        mySqldr.Close()
                                    End If
                                    sql = "Update Callcenterhead Set "
                                    sql = sql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
                                    sql = sql & "Times='" & TxtTimes.Text & "',"
                                    sql = sql & "Arsectorcode='" & TxtArsectorcode.Text & "',"
                                    sql = sql & "Arsectordes='" & TxtArsectordes.Text & "',"
                                    sql = sql & "Arcode='" & TxtArcode.Text & "',"
                                    sql = sql & "Artitle='" & TxtArtitle.Text & "',"
                                    sql = sql & "Arname='" & TxtArname.Text & "',"
                                    sql = sql & "Araddr1='" & TxtAraddr1.Text & "',"
                                    sql = sql & "Araddr2='" & TxtAraddr2.Text & "',"
                                    sql = sql & "Arprovince='" & ComboArprovince.Text & "',"
                                    sql = sql & "Arpostcode='" & TxtArpostcode.Text & "',"
                                    sql = sql & "Artel='" & TxtArtel.Text & "',"
                                    sql = sql & "Armobile='" & TxtArmobile.Text & "',"
                                    sql = sql & "Arfax='" & TxtArfax.Text & "',"
                                    sql = sql & "Armail='" & TxtArmail.Text & "',"
                                    sql = sql & "Arweb='" & TxtArweb.Text & "',"
                                    sql = sql & "Arcontacttitle='" & TxtArcontacttitle.Text & "',"
                                    sql = sql & "Arcontactname='" & TxtArcontactname.Text & "',"
                                    sql = sql & "Arlevelcode='" & TxtArlevelcode.Text & "',"
                                    sql = sql & "Arleveldes='" & TxtArleveldes.Text & "',"
                                    sql = sql & "Mediacode='" & TxtMediacode.Text & "',"
                                    sql = sql & "Mediades='" & TxtMediades.Text & "',"
                                    sql = sql & "Contactcode='" & TxtContactcode.Text & "',"
                                    sql = sql & "Contactdes='" & TxtContactdes.Text & "',"
                                    sql = sql & "Contactdepartment='" & ComboContactdepartment.Text & "',"
                                    sql = sql & "Problemcode='" & TxtProblemcode.Text & "',"
                                    sql = sql & "Problemdes='" & TxtProblemdes.Text & "',"
                                    sql = sql & "Personcodecontact='" & TxtPersoncodecontact.Text & "',"
                                    sql = sql & "Personnamecontact='" & TxtPersonnamecontact.Text & "',"
                                    sql = sql & "Urgent='" & Mid(ComboUrgent.Text, 1, 1) & "',"
                                    sql = sql & "UserCode='" & myUserCode & "',"
                                    sql = sql & "Policylevel='" & Mid(ComboPolicylevel.Text, 1, 1) & "',"
                                    sql = sql & "Callstatus='" & Mid(ComboCallstatus.Text, 1, 1) & "',"
                                    sql = sql & "Remoteservice='" & Mid(ComboRemote.Text, 1, 1) & "' "
                                    sql = sql & " Where Docno='" & TxtDocno.Text & "' "
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With

                                    sql = "Delete From Callcenterdetail "
                                    sql = sql & "Where Docno='" & TxtDocno.Text & "'"
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    GridViewDetail.MoveFirst()
                                    For i = 0 To GridViewDetail.RowCount - 1
                                        If GridViewDetail.GetFocusedRowCellValue("Calldes") <> "" Then
                                            sql = "Insert Into Callcenterdetail(Docno,CallItem,Calldes)"
                                            sql = sql & " Values ('" & TxtDocno.Text & "',"
                                            sql = sql & "" & GridViewDetail.GetFocusedRowCellValue("CallItem") & ","
                                            sql = sql & "'" & GridViewDetail.GetFocusedRowCellValue("Calldes") & "')"
                                            With myCmd
                                                .CommandType = CommandType.Text
                                                .CommandText = sql
                                                .Connection = myConn
                                                .Transaction = myTr
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                        GridViewDetail.MoveNext()
                                    Next
                                    GridViewDetail.MoveFirst()

                                    'หัวข้อนโยบาย
                                    sql = "Delete From Callcenterpolicy "
                                    sql = sql & "Where Docno='" & TxtDocno.Text & "'"
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    GridViewPolicy.MoveFirst()
                                    For i = 0 To GridViewPolicy.RowCount - 1
                                        If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                                            sql = "Insert Into Callcenterpolicy(Docno,Personcode,Personname)"
                                            sql = sql & " Values ('" & TxtDocno.Text & "',"
                                            sql = sql & "'" & GridViewPolicy.GetFocusedRowCellValue("Personcode") & "',"
                                            sql = sql & "'" & GridViewPolicy.GetFocusedRowCellValue("Personname") & "')"
                                            With myCmd
                                                .CommandType = CommandType.Text
                                                .CommandText = sql
                                                .Connection = myConn
                                                .Transaction = myTr
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                        GridViewPolicy.MoveNext()
                                    Next
                                    GridViewPolicy.MoveFirst()

                                    'ไฟล์แนบ
                                    sql = "Delete From Callcenterfile "
                                    sql = sql & "Where Docno='" & TxtDocno.Text & "'"
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    GridViewFile.MoveFirst()
                                    Dim chrsequest As String
                                    For i = 0 To GridViewFile.RowCount - 1
                                        If GridViewFile.GetFocusedRowCellValue("Attnfiledes") <> "" _
                                           Or GridViewFile.GetFocusedRowCellValue("Attnfilepath") <> "" Then
                                            sql = "Insert Into Callcenterfile(Docno,Attnfileitem,Attnfiledes,Attnfilepath)"
                                            sql = sql & " Values ('" & TxtDocno.Text & "',"
                                            sql = sql & "" & GridViewFile.GetFocusedRowCellValue("Attnfileitem") & ","
                                            sql = sql & "'" & GridViewFile.GetFocusedRowCellValue("Attnfiledes") & "',"
                                            If myDatabasetype = 2 Then
                                                chrsequest = Replace(GridViewFile.GetFocusedRowCellValue("Attnfilepath"), "\", "\\")
                                                sql = sql & "'" & chrsequest & "')"
                                            Else
                                                sql = sql & "'" & GridViewFile.GetFocusedRowCellValue("Attnfilepath") & "')"
                                            End If
                                            With myCmd
                                                .CommandType = CommandType.Text
                                                .CommandText = sql
                                                .Connection = myConn
                                                .Transaction = myTr
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                        GridViewFile.MoveNext()
                                    Next
                                    GridViewFile.MoveFirst()

                                    'write to phonelist
                                    If mIDs > 0 Then
                                        sql = "Update Phonelist Set Refdoc='" & TxtDocno.Text & "',"
                                        sql = sql & "Arcode='" & TxtArcode.Text & "',Arname='" & TxtArname.Text & "',"
                                        sql = sql & "Arprovince='" & ComboArprovince.Text & "',"
                                        sql = sql & "Callcenteradd='Y',Arsectorcode='" & TxtArsectorcode.Text & "',"
                                        sql = sql & "Arsectordes='" & TxtArsectordes.Text & "' "
                                        sql = sql & "Where ID=" & mIDs & ""
                                        With myCmd
                                            .CommandType = CommandType.Text
                                            .CommandText = sql
                                            .Connection = myConn
                                            .Transaction = myTr
                                            .ExecuteNonQuery()
                                        End With
                                    End If
                                    Select Case myDatabasetype
                                        Case 0
                                            SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                                        Case 1
                                            SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                                        Case 2
                                            SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                                    End Select
                                    myTr.Commit()
                                    If myClearText = "Y" Then
                                        ClearText()
                                    End If

                                Catch ex As Exception
                                    MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Try
                                        myTr.Rollback()
                                    Catch
                                    End Try
                                Finally
                                    myConn.Close()
                                End Try
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Class
