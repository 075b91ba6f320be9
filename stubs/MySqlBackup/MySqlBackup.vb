' Stand-in for the MySqlBackup program that Frm_main's backup job starts for a MySQL database
' (Backup\MySqlBackup.exe beside the program, no arguments). It reads the connection from the
' program's DatabaseOption.txt, one folder up, and writes the database's dump (made with the
' MySqlBackup.NET package) to <database>_<yyyyMMdd_HHmmss>.sql in its own folder.
Module BackupProgram

    Function Main() As Integer
        ' Started as "...\Backup\MySqlBackup.exe", Mono takes the backslashes as part of the file
        ' name and looks for the libraries in the folder above: the program then runs again in a
        ' domain whose base is its own folder, where the libraries beside it are found.
        Dim folder = Path.GetDirectoryName(GetType(BackupProgram).Assembly.Location.Replace("\"c, Path.DirectorySeparatorChar))
        If AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar) <> folder Then
            Dim domain = AppDomain.CreateDomain("MySqlBackup", Nothing, New AppDomainSetup With {.ApplicationBase = folder})
            Return domain.ExecuteAssembly(Path.Combine(folder, "MySqlBackup.exe"))
        End If
        Try
            Dim dumpFile = Backup(folder)
            Console.WriteLine("Backup written to " & dumpFile)
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("Backup failed: " & ex.Message)
            Return 1
        End Try
    End Function

    ' Kept apart from Main so that the libraries load only in the domain based in the program's folder.
    <MethodImpl(MethodImplOptions.NoInlining)>
    Private Function Backup(folder As String) As String
        ' Lines: database type, Access file, server, database, user, password, connect at start, S, version.
        Dim lines = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(folder), "DatabaseOption.txt"))
        Dim dumpFile = Path.Combine(folder, lines(3) & "_" & Date.Now.ToString("yyyyMMdd_HHmmss", Globalization.CultureInfo.InvariantCulture) & ".sql")
        Using conn As New MySqlConnection("Server=" & lines(2) & ";Port=3306;Database=" & lines(3) & ";Uid=" & lines(4) & ";Pwd=" & lines(5) & ";ConvertZeroDateTime=True")
            Using cmd As New MySqlCommand With {.Connection = conn}
                Using dump As New MySqlConnector.MySqlBackup(cmd)
                    conn.Open()
                    dump.ExportToFile(dumpFile)
                End Using
            End Using
        End Using
        Return dumpFile
    End Function

End Module
