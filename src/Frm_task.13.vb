' Loads a customer record selected by its Arcode into the task form's fields and offers buttons to
' open the customer's web address, start an email, and pick a contact person through a dialog.
' ShowArcode opens a connection for whichever of three providers myDatabasetype selects, reads the
' first matching row, and fills the text boxes. It runs a second query for a contact only when no
' contact is shown yet. The contact boxes are cleared whenever TxtArcode changes, so a new code
' drops the previous contact. Connection, command, reader and dialog results travel through shared
' fields.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    Private Function ParamMark(ByVal Name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & Name
    End Function

    ''' <summary>
    ''' An empty code returns at once, without touching the connection or the form.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim mStr As String
        If SeekCode.Length = 0 Then Exit Sub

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

        mStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Level "A" users read the Arcode table directly. Everyone else reads
            ' View_arcodepolicy, limited to rows where Personcode is the current user or
            ' Policylevel is '1'.
            If myUserLevel = "A" Then
                mStr = "Select * From Arcode Where Arcode=" & ParamMark("Arcode")

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    ' The name here must match ParamMark's "@" & Name for SQL Server and MySQL;
                    ' OleDb ignores it.
                    .Parameters.AddWithValue("@Arcode", SeekCode)

                    mySqldr = .ExecuteReader
                End With
                ' Only the first row is used. If nothing matches, the form keeps whatever values
                ' it already had.
                mySqldr.Read()
                If mySqldr.HasRows = True Then

                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    ComboArprovince.Text = mySqldr.Item("Arprovince")
                    TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArmobile.Text = mySqldr.Item("Armobile")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArweb.Text = mySqldr.Item("Arweb")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")

                    ' Writing TxtArcode above fires TxtArcode_TextChanged, which empties the
                    ' contact boxes, so this lookup runs for a new code. If the same code is
                    ' loaded again, the text does not change, and a contact already chosen is
                    ' kept.
                    If Trim(TxtArcontactname.Text).Length = 0 Then
                        ' The first reader is closed before the second command runs on the same
                        ' shared connection.
                        mySqldr.Close()

                        mStr = "Select * From Arcontact Where Arcode=" & ParamMark("Arcode")

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mStr
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Arcode", SeekCode)

                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        ' A customer with several contacts gets only the first row the query
                        ' returns.
                        If mySqldr.HasRows = True Then
                            TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                            TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                        End If
                    End If
                End If
                mySqldr.Close()
            Else
                mStr = "Select * From View_arcodepolicy Where (Personcode=" & ParamMark("Personcode") & " Or Policylevel='1') "
                mStr = mStr & " And Arcode=" & ParamMark("Arcode") & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    ' For OleDb the two values must be added in this order, Personcode then
                    ' Arcode, to line up with the two "?" markers in mStr.
                    .Parameters.AddWithValue("@Personcode", myUserCode)
                    .Parameters.AddWithValue("@Arcode", SeekCode)

                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtArcode.Text = mySqldr.Item("Arcode")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    TxtAraddr2.Text = mySqldr.Item("Araddr2")
                    ComboArprovince.Text = mySqldr.Item("Arprovince")
                    TxtArpostcode.Text = mySqldr.Item("Arpostcode")
                    TxtArtel.Text = mySqldr.Item("Artel")
                    TxtArmobile.Text = mySqldr.Item("Armobile")
                    TxtArfax.Text = mySqldr.Item("Arfax")
                    TxtArmail.Text = mySqldr.Item("Armail")
                    TxtArweb.Text = mySqldr.Item("Arweb")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")

                    If Trim(TxtArcontactname.Text).Length = 0 Then
                        mySqldr.Close()

                        mStr = "Select * From Arcontact Where Arcode=" & ParamMark("Arcode")

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mStr
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Arcode", SeekCode)

                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                            TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                        End If
                    End If
                End If
                mySqldr.Close()
            End If

            myConn.Close()

        Catch ex As Exception
            ' Any failure during open, query or field assignment shows the message with mErrorMsg
            ' in front, then closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLink.Click
        Try
            If Len(TxtArweb.Text) > 0 Then
                ' Process.Start hands the text to the shell, which opens it with the default
                ' handler, such as a browser for a web address.
                Process.Start(TxtArweb.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BtnSeekArcontact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcontact.Click
        Dim mFrm As Frm_seekarcontact

        ' The code is passed to the dialog through the shared myFormParameterStrA. On return, A
        ' holds the contact title and myFormParameterStrB the name.
        myFormParameterStrA = TxtArcode.Text
        If Trim(myFormParameterStrA).Length > 0 Then
            mFrm = New Frm_seekarcontact
            mFrm.Location = New System.Drawing.Point(129, 101)
            mFrm.ShowDialog(Me)
            mFrm.Dispose()

            ' A blank name after the dialog, for example when nothing was picked, leaves the
            ' current contact boxes unchanged.
            If Trim(myFormParameterStrB).Length > 0 Then
                TxtArcontacttitle.Text = myFormParameterStrA
                TxtArcontactname.Text = myFormParameterStrB
            End If
            TxtArcontactname.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any edit to the code, typed or loaded by ShowArcode, clears the contact so it cannot belong
    ''' to a different customer.
    ''' </summary>
    Private Sub TxtArcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtArcode.TextChanged
        TxtArcontacttitle.Text = ""
        TxtArcontactname.Text = ""
    End Sub

    Private Sub BtnSendmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail.Click
        If Trim(TxtArmail.Text).Length = 0 Then
            Return
        End If

        Try
            ' The address is prefixed with "mailto:" so the shell opens the default mail program.
            ' Any error is caught and nothing is shown.
            Process.Start("mailto:" & TxtArmail.Text)
        Catch ex As Exception

        End Try
    End Sub
End Class
