''' <summary>The start.</summary>
Public Class StartTests

    ''' <summary>
    ''' Counts from Sql come back as text, so every count check in these tests compares against "1"
    ''' or "0".
    ''' </summary>
    <Fact>
    Public Sub FirstStartCopiesTheDatabasesAndOpensAnEmptyProject()
        Using p As New Program
            Dim project = p.Project()
            Assert.True(File.Exists(Path.Combine(Application.LocalUserAppDataPath, "Projekty.mdb")))
            Assert.True(File.Exists(Path.Combine(Application.LocalUserAppDataPath, "lang/Cesky/Materialy.mdb")))
            Assert.Equal("Nový projekt (neuloženo)", project.Text)
            ' StartsWith checks only the leading part: the product name and SVC.version, each set
            ' off by two spaces, and allows any text after them.
            Assert.StartsWith(" URSA  " & Application.ProductName & "  " & SVC.version.ToString(), p.Main().Text)
            Assert.True(p.Main().Timer1.Enabled)
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Material WHERE Pk_Material = 8"))
            Assert.Equal("0", Sql("SELECT COUNT(*) FROM Projekt"))
        End Using
    End Sub

    <Fact>
    Public Sub ASecondStartKeepsTheUserDatabases()
        Using p As New Program
            Dim main = p.Main()
            ClassShared.ADO.ExecuteNonQuery("INSERT INTO Projekt (Nazev_projektu) VALUES ('Zachovaný')")
            ' Konec: the unsaved empty project may close, the web question (if any) is declined.
            Program.Answers.Enqueue(DialogResult.Yes)
            Program.Answers.Enqueue(DialogResult.No)
            main.mnuEnd.PerformClick()
            Assert.True(main.IsDisposed)
            ' The program's next run: a new process has a new options form, whose language box fills in anew.
            ClassShared.ADO.DisConnect()
            Program.Answers.Clear()
            frmMain.Options.cboLanguage.Text = ""
            ' Messages is cleared here so the empty check after the second start sees only that
            ' start's messages, which shows that the kept database raised no messages.
            Program.Messages.Clear()
            Dim second = p.Main()
            Assert.NotSame(main, second)
            Assert.Empty(Program.Messages)
            ' The ? placeholder takes the value passed as the extra argument, so the accented name
            ' needs no quoting in the SQL text.
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Projekt WHERE Nazev_projektu = ?", "Zachovaný"))
            Assert.Equal("Nový projekt (neuloženo)", p.Project().Text)
        End Using
    End Sub

    <Fact>
    Public Sub AFirstStartUpgradesAnOlderProjectFile()
        Using p As New Program
            ' A project file of an older version: one column and one table fewer, with a project in it.
            Directory.CreateDirectory(Application.LocalUserAppDataPath)
            Dim projekty As String = Path.Combine(Application.LocalUserAppDataPath, "Projekty.mdb")
            ' The test starts from the project database shipped under the start-up path and then
            ' strips it, so only the removed column and table differ from the current layout.
            File.Copy(Path.Combine(Application.StartupPath, "../lang/Cesky/UrsaProjekty.mdb"), projekty)
            ' The file is opened through the ODBC driver beside the application, not through
            ' ClassShared.ADO, so it is altered before the program first connects to it.
            Dim db As New DBE.CUniAdo(DBE.CUniAdo.enProvider.ODBC, "Driver=" & Application.StartupPath & "/libjetodbc.so;Database=" & projekty)
            db.Connect()
            ' Asserting that the DROP statements succeed makes sure the upgrade really has
            ' something to add back.
            Assert.True(db.ExecuteNonQuery("ALTER TABLE Projekt DROP COLUMN Vypocet_U"))
            Assert.True(db.ExecuteNonQuery("DROP TABLE Klima_VypoctoveHodnoty"))
            db.ExecuteNonQuery("INSERT INTO Projekt (Nazev_projektu) VALUES ('Starý')")
            ' The connection is closed before Main so the program can open and upgrade the file.
            db.DisConnect()
            p.Main()
            Assert.Contains(Program.Messages, Function(m) m.Contains("byla úspěšně aktualizována"))
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Projekt WHERE Nazev_projektu = ?", "Starý"))
            ' These queries only run if the column and table exist again, and COUNT on a column
            ' skips nulls, so "0" shows that the re-added column holds no values.
            Assert.Equal("0", Sql("SELECT COUNT(Vypocet_U) FROM Projekt"))
            Assert.Equal("0", Sql("SELECT COUNT(t_ext) FROM Klima_VypoctoveHodnoty"))
        End Using
    End Sub

    <Fact>
    Public Sub InvalidSettingsOpenTheOptionsBeforeTheStartGoesOn()
        Using p As New Program
            ' A gnuplot path that does not exist makes the stored settings invalid at start.
            frmOptions.MySettings.gnuplotExeFilePath = "/nenalezeno/gnuplot"
            Dim shown As Boolean
            ' The handler stands in for the user: it corrects the path and presses OK so the start
            ' can go on.
            Program.WhenShown(Function(f) f Is frmMain.Options,
                      Sub(f)
                          shown = True
                          frmMain.Options.txtGnuPlotExeFile.Text = "/usr/bin/gnuplot"
                          frmMain.Options.btnOK.PerformClick()
                      End Sub)
            p.Main()
            Assert.True(shown)
            Assert.Equal("/usr/bin/gnuplot", frmOptions.MySettings.gnuplotExeFilePath)
            Assert.Equal("Nový projekt (neuloženo)", p.Project().Text)
        End Using
    End Sub
End Class
