''' <summary>
''' The program's shared state and helpers: the connection objects every screen replaces before
''' use, the hand-over slots between screens, the user, company and program options, the
''' database-type enums, and the routines for permissions, the Add/Edit mode held in the caption,
''' dates and numbers written into SQL, the Programlog audit rows, the caption files
''' (Language\&lt;form Name&gt;.ns) and the amount in words.
''' </summary>
Public Module myModule

#Region "Shared state"
    ' Data access. Each screen assigns the OleDb, SqlClient or MySql object that myDatabasetype
    ' names (0 Access, 1 SQL Server, 2 MySQL) before use. myCmd and myAdapter stay late-bound,
    ' because the code calls Parameters.AddWithValue on all three providers.
    Public myConn As Common.DbConnection
    Public myCmd As Object
    Public myAdapter As Object
    Public mySqldr As Common.DbDataReader
    Public myTr As Common.DbTransaction
    Public myDatabasetype As Integer
    Public myStrConn As String = ""
    Public mySQLServerVersion As String = ""

    ' Hand-over slots between screens: a seek dialog's pick, the caller's Name for Frm_language,
    ' the user name from Frm_login; myFormDataShow names the screen Frm_main.TimerShow opens.
    Public myFormParameterStrA As String = ""
    Public myFormParameterStrB As String = ""
    Public myFormParameterStrC As String = ""
    Public myFormDataShow As String = ""

    ' The user logged in; level "A" sees every row.
    Public myUserCode As String = ""
    Public myUserName As String = ""
    Public myUserLevel As String = ""

    ' Program options. myLanguage is TH, EN or OT (ProgramOption.txt); myVersion SS, NS or NM
    ' (DatabaseOption.txt); myReportPath the ReportsTH/EN/OT folder of that language.
    Public myReportPath As String = ""
    Public myVersion As String = ""
    Public myLanguage As String = "TH"

    ' Company data and settings (Company table, Frm_company).
    Public myCompanyName As String
    Public myCompanySName As String
    Public myCompanyAddr1 As String
    Public myCompanyAddr2 As String
    Public myCompanyTel As String
    Public myCompanyFax As String
    Public myCompanyMail As String
    Public myCompanyWeb As String
    Public myCompanyTax As String
    Public myCompanyReg As String
    Public myTaxrate As Decimal
    Public mySetTax As String
    Public myRunDoc As String
    Public myRunDigit As String
    Public myClearText As String
    Public myFormcolor As String
    Public mySeekauto As String
    Public myShowtoday As String
    Public myLogclear As Integer
    Public myDatebegin As Date
    Public myMaincurrency As String
    Public mySubcurrency As String

    ' Licence values, set and read by Frm_main only.
    Public myFilepath As String
    Public myXFile As String
    Public mySID As String
    Public mySN As String
    Public myActivate As String
    Public myActivatecount As Integer
#End Region

#Region "Database type enums"
    ' The screens compare myDatabasetype with enums of their own naming; all map 0 Access,
    ' 1 SQL Server, 2 MySQL.
    Public Enum DatabaseType
        Access = 0
        accbase = 0
        MicrosoftAccess = 0
        MSDataBase = 0
        OLEDB = 0
        SQL = 1
        sqlbase = 1
        SqlServer = 1
        MicrosoftSQLServer = 1
        MSSQL = 1
        MSSERVER2005 = 1
        MySql = 2
        MYDataBase = 2
    End Enum

    Public Enum enuDatabaseType
        Access = 0
        MSSQL = 1
        MySQL = 2
    End Enum

    Public Enum EnumDatabaseType
        OleDb = 0
        Acc = 0
        SqlServer = 1
        Sql = 1
        MySql = 2
    End Enum

    Public Enum enumDatabase
        oleDB = 0
        SQLServer = 1
        Mysql = 2
    End Enum

    Public Enum EnuMyDatabasetype
        MSAccess = 0
        SQLServer = 1
        MySQL = 2
    End Enum

    Public Enum DbTypeEnum
        ACCESS = 0
        SQLSERVER = 1
        MYSQL = 2
    End Enum

    Public Enum DataType
        DB_TYPE_ACCESS = 0
        DB_TYPE_SQLSERV = 1
        DB_TYPE_MYSQL = 2
    End Enum

    Public Enum DbnameType
        ACCESS = 0
        SQLSERVER = 1
        MYSQL = 2
    End Enum

    Public Enum ADatabasetype
        Type_Access = 0
        Type_SqlServer = 1
        Type_Mysql = 2
    End Enum

    Public Enum MyDbtype
        Oledb = 0
        SqlServer = 1
        Mysqldb = 2
    End Enum

    ' Within AldeVio this name is found before System.Data.DbType, which no screen uses.
    Public Enum DbType
        Access = 0
        Microsoft_Jet = 0
        dbMSAccess = 0
        SqlServer = 1
        Microsoft_SqlClient = 1
        dbSqlServer = 1
        MySql = 2
        dbMySQL = 2
    End Enum
#End Region

#Region "Screens and permissions"
    ''' <summary>
    ''' True when a form of this Name is open already (it is brought forward), so the caller opens
    ''' no second copy.
    ''' </summary>
    Public Function CheckForm(ByVal mFormname As String) As Boolean
        For Each mForm As Form In Application.OpenForms
            If mForm.Name = mFormname Then
                mForm.Activate()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The open right ("Y"/"N") of myUserCode for this screen, read as every screen's
    ''' CleckPermission reads it: "Y" when no Permission row matches.
    ''' </summary>
    Public Function OpenPermission(ByVal mFormname As String) As String
        Dim mCanopen As String = "Y"
        Dim mMark As String = "@"
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                mMark = "?"
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = "Select Canopen From Permission Where Personcode=" & If(mMark = "?", "?", "@Personcode") & _
                               " And Formname=" & If(mMark = "?", "?", "@Formname")
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            If mySqldr.Read() Then mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
            mySqldr.Close()
        Catch ex As Exception
            mCanopen = "N"
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
        Return mCanopen
    End Function
#End Region

#Region "Add/Edit mode in the caption"
    ''' <summary>The base caption with the mode marker, e.g. "Hobby [Add]".</summary>
    Public Function SetMode(ByVal mFormtext As String, ByVal mMode As String) As String
        Return mFormtext & " [" & mMode & "]"
    End Function

    ''' <summary>"A" when the caption carries the Add marker, else "E".</summary>
    Public Function ChkMode(ByVal mText As String) As String
        If mText.EndsWith(" [Add]") Then Return "A"
        Return "E"
    End Function

    ''' <summary>F12: Add becomes Edit, anything else becomes Add, on the same base caption.</summary>
    Public Function SwitchMode(ByVal mText As String) As String
        If ChkMode(mText) = "A" Then Return SetMode(BaseText(mText), "Edit")
        Return SetMode(BaseText(mText), "Add")
    End Function

    ' The caption without the marker that SetMode added.
    Private Function BaseText(ByVal mText As String) As String
        For Each mMode As String In New String() {" [Add]", " [Edit]"}
            If mText.EndsWith(mMode) Then Return mText.Substring(0, mText.Length - mMode.Length)
        Next
        Return mText
    End Function
