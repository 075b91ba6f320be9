' Sets up a report filter form in two parts. A permission lookup reads per-user flags from the
' Permission table and disables the print or design toolbar buttons. A set of radio button click
' handlers each arrange the same fixed pool of labels, code boxes, seek buttons, date boxes and
' combos into one filter layout. The permission lookup uses the connection, command and reader
' fields shared with the rest of the class. Every radio handler sets the visibility of every
' control in the pool, so the layout depends only on the last button clicked, not on the one
' before. The second seek button opens a modal search form and then reloads data through
' ShowData1.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repquotation
    Inherits System.Windows.Forms.Form

#Region "Criar Variavel Permission"
#End Region
    ''' <summary>
    ''' Reads this form's permission row for the current user and applies it to the toolbar. The
    ''' connection is closed on each exit path, including a failure, which is shown in a warning box
    ''' instead of being raised to the caller.
    ''' </summary>
    Private Sub CleckPermission()
      ' Verifica o Banco de Dados para definir o objeto Connection e Command
      Select Case myDatabasetype
        ' Picks the provider from myDatabasetype: 0 uses OleDb, 1 SqlClient and 2 MySql. Any other
        ' value matches no case, so myConn and myCmd keep whatever objects they held before.
        Case 0
          myConn = New OleDb.OleDbConnection
          myCmd = New System.Data.OleDb.OleDbCommand
        Case 1
          myConn = New SqlClient.SqlConnection
          myCmd = New SqlClient.SqlCommand
        Case 2
          myConn = New MySqlConnection
          myCmd = New MySqlCommand
      End Select
      ' Pesquisa Permissão
      Dim xForm As String
      Dim xstrsql As String = ""
      ' The form's Name is the key for the Permission row, so renaming the form changes which row
      ' is read.
      xForm = Me.Name
      Try
        With myConn
          ' Closing first lets the connection string be reassigned, since it cannot be changed
          ' while the connection is open.
          If .State = ConnectionState.Open Then .Close()
          .ConnectionString = myStrConn
          .Open()
        End With
        ' pesquisa a tabela
        Dim xParCode As String = "@Personcode"
        Dim xParForm As String = "@Formname"
        ' OleDb binds parameters by position with ? markers, not by name. For type 0, the
        ' parameters below must therefore be added in the order of the WHERE clause: code first,
        ' form second.
        If myDatabasetype = 0 Then
          xParCode = "?"
          xParForm = "?"
        End If
        xstrsql = "Select * From Permission Where Personcode=" & xParCode & " "
        xstrsql = xstrsql & "And Formname=" & xParForm
        With myCmd
          .CommandType = CommandType.Text
          .CommandText = xstrsql
          .Connection = myConn
          .Parameters.Clear()
          ' Held as Object so the same late-bound code fills parameters for all three providers.
          Dim xPar As Object = .CreateParameter()
          xPar.ParameterName = xParCode
          ' Appending an empty string turns a Nothing user code into an empty string instead of a
          ' null value.
          xPar.Value = myUserCode & ""
          .Parameters.Add(xPar)
          xPar = .CreateParameter()
          xPar.ParameterName = xParForm
          xPar.Value = xForm & ""
          .Parameters.Add(xPar)
          mySqldr = .ExecuteReader
        End With
        ' Se encontrar faz as atribuições
        mySqldr.Read()
        ' Only the first matching row is used. When no row matches, the toolbar buttons keep
        ' whatever Enabled state they already had.
        If (mySqldr.HasRows = True) Then
          ' Flags are upper-cased so that n and N both count. Only the exact value N disables
          ' anything; any other text, including empty, leaves the button as it was. For example,
          ' Canprint stored as n becomes N and turns ToolStripPrint off.
          mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
          mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
          mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
          If mCanprint = "N" Then ToolStripPrint.Enabled = False
          If mCandesign = "N" Then ToolStripDesign.Enabled = False
          ' A Canopen value of N closes the connection here. This method does not close the form
          ' itself, and the following line closes the connection again in every case.
          If mCanopen = "N" Then myConn.Close()
        End If
        myConn.Close()
      Catch Ex As Exception
        ' The message is prefixed with mErrorMsg. The exception is handled here and not rethrown,
        ' so the method returns normally after a failed lookup.
        MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        myConn.Close()
      End Try
    End Sub
    ''' <summary>
    ''' Puts the status combo alone in the first filter row at y 81. Its label sits at y 84, three
    ''' pixels lower, to line up with the combo's text. In every handler, labels sit at x 472 and
    ''' inputs at x 588.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = True
      Label3.Location = New Point(472, 84)
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = True
      ' Only this handler sets Enabled back to True; the other handlers show the combo but leave
      ' its Enabled value unchanged.
      ComboPresalestatus.Enabled = True
      ' Resetting to index 0 requires the combo to hold at least one item, since selecting index 0
      ' of an empty list throws.
      ComboPresalestatus.SelectedIndex = 0
      ComboPresalestatus.Location = New Point(588, 81)
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Tax type takes the first row at y 81. The status combo moves down to the second row at y
    ''' 107, with Label3 following it to y 110.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = True
      Label3.Location = New Point(472, 110)
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = True
      Label12.Location = New Point(472, 84)
      ' Code boxes are emptied as well as hidden, so a value typed under an earlier layout cannot
      ' carry into this one.
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = True
      ComboPresalestatus.SelectedIndex = 0
      ComboPresalestatus.Location = New Point(588, 107)
      ComboTaxtype.Visible = True
      ComboTaxtype.SelectedIndex = 0
      ComboTaxtype.Location = New Point(588, 81)
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' The first row holds TxtCode1 with BtnSeek1 beside it and Label11 as its caption; the status
    ''' combo sits in the second row. The handlers for buttons 7, 8 and 9 build the same layout and
    ''' differ only in the caption label shown.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = True
      Label3.Location = New Point(472, 110)
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = True
      Label11.Location = New Point(472, 84)
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = True
      TxtCode1.Location = New Point(588, 81)
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = True
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = True
      ComboPresalestatus.SelectedIndex = 0
      ComboPresalestatus.Location = New Point(588, 107)
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Sale type goes in the first row and the status combo in the second, with Label10 as the
    ''' first-row caption.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = True
      Label3.Location = New Point(472, 110)
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = True
      Label10.Location = New Point(472, 84)
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = True
      ComboPresalestatus.SelectedIndex = 0
      ComboPresalestatus.Location = New Point(588, 107)
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = True
      ComboSaletype.SelectedIndex = 0
      ComboSaletype.Location = New Point(588, 81)
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Only the date range stays visible; all combos, code boxes and seek buttons are hidden. The
    ''' handlers for buttons 6 and 13 produce the identical layout.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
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
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = False
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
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
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = False
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Same layout as button 3, with Label4 as the caption of the code box.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = True
      Label3.Location = New Point(472, 110)
      Label4.Visible = True
      Label4.Location = New Point(472, 84)
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = True
      TxtCode1.Location = New Point(588, 81)
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = True
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = True
      ComboPresalestatus.SelectedIndex = 0
      ComboPresalestatus.Location = New Point(588, 107)
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Same code-box-plus-status layout, captioned by Label8; button 11 reuses Label8 without the
    ''' status row.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = True
      Label3.Location = New Point(472, 110)
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = True
      Label8.Location = New Point(472, 84)
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = True
      TxtCode1.Location = New Point(588, 81)
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = True
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = True
      ComboPresalestatus.SelectedIndex = 0
      ComboPresalestatus.Location = New Point(588, 107)
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Same code-box-plus-status layout, captioned by Label7; button 12 reuses Label7 without the
    ''' status row.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = True
      Label3.Location = New Point(472, 110)
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = True
      Label7.Location = New Point(472, 84)
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = True
      TxtCode1.Location = New Point(588, 81)
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = True
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = True
      ComboPresalestatus.SelectedIndex = 0
      ComboPresalestatus.Location = New Point(588, 107)
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Shows the date range plus the pay status combo in the first row, with no status combo and no
    ''' code box.
    ''' </summary>
    Private Sub RadioButton10__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = False
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = False
      Label9.Visible = True
      Label9.Location = New Point(472, 84)
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = False
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = True
      ComboPaystatus.SelectedIndex = 0
      ComboPaystatus.Location = New Point(588, 81)
    End Sub
    ''' <summary>
    ''' Puts the code box and BtnSeek1 in the first row with no combo below them. Label3 is hidden
    ''' here because there is no second row to caption.
    ''' </summary>
    Private Sub RadioButton11__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = False
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = False
      Label8.Visible = True
      Label8.Location = New Point(472, 84)
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = True
      TxtCode1.Location = New Point(588, 81)
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = True
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = False
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Same layout as button 11, with Label7 as the caption instead of Label8.
    ''' </summary>
    Private Sub RadioButton12__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
      Label1.Visible = True
      Label2.Visible = True
      Label3.Visible = False
      Label4.Visible = False
      Label5.Visible = False
      Label6.Visible = False
      Label7.Visible = True
      Label7.Location = New Point(472, 84)
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = True
      TxtCode1.Location = New Point(588, 81)
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = True
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = False
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Dates only, matching the layouts of buttons 5 and 6.
    ''' </summary>
    Private Sub RadioButton13__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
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
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = False
      TxtCode3.Text = ""
      TxtCode3.Visible = False
      BtnSeek3.Visible = False
      BtnSeek2.Visible = False
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = True
      Txtdayend.Visible = True
      ComboPresalestatus.Visible = False
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' The one layout without dates: two code boxes in rows at y 29 and y 55, each with its own
    ''' seek button, captioned by Label5 and Label6. Label1 and Label2, shown by every other
    ''' handler, are hidden here along with Txtdaybegin and Txtdayend.
    ''' </summary>
    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
      Label1.Visible = False
      Label2.Visible = False
      Label3.Visible = False
      Label4.Visible = False
      Label5.Visible = True
      Label5.Location = New Point(472, 33)
      Label6.Visible = True
      Label6.Location = New Point(472, 58)
      Label7.Visible = False
      Label8.Visible = False
      Label9.Visible = False
      Label10.Visible = False
      Label11.Visible = False
      Label12.Visible = False
      TxtCode1.Text = ""
      TxtCode1.Visible = False
      TxtCode2.Text = ""
      TxtCode2.Visible = True
      TxtCode2.Location = New Point(588, 29)
      TxtCode3.Text = ""
      TxtCode3.Visible = True
      TxtCode3.Location = New Point(588, 55)
      BtnSeek3.Visible = True
      BtnSeek2.Visible = True
      BtnSeek1.Visible = False
      Txtdaybegin.Visible = False
      Txtdayend.Visible = False
      ComboPresalestatus.Visible = False
      ComboTaxtype.Visible = False
      ComboSaletype.Visible = False
      ComboPaystatus.Visible = False
    End Sub
    ''' <summary>
    ''' Opens the code search form modally and then refreshes through ShowData1. Clicks while any
    ''' other radio button is checked do nothing; of the handlers shown, only the button 14 handler
    ''' makes BtnSeek2 visible.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
      Dim rr As Frm_seekarcode
      If RadioButton14.Checked = True Then
        rr = New Frm_seekarcode
        ' ShowDialog(Me) blocks until the search form closes, so ShowData1 runs only after the
        ' user has finished there.
        rr.Location = New Point(129, 101)
        rr.ShowDialog(Me)
        ' Dispose is called explicitly because a form shown with ShowDialog is not disposed when
        ' it closes.
        rr.Dispose()
        ' myFormParameterStrA is read after the dialog has closed, so any value the search form
        ' stored in it is what ShowData1 receives.
        ShowData1(myFormParameterStrA)
        Exit Sub
      End If
    End Sub
  End Class
