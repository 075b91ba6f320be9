' Checks whether a call-center document already has a tracking record. If it does, the user is
' warned and the tracking record is loaded through ShowTrack. If it does not, the form is filled
' from the call-center header in add mode. The provider is chosen by myDatabasetype: 0 for OleDb,
' 1 for SQL Server, 2 for MySQL. The shared fields myConn, myCmd and mySqldr are replaced or
' reused on each call. A grid handler also keeps each detail row's Nextday two days after its
' Trackday.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Management
Imports MySql.Data.MySqlClient

Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    Sub ShowCallcenter(ByVal SeekCode As String)
        ' An empty code returns before any connection is created or opened.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        ' Any other value of myDatabasetype leaves myConn and myCmd as they were from earlier use.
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

        Dim SQLstring As String = ""
        Dim Hytrack As String = "N"
        Try
            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to be changed while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
                ' OleDb binds parameters by position with "?", so the name @SeekCode only matters
                ' for the SQL Server and MySQL providers.
                Dim ParamMark As String = If(myDatabasetype = 0, "?", "@SeekCode")
                SQLstring = "Select * From Trackhead Where Refdoc=" & ParamMark & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SQLstring
                    .Connection = myConn
                    .Parameters.Clear()
                    ' The parameter is held as Object and set through late binding, so one block
                    ' serves all three command types.
                    Dim SeekParam As Object = .CreateParameter()
                    SeekParam.ParameterName = "@SeekCode"
                    SeekParam.Value = SeekCode
                    .Parameters.Add(SeekParam)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' HasRows reports whether the Trackhead query matched, whatever Read returned.
                If mySqldr.HasRows = True Then
                    MessageBox.Show(mDatacontact, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Hytrack = "Y"
                End If
                mySqldr.Close()

                If Hytrack = "N" Then
                    ' The Parameters collection is not cleared here, so the @SeekCode value added
                    ' for the Trackhead query is reused for Docno.
                    SQLstring = "Select * From Callcenterhead Where Docno=" & ParamMark & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQLstring
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Me.Text = SetMode(mFormtext, "Add") ' Set text load add
                        TxtRefdoc.Text = mySqldr("Docno")
                        TxtRefday.DateTime = mySqldr("Days")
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
                        TxtContactcode.Text = mySqldr("Contactcode")
                        TxtContactdes.Text = mySqldr("Contactdes")
                        TxtUsercode.Text = myUserCode
                        TxtUsername.Text = myUserName
                        ' The tracking fields are reset to blank or zero, and the user fields take
                        ' the logged-in user rather than database values.
                        ComboTrackstatus.SelectedIndex = 0
                        TxtTrackcode.Text = ""
                        TxtTrackdes.Text = ""
                        TxtOpportunities.Value = 0
                        TxtOppvalue.Value = 0
                        TxtQuotationdoc.Text = ""
                        TxtComments1.Text = ""
                        TxtComments2.Text = ""
                        ' The reader is closed before SetTemp runs. The later Close also covers
                        ' the no-row case, and calling Close again on a closed reader has no
                        ' effect.
                        mySqldr.Close()
                        SetTemp()
                    End If
                    mySqldr.Close()

                Else
                    ' ShowTrack runs on the same open connection, and the connection is closed
                    ' afterwards.
                    ShowTrack(SeekCode)
                End If
                myConn.Close()
            End With

        Catch ex As Exception
            ' Any failure, including a null column value in the assignments, ends here and closes
            ' the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridViewDetail_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        If e.Column.Name = "Trackday" Then
            Dim myvalue As Date
            myvalue = e.Value
            ' DateAdd rolls over the end of the month, so the last day of a month gives the second
            ' day of the next month. The value is written to the focused row, which is the row
            ' being edited.
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Nextday"), DateAdd(DateInterval.Day, 2, myvalue))
        End If
    End Sub
End Class
