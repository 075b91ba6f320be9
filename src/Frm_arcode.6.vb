Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography

Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

Imports System.Windows.Forms
Imports System.Windows.Forms.MessageBox

Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edited Arcode record and all of its child tables in one database transaction. It
    ''' first runs a series of guard checks: the edit flag, a non-empty code, ChkPolicy, a Yes/No
    ''' confirmation and, when required, a policy person. It then opens a connection of the
    ''' configured provider and checks that the record exists. For each child table it deletes the
    ''' record's rows and re-inserts them from the form's grids, walking each grid by moving its
    ''' focused row. The log entry is written on the same transaction before the commit, and any
    ''' exception rolls back every change.
    ''' </summary>
    Private Sub EditData()
        ' A value of "N" in mCanedit makes the method return silently, without a message, before
        ' any database work.
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' The Arcode text box is the key for every WHERE clause below, so an empty code is
        ' rejected before a connection is opened.
        If TxtArcode.Text.Length = 0 Then
            MessageBox.Show(mNotDocnoMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ChkPolicy()
        ' The result of ChkPolicy decides whether this user may edit the record; False shows the
        ' policy message and stops.
        If ChkPolicy() = False Then
            MessageBox.Show(mNotPolicyeditMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The user gets a Yes/No question. Answering No leaves the database untouched, because no
        ' connection has been opened yet.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Index 1 of the policy level combo requires at least one policy person. MoveFirst focuses
        ' the first grid row so GetFocusedRowCellValue reads that row's Personcode, and an empty
        ' value there blocks the save.
        If ComboPolicylevel.SelectedIndex = 1 Then
            GridViewPolicy.MoveFirst()
            If GridViewPolicy.GetFocusedRowCellValue("Personcode") = "" Then
                MessageBox.Show(mNotPolicyMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' Provider choice is 0 for OleDb, 1 for SQL Server and 2 for MySQL. There is no Case Else,
        ' so any other value leaves myConn and myCmd holding whatever objects they already
        ' referenced.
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
        Dim Sql As String = ""
        Try
            ' An already open connection is closed before the connection string is set and the
            ' connection is opened again.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below is given myTr. This makes the deletes and inserts
            ' all-or-nothing: they are committed together near the end or rolled back together in
            ' the Catch.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Checks that the record still exists in Arcode before anything is deleted. Read is
            ' called first, then HasRows tells whether the reader returned a row.
            Sql = "Select * From  Arcode Where Arcode='" & SqlText(TxtArcode.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                ' Exit Sub inside the Try still runs the Finally block, and the transaction is
                ' left uncommitted, so no change is kept.
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If


            ' LoopConV is the history link ID written into Arcode further down. It stays 0 unless
            ' a new main history row is inserted below.
            Dim LoopConV As Integer = 0
            ' Every Arhistory row for this Arcode is removed here, including rows linked from
            ' contacts. Contact history is re-inserted later only for contacts whose link ID
            ' matches a row in dsHistory.
            Sql = "Delete From Arhistory "
            Sql &= "Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Only when the first character of the type combo text is "2" is a main history row
            ' saved. An empty dsHistoryMain table also skips it and leaves LoopConV at 0.
            If Mid(ComboArtype.Text, 1, 1) = "2" Then
                If dsHistoryMain.Tables("Arhistory").Rows.Count > 0 Then
                    ' The maximum is taken over the whole Arhistory table, not just this Arcode.
                    ' For example, a largest existing ID of 41 gives a new ID of 42, and an empty
                    ' table yields NULL, which leaves 0 and gives 1.
                    Sql = "Select Max(HistorylinkID) as MAX_ITEM From Arhistory "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If IsDBNull(mySqldr.Item("MAX_ITEM")) = False Then
                            LoopConV = mySqldr.Item("MAX_ITEM")
                        End If
                    End If
                    mySqldr.Close()
                    LoopConV = LoopConV + 1
                    ' Only the first row of dsHistoryMain's Arhistory table is written. Text
                    ' columns go through SqlText inside single quotes, while ChildNo and
                    ' Incomepermonth are concatenated unquoted as numeric literals.
                    Sql = "  INSERT INTO Arhistory ( HistorylinkID , Arcode , Sex , Marrystatus , ChildNo , Education , Incomepermonth , Nationality , "
                    Sql &= " Origin , Relegation , Occupation , IDCardNo , VisaNo , Hobby )  "
                    Sql &= " Values (" & LoopConV & ","
                    Sql &= "'" & SqlText(TxtArcode.Text) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Sex")) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Marrystatus")) & "',"
                    Sql &= "" & dsHistoryMain.Tables("Arhistory").Rows(0).Item("ChildNo") & ","
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Education")) & "',"
                    Sql &= "" & dsHistoryMain.Tables("Arhistory").Rows(0).Item("Incomepermonth") & ","
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Nationality")) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Origin")) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Relegation")) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Occupation")) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("IDCardNo")) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("VisaNo")) & "',"
                    Sql &= "'" & SqlText(dsHistoryMain.Tables("Arhistory").Rows(0).Item("Hobby")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
            End If
            'Edit Arcode
            Sql = "Update  Arcode Set "
            ' The type and policy level columns store only the first character of their combo
            ' text, matching the Mid test used for the type above.
            Sql &= "Artype='" & SqlText(Mid(ComboArtype.Text, 1, 1)) & "',"
            Sql &= "Artitle='" & SqlText(TxtArtitle.Text) & "',"
            Sql &= "Arname='" & SqlText(TxtArname.Text) & "',"
            Sql &= "Arnickname='" & SqlText(TxtArnickname.Text) & "',"
            Sql &= "Araddr1='" & SqlText(TxtAraddr1.Text) & "',"

            Sql &= "Araddr2='" & SqlText(TxtAraddr2.Text) & "',"
            Sql &= "Arprovince='" & SqlText(ComboArprovince.Text) & "',"
            Sql &= "Arpostcode='" & SqlText(TxtArpostcode.Text) & "',"

            Sql &= "Armailaddr1='" & SqlText(TxtArmailaddr1.Text) & "',"
            Sql &= "Armailaddr2='" & SqlText(TxtArmailaddr2.Text) & "',"
            Sql &= "Armailprovince='" & SqlText(ComboArmailprovince.Text) & "',"
            Sql &= "Armailpostcode='" & SqlText(TxtArmailpostcode.Text) & "',"

            Sql &= "Artel='" & SqlText(TxtArtel.Text) & "',"
            Sql &= "Arfax='" & SqlText(TxtArfax.Text) & "',"
            Sql &= "Armobile='" & SqlText(TxtArmobile.Text) & "',"
            Sql &= "Armail='" & SqlText(TxtArmail.Text) & "',"

            Sql &= "Arweb='" & SqlText(TxtArweb.Text) & "',"
            Sql &= "Arlevelcode='" & SqlText(TxtArlevelcode.Text) & "',"
            Sql &= "Arleveldes='" & SqlText(TxtArleveldes.Text) & "',"
            Sql &= "Argroup='" & SqlText(TxtArgroup.Text) & "',"
            Sql &= "Argroupdes='" & SqlText(TxtArgroupdes.Text) & "',"

            Sql &= "Arbirthday='" & SqlText(TxtArbirthday.Text) & "',"
            Sql &= "Businesscode='" & SqlText(TxtBusinesscode.Text) & "',"
            Sql &= "Businessdes='" & SqlText(TxtBusinessdes.Text) & "',"
            Sql &= "Arsectorcode='" & SqlText(TxtArsectorcode.Text) & "',"
            Sql &= "Arsectordes='" & SqlText(TxtArsectordes.Text) & "',"

            ' Links the record to the main history row inserted above, or to 0 when none was
            ' inserted. UserCode records the current user as the editor.
            Sql &= "HistorylinkID=" & LoopConV & ","
            Sql &= "UserCode='" & myUserCode & "',"
            Sql &= "Policylevel='" & SqlText(Mid(ComboPolicylevel.Text, 1, 1)) & "' "
            Sql &= " Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'Delete Arcontact
            Sql = "Delete From Arcontact "
            ' The contact rows are replaced wholesale. They are deleted here and rebuilt from
            ' GridViewContact in the loop below.
            Sql &= "Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            'Save Arcontact
            GridViewContact.MoveFirst()
            Dim Loop1 As Integer = 0

            ' Loop1 only counts iterations; the row actually read is the grid's focused row,
            ' advanced by MoveNext at the end of each pass. The loop therefore depends on
            ' MoveFirst having been called just before it.
            For Loop1 = 0 To CInt(GridViewContact.RowCount) - 1
                ' HistoryID is reset for every contact, so a contact with no matching history row
                ' is stored with link ID 0.
                Dim HistoryID As Integer = 0
                Dim LoopHis As Integer
                ' Contacts with an empty name are skipped, but Loop1 still advances. For example,
                ' if grid rows 1 and 3 have names and row 2 does not, the items saved are 1 and 3.
                If GridViewContact.GetFocusedRowCellValue("Arcontactname") <> "" Then
                    If dsHistory.Tables("Arhistory").Rows.Count > 0 Then
                        ' Looks for the dsHistory row whose HistorylinkID equals the contact's
                        ' current link ID. That row's data is copied into a freshly numbered
                        ' history row.
                        For LoopHis = 0 To dsHistory.Tables("Arhistory").Rows.Count - 1
                            If dsHistory.Tables("Arhistory").Rows(LoopHis)("HistorylinkID") = GridViewContact.GetFocusedRowCellValue("HistorylinkID") Then
                                ' The maximum is read again for every match, so IDs keep rising
                                ' within the transaction. If the main history row took 42, the
                                ' first linked contact gets 43 and the next gets 44.
                                Sql = "Select Max(HistorylinkID) as MAX_ITEM From Arhistory "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = Sql
                                    .Connection = myConn
                                    .Transaction = myTr
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr.Item("MAX_ITEM")) = False Then
                                        HistoryID = mySqldr.Item("MAX_ITEM")
                                    End If
                                End If
                                mySqldr.Close()
                                HistoryID = HistoryID + 1
                                Sql = "  INSERT INTO Arhistory ( HistorylinkID , Arcode , Sex , Marrystatus , ChildNo , Education , Incomepermonth , Nationality , "
                                Sql &= " Origin , Relegation , Occupation , IDCardNo , VisaNo , Hobby )  "
                                Sql &= " Values ('" & HistoryID & "',"
                                Sql &= "'" & SqlText(TxtArcode.Text) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Sex")) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Marrystatus")) & "',"
                                Sql &= "" & dsHistory.Tables("Arhistory").Rows(LoopHis).Item("ChildNo") & ","
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Education")) & "',"
                                Sql &= "" & dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Incomepermonth") & ","
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Nationality")) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Origin")) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Relegation")) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Occupation")) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("IDCardNo")) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("VisaNo")) & "',"
                                Sql &= "'" & SqlText(dsHistory.Tables("Arhistory").Rows(LoopHis).Item("Hobby")) & "')"
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = Sql
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                                ' Exit For leaves only the inner history search after the first
                                ' match; the outer contact loop continues.
                                Exit For
                            End If
                        Next
                    End If
                    Sql = "INSERT INTO Arcontact ( Arcode , Arcontactitem , Arcontacttitle , Arcontactname , Arcontactnickname , Arcontactposition ,"
                    Sql &= " Arcontactaddr1 , Arcontactaddr2 , Arcontactprovince , Arcontactpostcode , Arcontacttel , Arcontactmobile , Arcontactfax , "
                    Sql &= " Arcontactmail , Arcontactweb , Arcontactcomments , Arcontactbirthday , HistorylinkID) "
                    Sql &= " Values ('" & SqlText(TxtArcode.Text) & "',"
                    ' The Arcontactitem number is the grid position plus one, not a count of saved
                    ' contacts.
                    Sql &= "" & Loop1 + 1 & ","
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontacttitle")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactname")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactnickname")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactposition")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactaddr1")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactaddr2")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactprovince")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactpostcode")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontacttel")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactmobile")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactfax")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactmail")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactweb")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactcomments")) & "',"
                    Sql &= "'" & SqlText(GridViewContact.GetFocusedRowCellValue("Arcontactbirthday")) & "',"
                    ' The contact stores the newly allocated history ID, or 0 when no history row
                    ' matched.
                    Sql &= "" & HistoryID & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If

                GridViewContact.MoveNext()
            Next
            ' Focus is returned to the first row after each grid loop, leaving the grids
            ' positioned as they were before the save.
            GridViewContact.MoveFirst()
            'Delete Arlike
            Sql = "Delete From Arlike "
            Sql &= "Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            'Save Arlike
            GridViewLike.MoveFirst()

            For Loop1 = 0 To CInt(GridViewLike.RowCount) - 1
                ' A like row is saved when either its code or its description is non-empty. No
                ' item number is stored for this table.
                If GridViewLike.GetFocusedRowCellValue("Likecode") <> "" Or GridViewLike.GetFocusedRowCellValue("Likedes") <> "" Then
                    Sql = "INSERT INTO Arlike ( Arcode , Likecode , Likedes , Likecomments)"
                    Sql &= " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql &= "'" & SqlText(GridViewLike.GetFocusedRowCellValue("Likecode")) & "',"
                    Sql &= "'" & SqlText(GridViewLike.GetFocusedRowCellValue("Likedes")) & "',"
                    Sql &= "'" & SqlText(GridViewLike.GetFocusedRowCellValue("Likecomments")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewLike.MoveNext()
            Next
            GridViewLike.MoveFirst()
            'Delete Arunlike
            Sql = "Delete From  Arunlike "
            Sql &= "Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            'Save Arunlike
            GridViewUnlike.MoveFirst()
            For Loop1 = 0 To CInt(GridViewUnlike.RowCount) - 1
                ' Unlike rows follow the same rule as like rows: either the code or the
                ' description must be non-empty for the row to be inserted.
                If GridViewUnlike.GetFocusedRowCellValue("Unlikecode") <> "" Or GridViewUnlike.GetFocusedRowCellValue("Unlikedes") <> "" Then
                    Sql = "INSERT INTO Arunlike (Arcode , Unlikecode , Unlikedes , Unlikecomments)"
                    Sql &= " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql &= "'" & SqlText(GridViewUnlike.GetFocusedRowCellValue("Unlikecode")) & "',"
                    Sql &= "'" & SqlText(GridViewUnlike.GetFocusedRowCellValue("Unlikedes")) & "',"
                    Sql &= "'" & SqlText(GridViewUnlike.GetFocusedRowCellValue("Unlikecomments")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewUnlike.MoveNext()
            Next
            GridViewUnlike.MoveFirst()
            'Delete Arcomments
            Sql = "Delete From  Arcomments  "
            Sql &= "Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'Save Arcomments
            GridViewComments.MoveFirst()
            For Loop1 = 0 To CInt(GridViewComments.RowCount) - 1
                ' Comments are numbered by grid position plus one, the same way as contacts. Blank
                ' comments are skipped but still use up their number.
                If GridViewComments.GetFocusedRowCellValue("Arcomments") <> "" Then
                    Sql = "INSERT INTO Arcomments  (Arcode , Arcommentsitem , Arcomments)"
                    Sql &= " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql &= "" & Loop1 + 1 & ","
                    Sql &= "'" & SqlText(GridViewComments.GetFocusedRowCellValue("Arcomments")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewComments.MoveNext()
            Next
            GridViewComments.MoveFirst()
            'Delete Ardoclink
            Sql = "Delete From  Ardoclink  "
            Sql &= "Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'Save Ardoclink
            GridViewDoclink.MoveFirst()
            Dim Doclinkfilepath As String
            For Loop1 = 0 To CInt(GridViewDoclink.RowCount) - 1
                ' A document link row is kept when either its description or its file path is
                ' non-empty. Its item number is the grid position plus one.
                If GridViewDoclink.GetFocusedRowCellValue("Doclinkdes") <> "" Or GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath") <> "" Then
                    Sql = "INSERT INTO Ardoclink ( Arcode , Ardoclinkitem , Doclinkdes , Doclinkfilepath ) "
                    Sql &= " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql &= "" & Loop1 + 1 & ","
                    Sql &= "'" & SqlText(GridViewDoclink.GetFocusedRowCellValue("Doclinkdes")) & "',"
                    ' For MySQL, backslashes in the path are doubled before single quotes are
                    ' doubled. In default MySQL mode a backslash inside a string literal is an
                    ' escape character, so a path such as C:\docs\a.pdf is sent as
                    ' C:\\docs\\a.pdf. Other providers pass the path through SqlText instead.
                    If myDatabasetype = 2 Then
                        Doclinkfilepath = Replace(GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath"), "\", "\\")
                        Sql &= "'" & Replace(Doclinkfilepath, "'", "''") & "')"
                    Else
                        Sql &= "'" & SqlText(GridViewDoclink.GetFocusedRowCellValue("Doclinkfilepath")) & "')"
                    End If

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDoclink.MoveNext()
            Next
            GridViewDoclink.MoveFirst()
            'Delete Arpolicy
            Sql = "Delete From  Arpolicy "
            Sql &= " Where Arcode='" & SqlText(TxtArcode.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'Save Arpolicy
            GridViewPolicy.MoveFirst()
            For Loop1 = 0 To CInt(GridViewPolicy.RowCount) - 1
                ' Only grid rows with a Personcode are inserted into Arpolicy. The first such row
                ' is the one the policy-level check near the top required.
                If GridViewPolicy.GetFocusedRowCellValue("Personcode") <> "" Then
                    Sql = "INSERT INTO Arpolicy ( Arcode , Personcode , Personname ) "
                    Sql &= " Values ('" & SqlText(TxtArcode.Text) & "',"
                    Sql &= "'" & SqlText(GridViewPolicy.GetFocusedRowCellValue("Personcode")) & "',"
                    Sql &= "'" & SqlText(GridViewPolicy.GetFocusedRowCellValue("Personname")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPolicy.MoveNext()
            Next

            GridViewPolicy.MoveFirst()
            ' The log helper matching the provider is given the same connection, command and
            ' transaction, with action code "E". The log row is therefore committed or rolled back
            ' together with the edit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Me.Name, TxtArcode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Me.Name, TxtArcode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Me.Name, TxtArcode.Text, "E", "", myConn, myCmd, myTr)
            End Select
            ' Commit happens only after every delete, insert and log write has succeeded.
            myTr.Commit()
            ' The form's fields are cleared only after a successful commit, and only when
            ' myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception

            ' Any failure in the steps above lands here: the message shows the exception text, and
            ' the whole transaction is undone.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The inner Try with an empty Catch keeps a failed rollback from raising a second
            ' exception, for example when the transaction was never started or the connection is
            ' already broken.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including the not-found exit and the error path, so the
            ' connection is released whenever the method leaves the Try.
            myConn.Close()

        End Try
    End Sub
End Class
