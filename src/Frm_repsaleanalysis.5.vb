' Looks up the signed-in user's permission row for this form and reads its open, print and design
' flags. The print and design flags can disable the matching toolbar buttons. The rest of the code
' is twelve click handlers, one per report option. Each handler shows only the labels and inputs
' that option needs, moves them into a fixed layout, and clears both code boxes. The permission
' check relies on shared state: myDatabasetype picks the provider, myStrConn supplies the
' connection string, and the shared myConn, myCmd and mySqldr objects are rebuilt on every call.
' Handlers that show the year box fill it with a default year computed from today's date.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repsaleanalysis
    Inherits System.Windows.Forms.Form

    ' '*** CheckPermission

    Private Sub CleckPermission()
        ' Picks the ADO.NET provider from myDatabasetype: 0 is OleDb, 1 is SQL Server, 2 is MySQL.
        ' Any other value leaves myConn and myCmd as they already were.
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

        Dim strSql As String = ""
        ' Permission rows are matched on the form's Name property, so renaming the form changes
        ' which row is found.
        Dim vFormid As String = Me.Name

        Try
            With myConn

                ' The connection must be closed before its ConnectionString is assigned, because
                ' ADO.NET rejects that change on an open connection.
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb only supports positional "?" placeholders, while the other providers use named
            ' ones. With OleDb, the parameter names are ignored and only the order in which
            ' parameters are added matters.
            strSql = "Select * From Permission Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " "
            strSql = strSql & "And Formname=" & If(myDatabasetype = 0, "?", "@Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.Clear()
                ' Parameters are created through the command and handled as Object, so one block
                ' works for all three providers through late binding. Personcode must be added
                ' before Formname to match the placeholder order for OleDb.
                Dim vParam1 As Object = .CreateParameter()
                vParam1.ParameterName = "@Personcode"
                ' The user code is always sent as a string, whatever type myUserCode has.
                vParam1.Value = CStr(myModule.myUserCode)
                .Parameters.Add(vParam1)
                Dim vParam2 As Object = .CreateParameter()
                vParam2.ParameterName = "@Formname"
                vParam2.Value = vFormid
                .Parameters.Add(vParam2)
                mySqldr = .ExecuteReader
            End With

            ' Read positions the reader on the first row, and only that row is used. If there is
            ' no row, HasRows is False and the flags and toolbar buttons keep their current
            ' values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToUpper makes "n" and "N" equivalent. A flag disables something only when it is
                ' exactly "N"; any other value, including an empty one, leaves the feature
                ' enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                ' A Canopen value of "N" is stored in mCanopen, and here it only closes the
                ' connection early. The connection is closed again just below in every case.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure, whether opening the connection, running the query or reading a column,
            ' shows mErrorMsg followed by the exception text. The connection is then closed and
            ' the toolbar buttons are left untouched.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ' ***************************

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Shows the year-only layout: Label4 sits at x 511, only the year box is visible, and both
        ' code boxes are emptied so a value from an earlier option cannot leak into this report.
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(511, 33)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        TxtYears.Visible = True
        ' A year below 2500 gets 543 added, so 2024 is shown as 2567. A clock year already at 2500
        ' or above is shown unchanged. The default year is rewritten on every click, which
        ' discards any year the user typed.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Same layout and default year as RadioButton1.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(511, 33)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Date-range layout: Label1 and Label2 with the begin and end date boxes. The year box is
    ''' hidden and not reset, so it keeps its last text.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
    End Sub

    ''' <summary>
    ''' Same year-only layout as RadioButton1.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(511, 33)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Year plus one code: Label4 moves left to x 474 so it lines up with Label5 and TxtCode1 in
    ''' the rows at y 33 and 59. BtnSeek1 sits to the right of the code box at x 743.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(474, 33)
        Label5.Visible = True
        ' Label5 is the caption for the single code row. RadioButton7 uses Label7 and RadioButton9
        ' uses Label8 in the same spot with otherwise identical controls.
        Label5.Location = New Point(474, 59)
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(558, 56)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(743, 54)
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Year plus a code range: the year is on the first row, TxtCode1 with BtnSeek1 on the second,
    ''' and TxtCode2 with BtnSeek2 on the third (y 82). Label6 and Label3 caption the two code rows.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = True
        Label3.Location = New Point(474, 85)
        Label4.Visible = True
        Label4.Location = New Point(474, 33)
        Label5.Visible = False
        Label6.Visible = True
        Label6.Location = New Point(474, 59)
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(558, 56)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(743, 54)
        BtnSeek2.Visible = True
        BtnSeek2.Location = New Point(743, 80)
        TxtCode2.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Location = New Point(558, 82)
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        ' Same default-year rule as the other year layouts: 543 is added only when the current
        ' year is below 2500.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

    End Sub

    ''' <summary>
    ''' Year plus one code, captioned by Label7 instead of Label5, with the same positions as
    ''' RadioButton5.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(474, 33)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = True
        Label7.Location = New Point(474, 59)
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(558, 56)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(743, 54)
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Same year-only layout as RadioButton1.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(511, 33)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Year plus one code, captioned by Label8, with the same positions as RadioButton5.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(474, 33)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = True
        Label8.Location = New Point(474, 59)
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(558, 56)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(743, 54)
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

    End Sub

    ''' <summary>
    ''' Same year-only layout as RadioButton1.
    ''' </summary>
    Private Sub RadioButton10__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = True
        Label4.Location = New Point(511, 33)
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Code range with no year: the two code rows move up one row, so TxtCode1 is at y 30 and
    ''' TxtCode2 at y 56. Label6 now sits above Label3, the reverse of their order in RadioButton6.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = True
        Label3.Location = New Point(474, 59)
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True
        Label6.Location = New Point(474, 33)
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode1.Location = New Point(558, 30)
        BtnSeek1.Visible = True
        BtnSeek1.Location = New Point(743, 27)
        BtnSeek2.Visible = True
        BtnSeek2.Location = New Point(743, 54)
        TxtCode2.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Location = New Point(558, 56)
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ' The year box is hidden without resetting its text.
        TxtYears.Visible = False
        TxtBeginsale.Visible = False
        TxtEndsale.Visible = False
    End Sub

    ''' <summary>
    ''' Sale-range layout: TxtBeginsale and TxtEndsale take the first two rows with captions Label9
    ''' and Label10. All code and year inputs are hidden, and the code boxes are emptied.
    ''' </summary>
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = True
        Label9.Location = New Point(474, 33)
        Label10.Visible = True
        Label10.Location = New Point(474, 59)
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = False
        TxtBeginsale.Visible = True
        ' The sale boxes reuse the x 558 column and the y 30 and 56 rows that the code boxes use
        ' in RadioButton11, so only one set is ever visible in that area.
        TxtBeginsale.Location = New Point(558, 30)
        TxtEndsale.Visible = True
        TxtEndsale.Location = New Point(558, 56)
    End Sub
End Class
