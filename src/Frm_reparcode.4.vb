Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the six lookup lists over one connection that stays open for all six queries. Each
    ''' reader is closed before the next ExecuteReader on the same connection, since a connection
    ''' serves one open reader at a time.
    ''' </summary>
    Private Sub ShowCombo()
        ' With no Case Else, a database type matching none of these leaves myConn and myCmd as
        ' they were.
        Select Case myDatabasetype
            Case ADatabasetype.Type_Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case ADatabasetype.Type_SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case ADatabasetype.Type_Mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySqlstr As String = ""

        Try
            ' ConnectionString cannot be changed while the connection is open, so a connection
            ' left open is closed first.
            If myConn.State = ConnectionState.Open Then myConn.Close()

            With myConn
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlstr = "Select * From Province Order by  Province"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboArprovince.Items.Clear()
            ' An empty Province table leaves the list empty. The other lookups rely on Read
            ' returning False on no rows to do the same.
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read() = True
                    ComboArprovince.Items.Add(mySqldr("Province"))
                Loop
            End If
            ' Clearing Text leaves nothing preselected, so each list starts blank after a refill.
            ComboArprovince.Text = ""
            mySqldr.Close()

            mySqlstr = "Select * From Nationality  Order by Nationality "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboNationality.Items.Clear()
            Do While mySqldr.Read() = True
                ComboNationality.Items.Add(mySqldr("Nationality"))
            Loop
            ComboNationality.Text = ""
            mySqldr.Close()

            mySqlstr = "Select * From Origin  Order by Origin "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboOrigin.Items.Clear()
            Do While mySqldr.Read() = True
                ComboOrigin.Items.Add(mySqldr("Origin"))
            Loop
            ComboOrigin.Text = ""
            mySqldr.Close()


            mySqlstr = "Select * From  Relegation  Order by Relegation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboRelegation.Items.Clear()
            Do While mySqldr.Read() = True
                ComboRelegation.Items.Add(mySqldr("Relegation"))
            Loop
            ComboRelegation.Text = ""
            mySqldr.Close()


            mySqlstr = "Select * From  Occupation  Order by Occupation"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboOccupation.Items.Clear()
            Do While mySqldr.Read() = True
                ComboOccupation.Items.Add(mySqldr("Occupation"))
            Loop
            ComboOccupation.Text = ""
            mySqldr.Close()

            mySqlstr = "Select * From  Hobby  Order by Hobby"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboHobby.Items.Clear()
            Do While mySqldr.Read() = True
                ComboHobby.Items.Add(mySqldr("Hobby"))
            Loop
            ComboHobby.Text = ""

            myConn.Close()
        Catch ex As Exception
            ' Any failure stops the remaining queries. Lists already filled keep their items, and
            ' later lists keep whatever they held before.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each checked criterion opens its own search dialog, and the chosen code goes into the start
    ''' box. The checks are separate Ifs, so every checked option opens its dialog in turn, and the
    ''' last non-empty result wins.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked Then
            Dim Frm_seekarcode As New Frm_seekarcode
            Frm_seekarcode.Location = New Point(129, 101)
            ' ShowDialog blocks until the search dialog closes, so myFormParameterStrA is read
            ' only afterwards.
            Frm_seekarcode.ShowDialog(Me)

            ' An empty myFormParameterStrA keeps the current start code. A Nothing value would
            ' throw here, so it must hold a string.
            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
        If RadioButton3.Checked Then
            Dim Frm_seekarlevelcode As New Frm_seekarlevelcode
            Frm_seekarlevelcode.Location = New Point(129, 101)
            Frm_seekarlevelcode.ShowDialog(Me)

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
        If RadioButton5.Checked Then
            Dim Frm_seekargroup As New Frm_seekargroup
            Frm_seekargroup.Location = New Point(129, 101)
            Frm_seekargroup.ShowDialog(Me)

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton6.Checked Then
            Dim Frm_seekbusinesscode As New Frm_seekbusinesscode
            Frm_seekbusinesscode.Location = New Point(129, 101)
            Frm_seekbusinesscode.ShowDialog(Me)

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton7.Checked Then
            Dim Frm_seekarsectorcode As New Frm_seekarsectorcode
            Frm_seekarsectorcode.Location = New Point(129, 101)
            Frm_seekarsectorcode.ShowDialog(Me)

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton8.Checked Then
            Dim Frm_seeklikecode As New Frm_seeklikecode
            Frm_seeklikecode.Location = New Point(129, 101)
            Frm_seeklikecode.ShowDialog(Me)

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If

        If RadioButton9.Checked Then
            Dim Frm_seekunlikecode As New Frm_seekunlikecode
            Frm_seekunlikecode.Location = New Point(129, 101)
            Frm_seekunlikecode.ShowDialog(Me)

            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only the first criterion opens a search dialog for the end code. With any other option
    ''' checked, the end box stays as the user typed it.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton1.Checked Then
            Dim Frm_seekarcode As New Frm_seekarcode
            Frm_seekarcode.Location = New Point(129, 101)
            Frm_seekarcode.ShowDialog(Me)

            ' This follows the same rule as the start code: an empty result leaves the end box
            ' unchanged.
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend.Text = myFormParameterStrA
            End If
            TxtCodeend.Focus()
        End If

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

End Class
