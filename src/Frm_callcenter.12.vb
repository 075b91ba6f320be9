' Shows and looks up customer records on the call-center form across three database back ends
' (OleDb, SQL Server, MySQL). ShowArcode picks a connection and command type by myDatabasetype,
' fills the customer fields from one row, and then may fill the contact fields from a second
' query. It keeps its connection, command and reader in form-level fields (myConn, myCmd, mySqlDr)
' rather than locals. The button handlers pass values to and from the search dialogs through the
' shared myFormParameterStrA/myFormParameterStrB variables, so each handler sets them before
' opening a dialog and reads them after it closes.
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports MySql.Data.MySqlClient
Partial Public Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the command as Object so one helper serves the OleDb, SqlClient and MySql commands
    ''' alike. Calls bind late, and CreateParameter yields a parameter of the provider that matches
    ''' the command.
    ''' </summary>
    Private Sub AddSqlParameter(ByVal cmd As Object, ByVal name As String, ByVal value As Object)
        Dim param As Object

        param = cmd.CreateParameter()
        param.ParameterName = name
        param.Value = value
        cmd.Parameters.Add(param)
    End Sub

    ''' <summary>
    ''' Fills the customer fields for SeekCode, then the contact fields if the contact name box is
    ''' blank. When no row matches, the boxes keep their values; nothing is cleared.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim mySql As String
        Dim myOleDbdr As OleDbDataReader
        Dim mySqlClientDr As SqlDataReader
        Dim myMySqlDr As MySqlDataReader
        Dim ex As Exception

        ' An empty code returns before any connection is made, so no query runs and no field
        ' changes.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        ' If myDatabasetype matches none of the three cases, myConn keeps whatever object it held
        ' before. The With block below then runs against that object.
        Select Case myDatabasetype
            Case EnumDatabasetype.Acc
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case EnumDatabasetype.Sql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case EnumDatabasetype.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySql = ""
        Try
            ' A new connection object has just been created here, so the close-if-open check
            ' cannot act on a connection left over from an earlier call.
            With myConn
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn
                .Open()
            End With

            ' Users at level "A" read the Arcode table directly. Any other level queries
            ' View_arcodepolicy, where a row shows only if its Personcode equals myUserCode or its
            ' Policylevel is '1'.
            If (myUserLevel = "A") Then
                mySql = "Select * From Arcode Where Arcode=@SeekCode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    AddSqlParameter(myCmd, "@SeekCode", SeekCode)
                    mySqlDr = .ExecuteReader
                End With

                ' Only the first row is read; a second row with the same code is ignored.
                mySqlDr.Read()
                If mySqlDr.HasRows = True Then
                    ' Convert.ToString turns a NULL column into an empty field, so the fill goes on
                    ' to the last field.
                    TxtArcode.Text = mySqlDr("Arcode")
                    TxtArtitle.Text = Convert.ToString(mySqlDr("Artitle"))
                    TxtArname.Text = Convert.ToString(mySqlDr("Arname"))
                    TxtAraddr1.Text = Convert.ToString(mySqlDr("Araddr1"))
                    TxtAraddr2.Text = Convert.ToString(mySqlDr("Araddr2"))
                    ComboArprovince.Text = Convert.ToString(mySqlDr("Arprovince"))
                    TxtArpostcode.Text = Convert.ToString(mySqlDr("Arpostcode"))
                    TxtArtel.Text = Convert.ToString(mySqlDr("Artel"))
                    TxtArmobile.Text = Convert.ToString(mySqlDr("Armobile"))
                    TxtArfax.Text = Convert.ToString(mySqlDr("Arfax"))
                    TxtArmail.Text = Convert.ToString(mySqlDr("Armail"))
                    TxtArweb.Text = Convert.ToString(mySqlDr("Arweb"))

                    TxtArsectorcode.Text = Convert.ToString(mySqlDr("Arsectorcode"))
                    TxtArsectordes.Text = Convert.ToString(mySqlDr("Arsectordes"))
                    TxtArlevelcode.Text = Convert.ToString(mySqlDr("Arlevelcode"))
                    TxtArleveldes.Text = Convert.ToString(mySqlDr("Arleveldes"))

                    ' The contact lookup runs only when no contact name has been entered yet, so a
                    ' name the operator already typed or picked is never overwritten.
                    If Trim(TxtArcontactname.Text).Length = 0 Then
                        ' The customer reader must be closed before the same connection runs a
                        ' second ExecuteReader, because a connection normally allows only one open
                        ' reader at a time.
                        mySqlDr.Close()
                        mySql = "Select * From Arcontact Where Arcode=@SeekCode"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Parameters.Clear()
                            AddSqlParameter(myCmd, "@SeekCode", SeekCode)
                            mySqlDr = .ExecuteReader
                        End With

                        mySqlDr.Read()
                        If mySqlDr.HasRows = True Then
                            TxtArcontacttitle.Text = Convert.ToString(mySqlDr("Arcontacttitle"))
                            TxtArcontactname.Text = Convert.ToString(mySqlDr("Arcontactname"))
                        End If
                    End If
                End If

                ' Whether or not the contact query ran, mySqlDr now refers to the last reader
                ' opened, so this closes that one.
                mySqlDr.Close()
            Else
                ' The user filter is in brackets so the OR does not swallow the Arcode condition.
                ' Without them, every Policylevel '1' row would match no matter what the code was.
                mySql = "Select * From  View_arcodepolicy  Where (Personcode=@UserCode Or Policylevel='1') "
                mySql = mySql & " And Arcode=@SeekCode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    AddSqlParameter(myCmd, "@UserCode", myUserCode)
                    AddSqlParameter(myCmd, "@SeekCode", SeekCode)
                    mySqlDr = .ExecuteReader
                End With

                mySqlDr.Read()
                If mySqlDr.HasRows = True Then
                    TxtArcode.Text = mySqlDr("Arcode")
                    TxtArtitle.Text = Convert.ToString(mySqlDr("Artitle"))
                    TxtArname.Text = Convert.ToString(mySqlDr("Arname"))
                    TxtAraddr1.Text = Convert.ToString(mySqlDr("Araddr1"))
                    TxtAraddr2.Text = Convert.ToString(mySqlDr("Araddr2"))
                    ComboArprovince.Text = Convert.ToString(mySqlDr("Arprovince"))
                    TxtArpostcode.Text = Convert.ToString(mySqlDr("Arpostcode"))
                    TxtArtel.Text = Convert.ToString(mySqlDr("Artel"))
                    TxtArmobile.Text = Convert.ToString(mySqlDr("Armobile"))
                    TxtArfax.Text = Convert.ToString(mySqlDr("Arfax"))
                    TxtArmail.Text = Convert.ToString(mySqlDr("Armail"))
                    TxtArweb.Text = Convert.ToString(mySqlDr("Arweb"))

                    TxtArsectorcode.Text = Convert.ToString(mySqlDr("Arsectorcode"))
                    TxtArsectordes.Text = Convert.ToString(mySqlDr("Arsectordes"))
                    TxtArlevelcode.Text = Convert.ToString(mySqlDr("Arlevelcode"))
                    TxtArleveldes.Text = Convert.ToString(mySqlDr("Arleveldes"))

                    ' Same contact rule as in the level "A" branch. The restricted branch reads
                    ' Arcontact directly, not through the policy view.
                    If Trim(TxtArcontactname.Text).Length = 0 Then
                        mySqlDr.Close()
                        mySql = "Select * From Arcontact Where Arcode=@SeekCode"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Parameters.Clear()
                            AddSqlParameter(myCmd, "@SeekCode", SeekCode)
                            mySqlDr = .ExecuteReader
                        End With

                        mySqlDr.Read()
                        If mySqlDr.HasRows = True Then
                            TxtArcontacttitle.Text = Convert.ToString(mySqlDr("Arcontacttitle"))
                            TxtArcontactname.Text = Convert.ToString(mySqlDr("Arcontactname"))
                        End If
                    End If
                End If

                mySqlDr.Close()
            End If

            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Hands the web box text to the operating system shell, which opens it with the default
    ''' handler for that address. A malformed address ends up in the exception message.
    ''' </summary>
    Private Sub BtnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLink.Click
        Dim ex As Exception
        Try
            If Len(TxtArweb.Text) > 0 Then
                System.Diagnostics.Process.Start(TxtArweb.Text)
            End If
        Catch ex
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BtnSeekArcontact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekArcontact.Click
        Dim frm As Frm_seekarcontact

        ' The customer code goes to the dialog through the shared myFormParameterStrA, so it must
        ' be set before ShowDialog.
        myFormParameterStrA = TxtArcode.Text

        If Trim(myFormParameterStrA).Length > 0 Then
            frm = New Frm_seekarcontact
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()

            ' After the dialog closes, myFormParameterStrA is read as the contact title and
            ' myFormParameterStrB as the name. Both are copied only when a name came back, so
            ' cancelling leaves the existing contact alone.
            If Trim(myFormParameterStrB).Length > 0 Then
                TxtArcontacttitle.Text = myFormParameterStrA
                TxtArcontactname.Text = myFormParameterStrB
            End If
            TxtArcontactname.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With a customer code, this asks the main form to show that customer's history. Without one,
    ''' it opens a search for calls that have no customer code.
    ''' </summary>
    Private Sub BtnShowCallhistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShowCallhistory.Click
        Dim frm As Frm_seeknonarcode
        Dim mySeekText As String

        If Trim(TxtArcode.Text).Length > 0 Then
            ' These values tell the main form what to open. Its TimerShow, firing 100 ms later,
            ' acts on them after this handler returns.
            myFormDataShow = "Frm_arcode"
            myFormParameterStrA = TxtArcode.Text

            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
        Else
            mySeekText = ""
            frm = New Frm_seeknonarcode
            frm.Location = New System.Drawing.Point(129, 101)

            ' The search is prefilled with the first non-blank field in this order: telephone,
            ' mobile, fax, name. For example, with a blank telephone and a filled mobile, the
            ' mobile number is used even if a name is present. If all four are blank, the search
            ' box starts empty.
            If Trim(TxtArtel.Text).Length > 0 Then
                mySeekText = TxtArtel.Text
            ElseIf Trim(TxtArmobile.Text).Length > 0 Then
                mySeekText = TxtArmobile.Text
            ElseIf Trim(TxtArfax.Text).Length > 0 Then
                mySeekText = TxtArfax.Text
            ElseIf Trim(TxtArname.Text).Length > 0 Then
                mySeekText = TxtArname.Text
            End If

            frm.TxtSeek.Text = mySeekText

            frm.ShowDialog(Me)
            frm.Dispose()
        End If
    End Sub


End Class
