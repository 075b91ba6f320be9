Imports MySql.Data.MySqlClient

Partial Public Class Frm_repcallanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the language file is built and applied first, so the caption saved in
    ''' mFormtext is the translated one, and mErrorMsg is loaded before the permission check can
    ''' report an error.
    ''' </summary>
    Private Sub Frm_repcallanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, Me.TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Reads the comma-separated file Language\&lt;form name&gt;.ns line by line. The first field
    ''' is a tag that picks which helper applies the line to the form's controls. If the file is
    ''' missing, the form keeps its designer text and the message fields stay as they were.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mfile As String
        Dim readr As System.IO.StreamReader
        Dim myList As String
        Dim myStr() As String
        Dim myLangID As String

        mfile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(mfile) = False Then
            Exit Sub
        End If

        readr = IO.File.OpenText(mfile)
        Try
            myList = readr.ReadLine
            While Not myList Is Nothing
                myStr = Split(myList, ",")
                myLangID = Trim(myStr(0))
                ' Labels, buttons, checkboxes, group boxes, tabs and tooltip lines all go through
                ' the same helper, which also receives the tooltip component.
                If myLangID = "LAB" Or myLangID = "BTN" Or myLangID = "CKB" Or myLangID = "TOT" Or myLangID = "GRB" Or myLangID = "TAB" Then
                    Call ShowLangText(Me, Me.TabControl, Me.ToolTip, myStr)
                End If
                If myLangID = "RBT" Then Call ShowLangRadio(Me, Me.TabControl, myStr)
                If myLangID = "CMB" Then Call ShowLangCombo(Me, Me.TabControl, myStr)
                If myLangID = "FRM" Then Call ShowLangForm(Me, myStr)
                If myLangID = "TST" Or myLangID = "TSP" Then Call ShowLangToolStrip(Me, myStr)

                If myLangID = "MSG" Then
                    ' For MSG lines the second field picks which message field gets the text, so a
                    ' line such as MSG,ERR,... sets mErrorMsg. Keys not listed here are ignored.
                    If myStr(1) = "ADD" Then mAddMsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "EDT" Then mEditMsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "WAN" Then mWarningMsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "DUP" Then mDupMsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "DAB" Then mDatebegin = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "DAE" Then mDateend = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "SEC" Then mSector = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "CON" Then mContact = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "MED" Then mMedia = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "PROM" Then mProblem = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "YEAR" Then mYearmsg = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "RAN" Then mRank = ShowLangMSG(myStr(1), myStr)
                    If myStr(1) = "SUB" Then mSubject = ShowLangMSG(myStr(1), myStr)
                End If

                myList = readr.ReadLine
                ' Reading stops at the first blank line, so any entries after it are never
                ' applied. At end of file ReadLine returns Nothing, and Trim turns that into an
                ' empty string, so the loop also ends here.
                If Trim(myList).Length = 0 Then Exit While
            End While
            readr.Close()
        Finally
            ' Finally still disposes the reader if a malformed line throws partway through the
            ' file.
            If Not readr Is Nothing Then
                readr.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the connection and command for the provider set by myDatabasetype (0 OleDb, 1 SQL
    ''' Server, 2 MySQL). It then looks up the Permission row for the current user and this form,
    ''' and turns off the print and design toolbar buttons when their flag is N.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection : myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim mySQL As String = ""
        Dim mformname As String
        Dim mParam As Object
        mformname = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, so the Personcode parameter must be added
            ' before Formname. The other providers match parameters by name.
            If myDatabasetype = 0 Then
                mySQL = "Select * From Permission Where Personcode=? "
                mySQL = mySQL & "And Formname=?"
            Else
                mySQL = "Select * From Permission Where Personcode=@Personcode "
                mySQL = mySQL & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                ' mParam is declared As Object, so the same late-bound code builds parameters for
                ' any of the three command types.
                mParam = .CreateParameter()
                mParam.ParameterName = "@Personcode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mformname
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. If there is no row, the flags keep their
            ' previous values and both buttons stay enabled.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' ToUpper makes a lowercase n count as a denial too.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()

            End If
            myConn.Close()

        Catch ex As Exception
            ' The text starts with the ERR entry from the language file, which is why SetLanguage
            ' must run before this method.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
