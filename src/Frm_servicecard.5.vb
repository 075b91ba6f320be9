' Loads a service card, meaning one head row plus its detail lines, into this form and prints or
' opens the report designer for it. A document number comes from the seek dialog or from leaving
' the document box, and ShowServicecard fills the fields and binds the detail grid. Both loading
' and printing choose their connection, command and adapter from myDatabasetype: 0 is OleDb, 1 is
' SQL Server and 2 is MySQL. They share the form-wide myConn, myCmd, myAdapter, mySqldr and myTr,
' so each call builds and opens a new connection first.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCallcenter.Click
        Dim myFrmList As New Frm_seekservicecard
        myFrmList.Location = New Point(129, 101)
        ' The dialog is modal, so the check below runs only after it closes. A non-blank
        ' myFormParameterStrA is then taken as the document number to load.
        myFrmList.ShowDialog(Me)
        myFrmList.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowServicecard(myFormParameterStrA)
        End If
        TxtDocno.Focus()
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Runs on every exit from the box, even when the text has not changed. An empty box is
        ' ignored by the length check in ShowServicecard.
        ShowServicecard(TxtDocno.Text)
    End Sub

    ''' <summary>
    ''' Fills the head fields and the detail grid for SeekCode. If no head row matches, the fields
    ''' and grid keep their previous contents and the caption is not switched to edit mode.
    ''' </summary>
    Private Sub ShowServicecard(ByVal SeekCode As String)
        Dim Sql As String
        Dim mDataset As DataSet
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        ' Any other myDatabasetype value creates nothing here. The old myConn and myCmd are then
        ' reused.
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

        Sql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Servicecardhead Where Docno=@Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Read is called once without checking its result, so HasRows decides whether a record
            ' was found. Only the first matching head row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Text = SetMode(mFormtext, "Edit")
                ' Each column is assigned straight to a control, so a NULL in any of them raises a
                ' conversion error. The Catch block below turns that into a message box, and the
                ' remaining fields are left half filled.
                TxtDocno.Text = mySqldr("Docno")
                TxtDays.DateTime = mySqldr("Days")
                TxtTimes.Text = mySqldr("Times")
                TxtRefdoc.Text = mySqldr("Refdoc")
                TxtDaybegincontract.DateTime = mySqldr("Daybegincontract")
                TxtDayendcontract.DateTime = mySqldr("Dayendcontract")
                TxtPart1.Text = mySqldr("Part1")
                TxtPart2.Text = mySqldr("Part2")
                TxtPart3.Text = mySqldr("Part3")
                TxtPart4.Text = mySqldr("Part4")
                TxtPart5.Text = mySqldr("Part5")
                TxtArcode.Text = mySqldr("Arcode")
                TxtArtitle.Text = mySqldr("Artitle")
                TxtArname.Text = mySqldr("Arname")
                TxtAraddr1.Text = mySqldr("Araddr1")
                TxtAraddr2.Text = mySqldr("Araddr2")
                ComboArprovince.Text = mySqldr("Arprovince")
                TxtArpostcode.Text = mySqldr("Arpostcode")
                TxtArtel.Text = mySqldr("Artel")
                TxtArmobile.Text = mySqldr("Armobile")
                TxtArfax.Text = mySqldr("Arfax")
                TxtArmail.Text = mySqldr("Armail")
                TxtArweb.Text = mySqldr("Arweb")
                TxtPersoncodecontract.Text = mySqldr("Personcodecontract")
                TxtPersonnamecontract.Text = mySqldr("Personnamecontract")
                TxtComments.Text = mySqldr("Comments")

                ' The reader must be closed before the adapter runs on the same open connection.
                ' These providers allow only one open reader per connection.
                mySqldr.Close()

                ' Ordering by Item keeps grid rows in line order. For example, items 1, 2 and 3
                ' show in that order whatever their storage order.
                Sql = "Select * From Servicecarddetail Where Docno=@Docno Order By Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(Sql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(Sql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(Sql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                mDataset = New DataSet
                ' Fill uses the already-open connection and leaves it open. A fresh DataSet on
                ' each load means earlier detail rows are never merged in.
                myAdapter.Fill(mDataset, "Servicecarddetail")
                GridControlDetail.DataSource = mDataset.Tables("Servicecarddetail")


            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Takes "P" to preview the report and any other value to open the designer. Each mode is
    ''' blocked when its permission flag is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' Only a connection is built here. The log calls below receive the existing myCmd.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim report As New Stimulsoft.Report.StiReport
        ' The layout file is loaded from myReportPath. If it is missing, Load throws and the Catch
        ' shows the message.
        Dim mPath As String = myReportPath & "\Rep_servicecard.mrt"
        Dim mCriteria As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Uses the document number currently in TxtDocno, not the value last loaded. Edited
            ' but unsaved text is therefore what gets printed.
            mCriteria = "Select * From View_servicecard where Docno=@Docno Order By Docno,Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mCriteria, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mCriteria, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mCriteria, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            'Print report
            Dim mDataset As New DataSet
            myAdapter.Fill(mDataset, "View_servicecard")
            ' With no rows, nothing is shown or logged. Exit Sub still runs the Finally block,
            ' which resets the cursor.
            If mDataset.Tables("View_servicecard").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If


            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(mPath)
            ' Compile must come before the variables are set, because Companyname and Printname
            ' are assigned on the compiled report.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            ' The DataSet is registered under its table name View_servicecard. The report layout
            ' must refer to that name for data to appear.
            report.RegData(mDataset)

            'Begin Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The log row is written inside the transaction and committed before Show or
            ' Design opens, so no lock is held while the window is open.
            If mChkprintdata = "P" Then
                ' A print is logged with action code "P".
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                report.Show()
            Else
                ' Opening the designer is logged with action code "S".
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                report.Design()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' Runs on success, error and the no-rows exit alike. The connection is therefore
            ' closed on every path after it was opened.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' Closes the form without any further checks.
        Me.Close()
    End Sub
End Class
