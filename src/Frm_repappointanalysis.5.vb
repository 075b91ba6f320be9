' Checks the current user's rights for this form and switches the report filter panel between its
' layouts. CleckPermission opens a connection for the provider chosen by myDatabasetype. It reads
' the user's Permission row for this form's Name, stores the Canopen, Canprint and Candesign flags
' in mCanopen, mCanprint and mCandesign, and disables the print or design toolbar button when its
' flag is N. Each RadioButton click handler shows either the day-range boxes or the year box,
' optionally adds the code box with its seek button, moves them into rows, and clears any code
' typed before.
Imports Stimulsoft.Report
Imports Stimulsoft
Imports System.Drawing.Printing

Partial Public Class Frm_repappointanalysis
    Inherits System.Windows.Forms.Form

    Private Sub CleckPermission()
        ' Type 0 uses OleDb, 1 the SQL Server client and 2 MySQL; any other value leaves myConn
        ' and myCmd as they were.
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

        Dim myFormName As String
        Dim mySql As String = ""
        myFormName = Me.Name
        Try
            With myConn
                ' A connection string can only be changed on a closed connection, so an open one
                ' is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Permission Where Personcode=@Personcode "
            mySql = mySql & "And Formname=@Formname"
            ' OleDb takes positional ? markers instead of named ones, so the two parameters below
            ' must be added in the same order as they appear in the text: person code first, then
            ' form name.
            If myDatabasetype = 0 Then mySql = mySql.Replace("@Personcode", "?").Replace("@Formname", "?")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                Dim myParam1 As Object = .CreateParameter()
                myParam1.ParameterName = "@Personcode"
                ' Appending an empty string turns Nothing into an empty string, so the parameter
                ' never receives a null value.
                myParam1.Value = myUserCode & ""
                .Parameters.Add(myParam1)
                Dim myParam2 As Object = .CreateParameter()
                myParam2.ParameterName = "@Formname"
                myParam2.Value = myFormName & ""
                .Parameters.Add(myParam2)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used; if the user has no row, the flags and toolbar
            ' buttons keep whatever values they already had.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so n and N both count as a denial; any other value
                ' leaves the matching button as it is.
                mCanopen = mySqldr("Canopen").ToString.ToUpper
                mCanprint = mySqldr("Canprint").ToString.ToUpper
                mCandesign = mySqldr("Candesign").ToString.ToUpper
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                ' A Canopen of N only closes the connection early here; the connection is closed
                ' again below in every case.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including a connection that will not open, is reported with the
            ' mErrorMsg prefix, and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Day-range layout: the two date boxes and their labels are shown, with no year box and no
    ''' code box.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True

        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        ' The code box is cleared on every layout change so a code entered under an earlier option
        ' is not carried into this one.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        TxtYears.Visible = False
    End Sub

    ''' <summary>
    ''' Year-only layout: Label4 and TxtYears sit on the top row (y 30 to 33), and the date and code
    ''' controls are hidden.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(472, 33)
        Label5.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

        TxtYears.Visible = True
        TxtYears.Location = New Point(586, 30)
        ' A year below 2500 is shifted by 543, so 2024 shows as 2567; a clock already reporting
        ' 2500 or later is shown as it is. Every year layout repeats this rule.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Day range plus code: Label3, TxtCode1 and BtnSeek1 go on the third row (y 80 to 85), below
    ''' the date boxes.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True

        Label3.Visible = True
        Label3.Location = New Point(472, 85)
        Label4.Visible = False
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(586, 82)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(756, 80)
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        TxtYears.Visible = False
    End Sub

    ''' <summary>
    ''' Year plus code: because the date rows are hidden, the code row moves up to the second row (y
    ''' 54 to 59), right under the year box.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = True
        Label3.Location = New Point(472, 59)
        Label4.Visible = True
        Label4.Location = New Point(472, 33)
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(586, 56)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(756, 54)
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

        TxtYears.Visible = True
        TxtYears.Location = New Point(586, 30)
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Same year-only layout as RadioButton2, including the year default.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(472, 33)
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

        TxtYears.Visible = True
        TxtYears.Location = New Point(586, 30)
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Same year-only layout as RadioButton2 and RadioButton5.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(472, 33)
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

        TxtYears.Visible = True
        TxtYears.Location = New Point(586, 30)
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Like RadioButton3, but the code row is captioned by Label5 instead of Label3, at the same
    ''' third-row positions.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label5.Location = New Point(472, 85)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(586, 82)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(756, 80)
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        TxtYears.Visible = False
    End Sub

    ''' <summary>
    ''' Like RadioButton4, with Label5 as the code caption on the second row under the year box.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(472, 33)
        Label5.Visible = True
        Label5.Location = New Point(472, 59)
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(586, 56)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(756, 54)
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

        TxtYears.Visible = True
        TxtYears.Location = New Point(586, 30)
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Same year-only layout as RadioButton2, with the code box cleared and hidden.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(472, 33)
        Label5.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

        TxtYears.Visible = True
        TxtYears.Location = New Point(586, 30)
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

End Class
