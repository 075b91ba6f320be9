' Supports the account-code form in three ways: editing a customer's history record through a
' dialog, proposing the next account code from the Docno table, and listing call-center records
' for the current code when its tab is entered. Every database routine here follows one pattern.
' myDatabasetype picks the OleDb (0), SQL Server (1) or MySQL (2) classes, and the routine stores
' them in the shared fields myConn, myCmd, mySqldr and myAdapter, opens myConn with myStrConn and
' closes it again. The history dialog hands its values back through myFormParameterStrA, and the
' button handler turns them into the single row of dsHistoryMain. The call-center detail grid is
' first bound to the Docno-filtered query below and then refilled each time a head row is clicked.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.Schedule

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Imports Stimulsoft.Report
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the matching history row into a new Frm_arhistory, shows it modally, and afterwards
    ''' rebuilds dsHistoryMain from the line-feed separated string the dialog leaves in
    ''' myFormParameterStrA.
    ''' </summary>
    Private Sub BtnHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHistory.Click

        Dim HistoryForm As frm_arhistory
        Dim Si As Integer
        Dim Sex As String
        Dim Marrystatus As String
        Dim ChildNo As Integer
        Dim Education As String
        Dim Incomepermonth As Double
        Dim Nationality As String
        Dim Origin As String
        Dim Relegation As String
        Dim Occupation As String
        Dim IDCardNo As String
        Dim VisaNo As String
        Dim Hobby As String
        Dim HistorylinkID As Integer
        Dim myRowArray() As String
        Dim drNewRow As DataRow

        Si = 0

        HistoryForm = New Frm_arhistory

        ''****** Clear & Set Text ******
        HistoryForm.ClearText()
        ' The dialog receives the same link ID, so the value it returns at position 0 belongs to
        ' this form's record.
        HistoryForm.TxtHistorylinkID.Value = TxtHistorylinkID.Value

        ' Every row is scanned with no early exit, so if several rows share the link ID, the last
        ' match's values are the ones left on the dialog.
        If dsHistoryMain.Tables("Arhistory").Rows.Count > 0 Then
            For Si = 0 To dsHistoryMain.Tables("Arhistory").Rows.Count - 1
                If TxtHistorylinkID.Value = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("HistorylinkID") Then

                    ''****** Sex ******
                    If dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Sex") = "M" Then
                        HistoryForm.ComboSex.SelectedIndex = 0
                    Else
                        HistoryForm.ComboSex.SelectedIndex = 1
                    End If

                    ''****** Marrystatus ******
                    HistoryForm.ComboMarrystatus.SelectedIndex = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Marrystatus") - 1
                    HistoryForm.TxtChildNo.Value = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("ChildNo")
                    HistoryForm.ComboEducation.SelectedIndex = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Education") - 1
                    HistoryForm.TxtIncomepermonth.Value = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Incomepermonth")
                    HistoryForm.TxtIDCardNo.Text = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("IDCardNo")
                    HistoryForm.TxtVisaNo.Text = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("VisaNo")
                    HistoryForm.ComboHobby.Text = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Hobby")

                    HistoryForm.ComboNationality.Text = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Nationality")
                    HistoryForm.ComboOrigin.Text = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Origin")
                    HistoryForm.ComboRelegation.Text = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Relegation")
                    HistoryForm.ComboOccupation.Text = dsHistoryMain.Tables("Arhistory").Rows(Si).Item("Occupation")


                End If
            Next
        End If


        ' ShowDialog blocks, so the parsing below runs only after the dialog has closed.
        HistoryForm.ShowDialog(Me)


        ' An empty string leaves dsHistoryMain untouched. This handler does not reset
        ' myFormParameterStrA before opening the dialog, so the value read is whatever was last
        ' stored there.
        If myFormParameterStrA.Length = 0 Then
            Exit Sub
        End If

        ' Fields are read by position 0 to 12, so the string must hold exactly these 13 values in
        ' this order, separated by line feeds.
        myRowArray = Split(myFormParameterStrA, vbLf, )

        ' These assignments rely on VB implicit conversion for HistorylinkID, ChildNo and
        ' Incomepermonth, and there is no Try here. Non-numeric text at positions 0, 3 or 5
        ' therefore raises an exception out of the click handler.
        HistorylinkID = myRowArray(0)
        Sex = myRowArray(1)
        Marrystatus = myRowArray(2)
        ChildNo = myRowArray(3)
        Education = myRowArray(4)
        Incomepermonth = myRowArray(5)
        Nationality = myRowArray(6)
        Origin = myRowArray(7)
        Relegation = myRowArray(8)
        Occupation = myRowArray(9)
        IDCardNo = myRowArray(10)
        VisaNo = myRowArray(11)
        Hobby = myRowArray(12)

        ''****** Clear dstemp ******
        dsHistoryMain.Clear()

        ' Clear has just emptied every table in dsHistoryMain, so after the Add the Arhistory
        ' table holds exactly this one row.
        drNewRow = dsHistoryMain.Tables("Arhistory").NewRow()

        drNewRow("HistorylinkID") = HistorylinkID
        ' Arcode comes from this form's current text box, not from the dialog's string.
        drNewRow("Arcode") = TxtArcode.Text
        drNewRow("Sex") = Sex
        drNewRow("Marrystatus") = Marrystatus
        drNewRow("ChildNo") = ChildNo
        drNewRow("Education") = Education
        drNewRow("Incomepermonth") = Incomepermonth
        drNewRow("Nationality") = Nationality
        drNewRow("Origin") = Origin
        drNewRow("Relegation") = Relegation
        drNewRow("Occupation") = Occupation
        drNewRow("IDCardNo") = IDCardNo
        drNewRow("VisaNo") = VisaNo
        drNewRow("Hobby") = Hobby

        ' The row is only added to the in-memory table; nothing is written to the database in this
        ' handler.
        dsHistoryMain.Tables("Arhistory").Rows.Add(drNewRow)

        Exit Sub


    End Sub

    ''' <summary>
    ''' The flag is set before Rundoc runs, so it stays "Y" even if Rundoc fails.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()

        TxtArcode.Focus()
    End Sub

    ''' <summary>
    ''' Builds a proposed account code from the first Docno row as the Arcoderef prefix followed by
    ''' RunDigit of Arcoderun plus one. For example, prefix "AR" with counter 41 gives "AR" followed
    ''' by RunDigit(42). The stored counter is not incremented here.
    ''' </summary>
    Private Sub Rundoc()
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


        Dim sqlstr As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            sqlstr = "Select * From Docno"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Read is called before HasRows is checked, and only the first returned row is ever
            ' used; if Docno is empty, TxtArcode keeps its current text.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr.Item("Arcoderef") & RunDigit(mySqldr.Item("Arcoderun") + 1)
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs every time the tab is entered, so the grids are re-queried on each visit rather than
    ''' cached.
    ''' </summary>
    Private Sub TabPage6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage6.Enter
        ShowCallcenter(TxtArcode.Text)
    End Sub

    ''' <summary>
    ''' Fills the call-center head grid for SeekCode and binds the detail grid to a query for the
    ''' literal Docno 'XXBLANKXX'.
    ''' </summary>
    Private Sub ShowCallcenter(ByVal SeekCode As String)
        Dim dsGrid As DataSet
        Dim strSqlPolicy As String

        ' With no code, the method returns before touching either grid, so they keep whatever they
        ' showed before.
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

        strSqlPolicy = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Users at level "A" read every head for the code straight from Callcenterhead. Anyone
            ' else reads View_callcenterpolicy rows that are either their own (Personcode) or have
            ' Policylevel '1'.
            If myUserLevel = "A" Then
                strSqlPolicy = "Select * From Callcenterhead  Where Arcode='" & SqlText(SeekCode) & "'" & _
                                "  Order by Docno"
            Else
                ' The parentheses keep the Or together, so the Arcode filter added next applies to
                ' both branches of it.
                strSqlPolicy = "Select * From View_callcenterpolicy Where (Personcode='" & SqlText(myUserCode) & "' Or Policylevel='1') "

                strSqlPolicy = strSqlPolicy & " And Arcode='" & SqlText(SeekCode) & "'" & _
                                "  Order by Docno"

            End If


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSqlPolicy
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' When no head is found, both grids are emptied.
            If mySqldr.HasRows = True Then
                ' The reader is closed before the adapter runs on the same open connection,
                ' because these providers expect a connection to have no open reader while another
                ' command executes.
                mySqldr.Close()
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSqlPolicy, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlCommand(strSqlPolicy, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySqlCommand(strSqlPolicy, myConn)

                End Select

                dsGrid = New DataSet()
                ' The table is named "Callcenterhead" even when the rows come from the view, so
                ' the grid binding below works for both user levels.
                myAdapter.Fill(dsGrid, "Callcenterhead")
                GridControlCallcenter.DataSource = dsGrid.Tables("Callcenterhead")

                ' The detail table is filled with Callcenterdetail's columns, holding rows only
                ' for a Docno equal to this literal, until a head row is clicked.
                strSqlPolicy = "Select * From Callcenterdetail Where Docno='XXBLANKXX'"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSqlPolicy, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlCommand(strSqlPolicy, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySqlCommand(strSqlPolicy, myConn)
                End Select

                myAdapter.Fill(dsGrid, "Callcenterdetail")

                GridControlCallcenterDetail.DataSource = dsGrid.Tables("Callcenterdetail")

            Else
                mySqldr.Close()
                GridControlCallcenter.DataSource = Nothing
                GridControlCallcenterDetail.DataSource = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally closes the connection on every path, including after the adapters leave it
            ' open.
            myConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Replaces the detail grid's contents with the details of the focused head row's Docno,
    ''' ordered by CallItem. Only a connection is created here, because the adapter builds its own
    ''' command.
    ''' </summary>
    Private Sub GridViewCallcenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCallcenter.Click
        Dim dsView As DataSet
        Dim strSqlView As String

        ' An empty head grid has no focused Docno, so the click is ignored.
        If GridViewCallcenter.RowCount = 0 Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        strSqlView = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            strSqlView = "Select * From Callcenterdetail Where Docno='" & SqlText(GridViewCallcenter.GetFocusedRowCellValue("Docno")) & "' Order by CallItem"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(strSqlView, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(strSqlView, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(strSqlView, myConn)

            End Select

            ' A fresh DataSet is used on each click, so earlier detail rows are dropped instead of
            ' being appended.
            dsView = New DataSet()
            myAdapter.Fill(dsView, "Callcenterdetail")

            GridControlCallcenterDetail.DataSource = dsView.Tables("Callcenterdetail")

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Like the call-center tab, this re-queries the appointment data for the current code on every
    ''' entry.
    ''' </summary>
    Private Sub TabPage7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage7.Enter
        ShowArappoint(TxtArcode.Text)
    End Sub

End Class