#End Region

#Region "Dates, times and numbers"
    ''' <summary>
    ''' The date as a whole SQL literal with its delimiters, for Where/Between: #MM/dd/yyyy# for
    ''' Access, 'yyyy-MM-dd' otherwise. Gregorian digits whatever the culture (a Thai culture would
    ''' give Buddhist years).
    ''' </summary>
    Public Function SeekDate(ByVal mDate As Date) As String
        Select Case myDatabasetype
            Case 0
                Return "#" & mDate.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#"
            Case Else
                Return "'" & mDate.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "'"
        End Select
    End Function

    ''' <summary>
    ''' The date as unquoted yyyy-MM-dd text (the caller quotes it or passes it as a parameter
    ''' value); an empty or NULL grid cell gives "".
    ''' </summary>
    Public Function CheckDate(ByVal mDate As Object) As String
        If Trim("" & mDate) = "" Then Return ""
        Return CDate(mDate).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The running number left-padded with zeros to myRunDigit digits: 42 gives 00042.</summary>
    Public Function RunDigit(ByVal mNumber As Long) As String
        Return mNumber.ToString.PadLeft(CInt(Val(myRunDigit)), "0"c)
    End Function

    ''' <summary>The time now as HH:mm.</summary>
    Public Function Timenow() As String
        Return Now.ToString("HH:mm", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The Thai name of a month given as "01".."12".</summary>
    Public Function ThaiMonth(ByVal mMonth As String) As String
        Dim mName() As String = {"มกราคม", "กุมภาพันธ์", "มีนาคม", "เมษายน", "พฤษภาคม", "มิถุนายน", _
                                 "กรกฎาคม", "สิงหาคม", "กันยายน", "ตุลาคม", "พฤศจิกายน", "ธันวาคม"}
        Return mName(CInt(mMonth) - 1)
    End Function

    ''' <summary>The amount in Thai words: 1234.50 gives หนึ่งพันสองร้อยสามสิบสี่บาทห้าสิบสตางค์.</summary>
    Public Function ThaiBaht(ByVal mAmount As Decimal) As String
        mAmount = Math.Round(mAmount, 2, MidpointRounding.AwayFromZero)
        Dim mBaht As Long = Fix(mAmount)
        Dim mSatang As Long = (mAmount - mBaht) * 100
        If mBaht = 0 And mSatang = 0 Then Return "ศูนย์บาทถ้วน"
        Dim mText As String = ""
        If mBaht > 0 Then mText = ThaiNumber(mBaht) & "บาท"
        If mSatang = 0 Then Return mText & "ถ้วน"
        Return mText & ThaiNumber(mSatang) & "สตางค์"
    End Function

    ' Thai words of a whole number; the units 1 reads เอ็ด after tens (สิบเอ็ด, ร้อยเอ็ด, ล้านเอ็ด).
    Private Function ThaiNumber(ByVal mNumber As Long) As String
        Dim mDigit() As String = {"", "หนึ่ง", "สอง", "สาม", "สี่", "ห้า", "หก", "เจ็ด", "แปด", "เก้า"}
        Dim mPlace() As String = {"", "สิบ", "ร้อย", "พัน", "หมื่น", "แสน"}
        Dim mText As String = ""
        Dim mMillion As Boolean = mNumber >= 1000000
        If mMillion Then
            mText = ThaiNumber(mNumber \ 1000000) & "ล้าน"
            mNumber = mNumber Mod 1000000
        End If
        Dim mStr As String = mNumber.ToString
        For i As Integer = 0 To mStr.Length - 1
            Dim d As Integer = CInt(mStr.Substring(i, 1))
            Dim p As Integer = mStr.Length - 1 - i
            If d = 0 Then Continue For
            If p = 1 And d = 1 Then
                mText &= "สิบ"
            ElseIf p = 1 And d = 2 Then
                mText &= "ยี่สิบ"
            ElseIf p = 0 And d = 1 And (mMillion Or mNumber >= 10) Then
                mText &= "เอ็ด"
            Else
                mText &= mDigit(d) & mPlace(p)
            End If
        Next
        Return mText
    End Function

    ''' <summary>
    ''' The amount in English words with the given unit names: 1234.50 gives ONE THOUSAND TWO
    ''' HUNDRED THIRTY FOUR BAHT AND FIFTY SATANG; a whole amount ends in ONLY.
    ''' </summary>
    Public Function EngBaht(ByVal mAmount As Decimal, ByVal mMainUnit As String, ByVal mSubUnit As String) As String
        mAmount = Math.Round(mAmount, 2, MidpointRounding.AwayFromZero)
        Dim mBaht As Long = Fix(mAmount)
        Dim mSatang As Long = (mAmount - mBaht) * 100
        Dim mText As String = ""
        If mBaht > 0 Or mSatang = 0 Then mText = If(mBaht = 0, "ZERO", EngNumber(mBaht)) & " " & mMainUnit
        If mSatang = 0 Then Return mText & " ONLY"
        If mText <> "" Then mText &= " AND "
        Return mText & EngNumber(mSatang) & " " & mSubUnit
    End Function

    Private Function EngNumber(ByVal mNumber As Long) As String
        Dim mOne() As String = {"", "ONE", "TWO", "THREE", "FOUR", "FIVE", "SIX", "SEVEN", "EIGHT", "NINE", "TEN", _
                                "ELEVEN", "TWELVE", "THIRTEEN", "FOURTEEN", "FIFTEEN", "SIXTEEN", "SEVENTEEN", "EIGHTEEN", "NINETEEN"}
        Dim mTen() As String = {"", "", "TWENTY", "THIRTY", "FORTY", "FIFTY", "SIXTY", "SEVENTY", "EIGHTY", "NINETY"}
        If mNumber < 20 Then Return mOne(mNumber)
        If mNumber < 100 Then Return Trim(mTen(mNumber \ 10) & " " & mOne(mNumber Mod 10))
        If mNumber < 1000 Then Return Trim(mOne(mNumber \ 100) & " HUNDRED " & EngNumber(mNumber Mod 100))
        If mNumber < 1000000 Then Return Trim(EngNumber(mNumber \ 1000) & " THOUSAND " & EngNumber(mNumber Mod 1000))
        If mNumber < 1000000000 Then Return Trim(EngNumber(mNumber \ 1000000) & " MILLION " & EngNumber(mNumber Mod 1000000))
        Return Trim(EngNumber(mNumber \ 1000000000) & " BILLION " & EngNumber(mNumber Mod 1000000000))
    End Function
#End Region

#Region "Programlog"
    ' Each writes one Programlog row through the caller's open connection, command and
    ' transaction, and does not commit: the row exists only if the caller's work commits.
    ' mEvent: A add, E edit, D delete, P print, S design.
    Public Sub SaveLogAccess(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEvent As String, ByVal mComments As String, ByVal mConn As OleDb.OleDbConnection, ByVal mCmd As OleDb.OleDbCommand, ByVal mTr As Common.DbTransaction)
        SaveLog(mFormtext, mFormname, mRefdoc, mEvent, mComments, mConn, mCmd, mTr, True)
    End Sub

    Public Sub SaveLogSQLServer(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEvent As String, ByVal mComments As String, ByVal mConn As SqlClient.SqlConnection, ByVal mCmd As SqlClient.SqlCommand, ByVal mTr As Common.DbTransaction)
        SaveLog(mFormtext, mFormname, mRefdoc, mEvent, mComments, mConn, mCmd, mTr, False)
    End Sub

    Public Sub SaveLogMySQL(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEvent As String, ByVal mComments As String, ByVal mConn As MySql.Data.MySqlClient.MySqlConnection, ByVal mCmd As MySql.Data.MySqlClient.MySqlCommand, ByVal mTr As Common.DbTransaction)
        SaveLog(mFormtext, mFormname, mRefdoc, mEvent, mComments, mConn, mCmd, mTr, False)
    End Sub

    ' The caption, without its mode marker, is the Systemevent that Frm_programlog filters on.
    ' OleDb binds "?" markers by position, so the values are added in column order.
    Private Sub SaveLog(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEvent As String, ByVal mComments As String, ByVal mConn As Common.DbConnection, ByVal mCmd As Object, ByVal mTr As Common.DbTransaction, ByVal mOleDb As Boolean)
        Dim mField() As String = {"Systemevent", "Refdoc", "Days", "Times", "Eventdata", "Usercode", "Formname", "Comments"}
        Dim mValue() As Object = {BaseText(mFormtext), mRefdoc, Now.Date, Timenow(), mEvent, "" & myUserCode, mFormname, mComments}
        Dim mMark(7) As String
        For i As Integer = 0 To 7
            mMark(i) = If(mOleDb, "?", "@" & mField(i))
        Next
        With mCmd
            .CommandType = CommandType.Text
            .CommandText = "Insert Into Programlog(" & Join(mField, ",") & ") Values (" & Join(mMark, ",") & ")"
            .Connection = mConn
            .Transaction = mTr
            .Parameters.Clear()
            For i As Integer = 0 To 7
                .Parameters.AddWithValue("@" & mField(i), mValue(i))
            Next
            .ExecuteNonQuery()
        End With
    End Sub
#End Region

#Region "Caption files"
    ' Language\<form Name>.ns holds one line per caption, TAG,name,text,TH,EN,OT, split on every
    ' comma; readers stop at the first blank line. Each screen's SetLanguage routes a line by its
    ' tag to the routines below, which apply the column of myLanguage.

    ''' <summary>LAB, BTN, CKB, GRB, TAB: the Text of the control of that name (tab pages
    ''' included); TOT: its tooltip.</summary>
    Public Sub ShowLangText(ByVal mForm As Form, ByVal mTab As TabControl, ByVal mToolTip As ToolTip, ByVal mVar() As String)
        Dim mFound() As Control = mForm.Controls.Find(Trim(mVar(1)), True)
        If mFound.Length = 0 Then Exit Sub
        If Trim(mVar(0)) = "TOT" Then
            mToolTip.SetToolTip(mFound(0), ShowLangMSG(mVar(1), mVar))
        Else
            mFound(0).Text = ShowLangMSG(mVar(1), mVar)
        End If
    End Sub

    ''' <summary>RBT: the Text of the radio button of that name.</summary>
    Public Sub ShowLangRadio(ByVal mForm As Form, ByVal mTab As TabControl, ByVal mVar() As String)
        Dim mFound() As Control = mForm.Controls.Find(Trim(mVar(1)), True)
        If mFound.Length > 0 Then mFound(0).Text = ShowLangMSG(mVar(1), mVar)
    End Sub

    ''' <summary>
    ''' CMB: one item per line, in line order. Readers empty their combos first, so the item is
    ''' added; a combo they keep has its item of the original text replaced in place instead.
    ''' </summary>
    Public Sub ShowLangCombo(ByVal mForm As Form, ByVal mTab As TabControl, ByVal mVar() As String)
        Dim mFound() As Control = mForm.Controls.Find(Trim(mVar(1)), True)
        If mFound.Length = 0 Then Exit Sub
        Dim mCombo As ComboBox = mFound(0)
        Dim mIndex As Integer = mCombo.Items.IndexOf(mVar(2))
        If mIndex < 0 Then
            mCombo.Items.Add(ShowLangMSG(mVar(1), mVar))
        Else
            mCombo.Items(mIndex) = ShowLangMSG(mVar(1), mVar)
        End If
    End Sub

    ''' <summary>FRM: the form's caption.</summary>
    Public Sub ShowLangForm(ByVal mForm As Form, ByVal mVar() As String)
        mForm.Text = ShowLangMSG(mVar(1), mVar)
    End Sub

    ''' <summary>TST: the Text, TSP: the ToolTipText of the toolbar item of that name.</summary>
    Public Sub ShowLangToolStrip(ByVal mForm As Form, ByVal mVar() As String)
        For Each mStrip As ToolStrip In mForm.Controls.OfType(Of ToolStrip)()
            For Each mItem As ToolStripItem In mStrip.Items.Find(Trim(mVar(1)), True)
                If Trim(mVar(0)) = "TSP" Then
                    mItem.ToolTipText = ShowLangMSG(mVar(1), mVar)
                Else
                    mItem.Text = ShowLangMSG(mVar(1), mVar)
                End If
            Next
        Next
    End Sub

    ''' <summary>GRD: the Caption of the grid column of that FieldName.</summary>
    Public Sub ShowLangGrid(ByVal mForm As Form, ByVal mGridView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal mVar() As String)
        Dim mColumn As DevExpress.XtraGrid.Columns.GridColumn = mGridView.Columns(Trim(mVar(1)))
        If Not mColumn Is Nothing Then mColumn.Caption = ShowLangMSG(mVar(1), mVar)
    End Sub

    ''' <summary>The text of the line for myLanguage: field 3 TH, 4 EN, 5 OT.</summary>
    Public Function ShowLangMSG(ByVal mMsgCode As String, ByVal mVar() As String) As String
        If myLanguage = "TH" Then Return Trim(mVar(3))
        If myLanguage = "EN" Then Return Trim(mVar(4))
        If myLanguage = "OT" Then Return Trim(mVar(5))
        Return ""
    End Function

    ''' <summary>Writes the form's caption file when it does not exist yet (see CreateLanguageFile).</summary>
    Public Sub CreateLanguageFileNoGrid(ByVal mForm As Form, ByVal mTab As TabControl)
        CreateLanguageFile(mForm, Nothing)
    End Sub

    ''' <summary>Writes the form's caption file when it does not exist yet, with a GRD line per
    ''' column of the grid's view.</summary>
    Public Sub CreateLanguageFileWithGrid(ByVal mForm As Form, ByVal mTab As TabControl, ByVal mGrid As DevExpress.XtraGrid.GridControl)
        CreateLanguageFile(mForm, mGrid)
    End Sub

    ' A file already there is kept, with the edits Frm_language made. A new file holds the
    ' designer texts in all three language columns: FRM, then the controls (tab pages included),
    ' one CMB line per combo item, TST/TSP per toolbar item, and GRD per grid column. MSG lines
    ' are added with Frm_language.
    Private Sub CreateLanguageFile(ByVal mForm As Form, ByVal mGrid As DevExpress.XtraGrid.GridControl)
        Dim mFilename As String = Application.StartupPath & "\Language\" & mForm.Name & ".ns"
        If IO.File.Exists(mFilename) Then Exit Sub
        Dim mLines As New List(Of String)
        mLines.Add(LangLine("FRM", mForm.Name, mForm.Text))
        AddLangLines(mForm, mLines)
        If Not mGrid Is Nothing Then
            Dim mView As DevExpress.XtraGrid.Views.Grid.GridView = mGrid.MainView
            For Each mColumn As DevExpress.XtraGrid.Columns.GridColumn In mView.Columns
                If mColumn.FieldName <> "" Then mLines.Add(LangLine("GRD", mColumn.FieldName, mColumn.Caption))
            Next
        End If
        IO.Directory.CreateDirectory(Application.StartupPath & "\Language")
        IO.File.WriteAllLines(mFilename, mLines)
    End Sub

    Private Sub AddLangLines(ByVal mParent As Control, ByVal mLines As List(Of String))
        For Each mControl As Control In mParent.Controls
            If mControl.Name <> "" Then
                If TypeOf mControl Is TabPage Then mLines.Add(LangLine("TAB", mControl.Name, mControl.Text))
                If TypeOf mControl Is GroupBox Then mLines.Add(LangLine("GRB", mControl.Name, mControl.Text))
                If TypeOf mControl Is RadioButton Then mLines.Add(LangLine("RBT", mControl.Name, mControl.Text))
                If TypeOf mControl Is CheckBox Then mLines.Add(LangLine("CKB", mControl.Name, mControl.Text))
                If TypeOf mControl Is Button Then mLines.Add(LangLine("BTN", mControl.Name, mControl.Text))
                If TypeOf mControl Is Label Then mLines.Add(LangLine("LAB", mControl.Name, mControl.Text))
                If TypeOf mControl Is ComboBox Then
                    For Each mItem As Object In CType(mControl, ComboBox).Items
                        mLines.Add(LangLine("CMB", mControl.Name, mItem.ToString))
                    Next
                End If
                If TypeOf mControl Is ToolStrip Then
                    For Each mItem As ToolStripItem In CType(mControl, ToolStrip).Items
                        If mItem.Name <> "" And Not TypeOf mItem Is ToolStripSeparator Then
                            mLines.Add(LangLine("TST", mItem.Name, mItem.Text))
                            mLines.Add(LangLine("TSP", mItem.Name, mItem.ToolTipText))
                        End If
                    Next
                End If
            End If
            AddLangLines(mControl, mLines)
        Next
    End Sub

    Private Function LangLine(ByVal mTag As String, ByVal mName As String, ByVal mText As String) As String
        Return Join(New String() {mTag, mName, mText, mText, mText, mText}, ",")
    End Function

    ''' <summary>Writes ProgramOption.txt with the chosen language, read by Frm_main at start.</summary>
    Public Sub CreateProgramOption()
        IO.File.WriteAllLines(Application.StartupPath & "\ProgramOption.txt", New String() {"Language=" & myLanguage})
    End Sub
#End Region

End Module
