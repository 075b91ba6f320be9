' Looks up a call-centre document by its number and copies its customer details into the form's
' text boxes. ShowCallcenter builds a provider-specific connection and command from the shared
' database-type setting. It then uses SqlParamMark to write placeholders and AddCmdParameter to
' bind values on the shared myCmd. Because OleDb placeholders are positional, parameters must be
' added in the same order their marks appear in the SQL text. Users at level "A" read the header
' table directly, while other users read a view filtered by their own policy code.
Imports System.Math
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports Stimulsoft.Base
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Export

Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    Private Function SqlParamMark(ByVal ParamName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & ParamName
    End Function

    Private Sub AddCmdParameter(ByVal ParamName As String, ByVal ParamValue As Object)
        ' Works through late binding on whichever command class ShowCallcenter created, so it must
        ' be called after myCmd is set. The "@" name is set even for OleDb, where names are
        ' ignored and only the order of adding counts.
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & ParamName
        myParam.Value = ParamValue
        myCmd.Parameters.Add(myParam)
    End Sub

    Private Sub ShowCallcenter(ByVal SeekCode As String)
        Dim mySqlstr As String
        ' An empty code returns at once, leaving the form fields unchanged.
        If SeekCode.Length = 0 Then Exit Sub
        ' Chooses connection and command classes for the configured provider: 0 is OleDb, 1 is SQL
        ' Server and 2 is MySQL.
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
        mySqlstr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Level "A" may open any document, while other levels are restricted through the
            ' policy view.
            If myUserLevel = "A" Then
                mySqlstr = "Select * From Callcenterhead Where Docno=" & SqlParamMark("Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySqlstr
                    .Connection = myConn
                    .Parameters.Clear()
                    AddCmdParameter("Docno", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                ' Only the first matching row is read, and when there is none the text boxes keep
                ' their earlier values.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' Columns are assigned as they come, so a DBNull in any of them raises an
                    ' error that the Catch below reports.
                    TxtRefdoc.Text = mySqldr.Item("Docno")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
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
                    TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                    TxtArcontactname.Text = mySqldr.Item("Arcontactname")

                End If
                mySqldr.Close()

            Else
                ' The filter admits documents under the user's own policy code or any whose
                ' Policylevel is '1'.
                mySqlstr = "Select * From View_callcenterpolicy Where (Policycode=" & SqlParamMark("Policycode") & " Or Policylevel='1') "
                mySqlstr = mySqlstr & " And Docno=" & SqlParamMark("Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySqlstr
                    .Connection = myConn
                    .Parameters.Clear()
                    ' Added before Docno to match the placeholder order in the SQL text, which
                    ' OleDb depends on.
                    AddCmdParameter("Policycode", myUserCode)
                    AddCmdParameter("Docno", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtRefdoc.Text = mySqldr.Item("Docno")
                    TxtArsectorcode.Text = mySqldr.Item("Arsectorcode")
                    TxtArsectordes.Text = mySqldr.Item("Arsectordes")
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
                    TxtArcontacttitle.Text = mySqldr.Item("Arcontacttitle")
                    TxtArcontactname.Text = mySqldr.Item("Arcontactname")
                Else
                    ' With no visible row, the reader and connection are closed and the fields are
                    ' left untouched.
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including opening the connection or a missing column, is shown with the
            ' shared mErrorMsg prefix before the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

End Class
