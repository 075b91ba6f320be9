Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports MySql.Data.MySqlClient

''' <summary>The rules of myModule that every screen's jobs rest on.</summary>
Public Class ModuleTests

    <Fact>
    Public Sub DatesAreGregorianLiteralsForEachDatabaseType()
        ' Keeps the thread culture so the Finally block can restore it, and later tests run under
        ' the culture they started with.
        Dim xCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' The default .NET calendar for th-TH is the Buddhist one, so a culture-formatted year
        ' would read 2567 (2024 + 543). The expected 2024 shows that both functions write
        ' Gregorian years whatever the thread culture is.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
        Try
            Dim xDate As New Date(2024, 3, 5, 14, 30, 0)
            ' Type 0 expects a hash-delimited month/day/year literal, and types 1 and 2 expect a
            ' quoted year-month-day literal. CheckDate gives the same unquoted year-month-day text
            ' for all three.
            myDatabasetype = 0
            Assert.Equal("#03/05/2024#", SeekDate(xDate))
            Assert.Equal("2024-03-05", CheckDate(xDate))
            For Each xType As Integer In {1, 2}
                myDatabasetype = xType
                Assert.Equal("'2024-03-05'", SeekDate(xDate))
                Assert.Equal("2024-03-05", CheckDate(xDate))
            Next
            ' A DBNull value gives an empty string rather than an error; the database type is
            ' still 2 from the loop.
            Assert.Equal("", CheckDate(DBNull.Value))
        Finally
            Thread.CurrentThread.CurrentCulture = xCulture
        End Try
    End Sub

    <Fact>
    Public Sub RunDigitPadsToTheCompanyWidth()
        ' With a width of "5", 42 gains three leading zeros. 123456 already has six digits and
        ' comes back whole, so the width pads but never cuts.
        myRunDigit = "5"
        Assert.Equal("00042", RunDigit(42))
        Assert.Equal("123456", RunDigit(123456))
    End Sub

    <Fact>
    Public Sub ModeInTheCaptionSwitchesAndReadsBack()
        ' SetMode builds a caption that holds the mode, and ChkMode reads "A" back from an Add
        ' caption. SwitchMode turns an Add caption into the exact Edit caption and back, so two
        ' calls cancel out.
        Dim xText As String = SetMode("Hobby", "Add")
        Assert.Equal("A", ChkMode(xText))
        xText = SwitchMode(xText)
        Assert.Equal(SetMode("Hobby", "Edit"), xText)
        Assert.NotEqual("A", ChkMode(xText))
        Assert.Equal(SetMode("Hobby", "Add"), SwitchMode(xText))
    End Sub

    <Fact>
    Public Sub AmountsInWords()
        ' 1234.5 is spelled as baht plus a satang part, and 11000121 crosses the million group.
        ' 0.01 yields only a satang part, with no baht words.
        Assert.Equal("หนึ่งพันสองร้อยสามสิบสี่บาทห้าสิบสตางค์", ThaiBaht(1234.5D))
        Assert.Equal("สิบเอ็ดล้านหนึ่งร้อยยี่สิบเอ็ดบาทถ้วน", ThaiBaht(11000121D))
        Assert.Equal("หนึ่งสตางค์", ThaiBaht(0.01D))
        ' EngBaht takes the unit names from its arguments. A whole amount such as 21000000 ends
        ' with "ONLY" instead of a satang part.
        Assert.Equal("ONE THOUSAND TWO HUNDRED THIRTY FOUR BAHT AND FIFTY SATANG", EngBaht(1234.5D, "BAHT", "SATANG"))
        Assert.Equal("TWENTY ONE MILLION BAHT ONLY", EngBaht(21000000D, "BAHT", "SATANG"))
    End Sub

    <Fact>
    Public Sub OpenPermissionIsTheUsersCanopenOrYWithoutARow()
        TestDb.Ui(Sub()
                      ' Fresh leaves no Permission row for the user, so the right defaults to "Y".
                      TestDb.Fresh()
                      myUserCode = "T01"
                      Assert.Equal("Y", OpenPermission("Frm_hobby"))
                      ' The stored value is lower-case "n", yet the function returns "N", so the
                      ' right comes back upper-cased. The row names only Frm_hobby, so
                      ' Frm_province stays at the default.
                      Exec("Insert Into Permission(Personcode,Formname,Canopen) Values ('T01','Frm_hobby','n')")
                      Assert.Equal("N", OpenPermission("Frm_hobby"))
                      Assert.Equal("Y", OpenPermission("Frm_province"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub SaveLogWritesInTheCallersTransaction()
        TestDb.Ui(Sub()
                      TestDb.Fresh()
                      myUserCode = "001"
                      Using xConn As New MySqlConnection(TestDb.ConnStr)
                          xConn.Open()
                          Dim xCmd As New MySqlCommand
                          Dim xTr As MySqlTransaction = xConn.BeginTransaction()
                          ' The log insert goes through the caller's connection, command and
                          ' transaction. After the rollback the table is still empty, which shows
                          ' the row was written inside xTr rather than on a separate connection.
                          SaveLogMySQL(SetMode("Hobby", "Edit"), "Frm_hobby", "D0001", "E", "", xConn, xCmd, xTr)
                          xTr.Rollback()
                          Assert.Equal(0, TestDb.Rows("Select * From Programlog").Rows.Count)
                          ' A second transaction on the same connection and command is committed,
                          ' and only its row stays.
                          xTr = xConn.BeginTransaction()
                          SaveLogMySQL(SetMode("Hobby", "Edit"), "Frm_hobby", "D0001", "E", "", xConn, xCmd, xTr)
                          xTr.Commit()
                      End Using
                      Dim xRow As DataRow = TestDb.Rows("Select * From Programlog").Rows(0)
                      ' Systemevent holds "Hobby", the screen name from the caption, without the
                      ' mode text SetMode added. Usercode comes from myUserCode and Days is
                      ' today's date.
                      Assert.Equal({"Hobby", "D0001", "E", "001", "Frm_hobby"}, {xRow("Systemevent"), xRow("Refdoc"), xRow("Eventdata"), xRow("Usercode"), xRow("Formname")})
                      Assert.Equal(Date.Today, xRow("Days"))
                  End Sub)
    End Sub

    ''' <summary>
    ''' A screen's first load writes its caption file; once the EN column is edited, the next load
    ''' in EN shows those texts: caption, label, combo items (refilled after SetLanguage empties
    ''' them) and grid column.
    ''' </summary>
    <Fact>
    Public Sub CaptionFileIsWrittenThenReadInTheChosenLanguage()
        TestDb.Ui(Sub()
                      TestDb.Fresh()
                      myLanguage = "TH"
                      For Each xName As String In {"Frm_arhistory", "Frm_hobby"}
                          ' Deleting the caption files first makes the TH load below write them
                          ' anew instead of reading a file left by an earlier run.
                          File.Delete(Application.StartupPath & "\Language\" & xName & ".ns")
                      Next
                      Dim xHistory As New Frm_arhistory
                      xHistory.Show()
                      Dim xHobby As New Frm_hobby
                      xHobby.Show()
                      ' Two items in the sex combo under TH is the baseline for the EN check,
                      ' which runs after SetLanguage empties and refills the combo.
                      Assert.Equal(2, xHistory.ComboSex.Items.Count)
                      xHistory.Close()
                      xHobby.Close()
                      For Each xName As String In {"Frm_arhistory", "Frm_hobby"}
                          Dim xFile As String = Application.StartupPath & "\Language\" & xName & ".ns"
                          Dim xLines() As String = File.ReadAllLines(xFile)
                          ' Each caption line is split on commas, and field 2 is copied into field
                          ' 4 with an "EN " prefix. The EN assertions show these fields are the TH
                          ' and EN texts. The rewrite works only while no caption text contains a
                          ' comma.
                          For i As Integer = 0 To xLines.Length - 1
                              Dim xVar() As String = xLines(i).Split(","c)
                              xVar(4) = "EN " & xVar(2)
                              xLines(i) = String.Join(",", xVar)
                          Next
                          File.WriteAllLines(xFile, xLines)
                      Next
                      ' New instances are made because captions are applied on load; screens
                      ' loaded under TH keep their TH text.
                      myLanguage = "EN"
                      Try
                          xHistory = New Frm_arhistory
                          xHistory.Show()
                          xHobby = New Frm_hobby
                          xHobby.Show()
                          Assert.Equal("EN บันทึกประวัติส่วนตัว", xHistory.Text)
                          Assert.Equal("EN สถานะภาพการสมรส", xHistory.Label1.Text)
                          Assert.Equal({"EN M = ชาย", "EN F = หญิง"}, xHistory.ComboSex.Items.Cast(Of String).ToArray())
                          Assert.Equal("EN งานอดิเรก", xHobby.GridView.Columns("Hobby").Caption)
                          xHistory.Close()
                          xHobby.Close()
                      Finally
                          ' Resetting to TH and deleting the edited files keeps the "EN " texts
                          ' out of other tests and later runs.
                          myLanguage = "TH"
                          For Each xName As String In {"Frm_arhistory", "Frm_hobby"}
                              File.Delete(Application.StartupPath & "\Language\" & xName & ".ns")
                          Next
                      End Try
                  End Sub)
    End Sub
End Class
