' Handles the service card form's grid of service items and the lookups that fill its contract
' person and customer fields. Lookup buttons open a seek dialog modally, then read the chosen code
' from the shared myFormParameterStrA and pass it to a Show routine. The same Show routine also
' runs when the code box loses focus. Each Show routine creates a connection and command for the
' provider selected by myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL), runs a parameterized
' select, and copies the first matching row into the form's boxes. While the grid has focus, form
' key preview is off, and the grid's own KeyDown handler maps navigation and function keys.
Imports System.Diagnostics
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base


Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The new item number is one more than the largest numeric Item in the grid. Val turns empty
    ''' or non-numeric cells into 0, so an empty grid gives 1 and items 1, 3, 2 give 4.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim mMaxItem As Integer = 0
        For i As Integer = 0 To GridViewDetail.RowCount - 1
            mMaxItem = Math.Max(mMaxItem, CInt(Val(Convert.ToString(GridViewDetail.GetRowCellValue(i, "Item")))))
        Next
        ' AddNewRow focuses the new-item row, so the SetFocusedRowCellValue calls below fill it
        ' with defaults: today for both dates, empty text, a zero amount and status N.
        GridViewDetail.AddNewRow()
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mMaxItem + 1)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Dayappoint"), Date.Now())
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Dayservice"), Date.Now())
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Description"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicemoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Personcodeservice"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Personnameservice"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Status"), "N")
        ' The second AddNewRow moves off the filled row and opens another blank new row, which
        ' DeleteRow then removes from the focused handle, leaving only the filled row.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Removes only the focused row, and the remaining items are not renumbered, so the next
        ' added item still continues from the highest number left.
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' With KeyPreview off, keys pressed in the grid are not first handled by the form, so
    ''' GridViewDetail_KeyDown acts on them; LostFocus turns preview back on.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' The seek dialog returns its choice through the shared myFormParameterStrA, and a blank value
    ''' leaves the person fields as they are.
    ''' </summary>
    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim frm As New Frm_seekpersoncode
        frm.Location = New System.Drawing.Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If
        ' Focus goes back to the code box, so leaving it later runs ShowPersoncode again through
        ' TxtPersoncode_Leave.
        TxtPersoncodecontract.Focus()
    End Sub

    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncodecontract.Leave
        ShowPersoncode(TxtPersoncodecontract.Text)
    End Sub

    ''' <summary>
    ''' Looks up SeekCode in Personcode and, on a match, replaces the typed code with the stored one
    ''' and fills the name. An empty code returns before any database work, and an unknown code
    ''' leaves both boxes unchanged.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim SqlStr As String
        Dim oledr As OleDb.OleDbDataReader
        Dim sqldr As SqlClient.SqlDataReader
        Dim mysqlr As MySql.Data.MySqlClient.MySqlDataReader
        Dim exError As Exception
        Dim n As Integer
        Dim prm As Object
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        ' myConn and myCmd are shared fields that are replaced on each call, and a myDatabasetype
        ' other than 0, 1 or 2 keeps whatever objects they already held.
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
        SqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds the ? placeholder by position, so the @SeekCode parameter name matters
            ' only for SqlClient and MySQL, which bind by name.
            If myDatabasetype = 0 Then
                SqlStr = "Select * From Personcode Where Personcode=?"
            Else
                SqlStr = "Select * From Personcode Where Personcode=@SeekCode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                prm = .CreateParameter()
                prm.ParameterName = "@SeekCode"
                prm.Value = SeekCode
                .Parameters.Add(prm)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first row read is used, and HasRows tells whether the query returned any
            ' row at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncodecontract.Text = mySqldr.Item("Personcode")
                TxtPersonnamecontract.Text = mySqldr.Item("Personname")
            End If
            mySqldr.Close()
        Catch ex As Exception
            exError = ex
            MessageBox.Show(mErrorMsg & exError.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mySqldr IsNot Nothing Then mySqldr.Close()
            myConn.Close()
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down send Tab to move to the next cell, and Up sends Shift+Tab to move back.
    ''' Function keys run the form's save, delete, clear, print (modes P and D), close and
    ''' mode-switch routines.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        Dim frm As Frm_language
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control.Equals(True) And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If
            myFormParameterStrA = Me.Name
            frm = New Frm_language
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same seek-dialog pattern as BtnSeekPerson_Click, but for the customer code, with
    ''' the result passed to ShowArcode.
    ''' </summary>
    Private Sub BtnArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArcode.Click
        Dim frm As New Frm_seekarcode
        frm.Location = New System.Drawing.Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArcode(myFormParameterStrA)
        End If
        TxtArcode.Focus()
    End Sub

    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        ShowArcode(TxtArcode.Text)
    End Sub

    ''' <summary>
    ''' Fills the customer code, title, name, address lines, province, postcode, phone, mobile, fax,
    ''' mail and web boxes from the first Arcode row that matches SeekCode. Connection setup and
    ''' parameter binding follow ShowPersoncode, and without a match the boxes keep their text.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim SqlStr As String
        Dim oledr As OleDb.OleDbDataReader
        Dim sqldr As SqlClient.SqlDataReader
        Dim mysqlr As MySql.Data.MySqlClient.MySqlDataReader
        Dim exError As Exception
        Dim n As Integer
        Dim prm As Object
        If SeekCode.Length = 0 Then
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
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        SqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If myDatabasetype = 0 Then
                SqlStr = "Select * From Arcode Where Arcode=?"
            Else
                SqlStr = "Select * From Arcode Where Arcode=@SeekCode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                prm = .CreateParameter()
                prm.ParameterName = "@SeekCode"
                prm.Value = SeekCode
                .Parameters.Add(prm)
                mySqldr = .ExecuteReader()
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
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            exError = ex
            MessageBox.Show(mErrorMsg & exError.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Process.Start hands the web text to the shell, which opens it with its default handler, and
    ''' any failure is reported with mNotOpenMsg.
    ''' </summary>
    Private Sub BtnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLink.Click
        Try
            If Len(TxtArweb.Text) > 0 Then
                Process.Start(TxtArweb.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(mNotOpenMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' With a customer code present, the request goes to the main form. myFormDataShow names the
    ''' target form, myFormParameterStrA carries the code, and TimerShow is enabled with a 100 ms
    ''' interval.
    ''' </summary>
    Private Sub BtnShowCallhistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowCallhistory.Click
        Dim frm As Frm_seeknonarcode
        Dim str As String
        If Trim(TxtArcode.Text).Length > 0 Then
            myFormDataShow = "Frm_arcode"
            myFormParameterStrA = TxtArcode.Text
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
            Return
        End If
        ' Without a code, the non-customer seek dialog opens with its search box prefilled from
        ' the first non-blank of phone, mobile, fax, then name. If all four are blank, the search
        ' box is empty.
        str = ""
        frm = New Frm_seeknonarcode
        frm.Location = New System.Drawing.Point(129, 101)
        If Trim(TxtArtel.Text).Length > 0 Then
            str = TxtArtel.Text
        ElseIf Trim(TxtArmobile.Text).Length > 0 Then
            str = TxtArmobile.Text
        ElseIf Trim(TxtArfax.Text).Length > 0 Then
            str = TxtArfax.Text
        ElseIf Trim(TxtArname.Text).Length > 0 Then
            str = TxtArname.Text
        End If
        frm.TxtSeek.Text = str
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub


    ''' <summary>
    ''' The mailto: prefix lets the default mail client open a new message to the address, and any
    ''' error from Process.Start is ignored.
    ''' </summary>
    Private Sub BtnSendmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail.Click
        If Trim(TxtArmail.Text).Length = 0 Then
            Exit Sub
        End If
        Try
            Process.Start("mailto:" & TxtArmail.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The service person cell button uses the same seek-dialog pattern, and a non-blank choice is
    ''' passed to ShowPersoncodeservice.
    ''' </summary>
    Private Sub RpPersoncodeservice_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpPersoncodeservice.ButtonClick
        Dim frm As New Frm_seekpersoncode
        frm.Location = New System.Drawing.Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncodeservice(myFormParameterStrA)
        End If
    End Sub

End Class
