Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

     Private Sub AddData()
        Dim i As Integer
        Dim mRunDocno As Integer

        Dim StrAuto As String = ""

        If mCanadd = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(ComboCallstatus.Text).Length = 0 Then
            MessageBox.Show(mNotStatusMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Trim(ComboRemote.Text).Length = 0 Then
            MessageBox.Show(mNotRemoteMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Call ChkPolicy()
        If mChkPolicy = False Then
            MessageBox.Show(mNotPolicyaddMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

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

        StrAuto = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            StrAuto = "Select * From  Callcenterhead Where Docno='" & TxtDocno.Text & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrAuto
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If

            mySqldr.Close()

            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    StrAuto = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtDocno.Text = mySqldr.Item("Callcenterdocref") & RunDigit(mySqldr.Item("Callcenterdocrun") + 1)
                        mRunDocno = mySqldr.Item("Callcenterdocrun")
                        mRunDocno = mRunDocno + 1
                        mySqldr.Close()
                        StrAuto = "Update Docno Set Callcenterdocrun=" & mRunDocno & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = StrAuto
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If

            StrAuto = "Insert Into Callcenterhead (Docno,Days,Times,Arsectorcode,Arsectordes,Arcode,Artitle,Arname,"
            StrAuto = StrAuto & " Araddr1,Araddr2,Arprovince,Arpostcode,Artel,Armobile,Arfax,Armail,Arweb,Arcontacttitle,Arcontactname,"
            StrAuto = StrAuto & " Arlevelcode,Arleveldes,Mediacode,Mediades,Contactcode,Contactdes,Contactdepartment,Problemcode,"
            StrAuto = StrAuto & " Problemdes,Personcodecontact,Personnamecontact,Urgent,Usercode,Policylevel,Callstatus,Remoteservice )"
            StrAuto = StrAuto & " Values ('" & TxtDocno.Text & "',"
            StrAuto = StrAuto & "'" & CheckDate(TxtDays.DateTime) & "',"
            StrAuto = StrAuto & "'" & TxtTimes.Text & "',"
            StrAuto = StrAuto & "'" & TxtArsectorcode.Text & "',"
            StrAuto = StrAuto & "'" & TxtArsectordes.Text & "',"
            StrAuto = StrAuto & "'" & TxtArcode.Text & "',"
            StrAuto = StrAuto & "'" & TxtArtitle.Text & "',"
            StrAuto = StrAuto & "'" & TxtArname.Text & "',"
            StrAuto = StrAuto & "'" & TxtAraddr1.Text & "',"
            StrAuto = StrAuto & "'" & TxtAraddr2.Text & "',"
            StrAuto = StrAuto & "'" & ComboArprovince.Text & "',"
            StrAuto = StrAuto & "'" & TxtArpostcode.Text & "',"
            StrAuto = StrAuto & "'" & TxtArtel.Text & "',"
            StrAuto = StrAuto & "'" & TxtArmobile.Text & "',"
            StrAuto = StrAuto & "'" & TxtArfax.Text & "',"
            StrAuto = StrAuto & "'" & TxtArmail.Text & "',"
            StrAuto = StrAuto & "'" & TxtArweb.Text & "',"
            StrAuto = StrAuto & "'" & TxtArcontacttitle.Text & "',"
            StrAuto = StrAuto & "'" & TxtArcontactname.Text & "',"
            StrAuto = StrAuto & "'" & TxtArlevelcode.Text & "',"
            StrAuto = StrAuto & "'" & TxtArleveldes.Text & "',"
            StrAuto = StrAuto & "'" & TxtMediacode.Text & "',"
            StrAuto = StrAuto & "'" & TxtMediades.Text & "',"
            StrAuto = StrAuto & "'" & TxtContactcode.Text & "',"
            StrAuto = StrAuto & "'" & TxtContactdes.Text & "',"
            StrAuto = StrAuto & "'" & ComboContactdepartment.Text & "',"
            StrAuto = StrAuto & "'" & TxtProblemcode.Text & "',"
            StrAuto = StrAuto & "'" & TxtProblemdes.Text & "',"
            StrAuto = StrAuto & "'" & TxtPersoncodecontact.Text & "',"
            StrAuto = StrAuto & "'" & TxtPersonnamecontact.Text & "',"
            StrAuto = StrAuto & "'" & Mid(ComboUrgent.Text, 1, 1) & "',"
            StrAuto = StrAuto & "'" & myUserCode & "',"
            StrAuto = StrAuto & "'" & Mid(ComboPolicylevel.Text, 1, 1) & "',"
            StrAuto = StrAuto & "'" & Mid(ComboCallstatus.Text, 1, 1) & "',"
            StrAuto = StrAuto & "'" & Mid(ComboRemote.Text, 1, 1) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrAuto
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewDetail.MoveFirst()

            For i = 0 To GridViewDetail.RowCount - 1

                If GridViewDetail.GetFocusedRowCellValue("Calldes") <> "" Then

                    StrAuto = "Insert Into Callcenterdetail(Docno,CallItem,Calldes)"
                    StrAuto = StrAuto & " Values ('" & TxtDocno.Text & "',"
                    StrAuto = StrAuto & "" & GridViewDetail.GetFocusedRowCellValue("CallItem") & ","
                    StrAuto = StrAuto & "'" & GridViewDetail.GetFocusedRowCellValue("Calldes") & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next


            GridViewDetail.MoveFirst()

            GridViewPolicy.MoveFirst()
            For i = 0 To GridViewPolicy.RowCount - 1

                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then

                    StrAuto = "Insert Into Callcenterpolicy(Docno,Personcode,Personname)"
                    StrAuto = StrAuto & " Values ('" & TxtDocno.Text & "',"
                    StrAuto = StrAuto & "'" & GridViewPolicy.GetFocusedRowCellValue("Personcode") & "',"
                    StrAuto = StrAuto & "'" & GridViewPolicy.GetFocusedRowCellValue("Personname") & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next
            GridViewPolicy.MoveFirst()

            GridViewFile.MoveFirst()
            Dim davg As String

            For i = 0 To GridViewFile.RowCount - 1
                If GridViewFile.GetFocusedRowCellValue("Attnfiledes") <> "" Or GridViewFile.GetFocusedRowCellValue("Attnfilepath") <> "" Then
                    StrAuto = "Insert Into Callcenterfile(Docno,Attnfileitem,Attnfiledes,Attnfilepath)"
                    StrAuto = StrAuto & " Values ('" & TxtDocno.Text & "',"
                    StrAuto = StrAuto & "" & GridViewFile.GetFocusedRowCellValue("Attnfileitem") & ","
                    StrAuto = StrAuto & "'" & GridViewFile.GetFocusedRowCellValue("Attnfiledes") & "',"

                    If myDatabasetype = 2 Then
                        davg = Replace(GridViewFile.GetFocusedRowCellValue("Attnfilepath"), "\", "\\")
                        StrAuto = StrAuto & "'" & davg & "')"
                    Else
                        StrAuto = StrAuto & "'" & GridViewFile.GetFocusedRowCellValue("Attnfilepath") & "')"
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrAuto
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewFile.MoveNext()
            Next
            GridViewFile.MoveFirst()

            If mIDs > 0 Then
                StrAuto = "Update Phonelist Set Refdoc='" & TxtDocno.Text & "',"
                StrAuto = StrAuto & "Arcode='" & TxtArcode.Text & "',Arname='" & TxtArname.Text & "',"
                StrAuto = StrAuto & "Arprovince='" & ComboArprovince.Text & "',"
                StrAuto = StrAuto & "Callcenteradd='Y',Arsectorcode='" & TxtArsectorcode.Text & "',"
                StrAuto = StrAuto & "Arsectordes='" & TxtArsectordes.Text & "' "
                StrAuto = StrAuto & "Where ID=" & mIDs & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrAuto
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

            End If


            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()

            If myClearText = "Y" Then Call ClearText()
            Exit Sub

        Catch myException As Exception
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try

    End Sub

End Class
