Imports System.Reflection
Imports System.Text
Imports Strecha.Mess

''' <summary>
''' The options and settings, the database menu, help and the documents, the
''' error report and closing, through the main window's menus and the dialogs the user answers.
''' </summary>
Public Class MainTests

    ''' <summary>The file dialog shown by this form (Mono shows a file dialog as a form that keeps the dialog as its owner), or Nothing.</summary>
    Private Shared Function FileDialogOf(ByVal f As Form) As FileDialog
        ' Looks up the non-public nested form type by reflection. Any form that is not of that
        ' type gives Nothing, so the function can also serve as a test for "is a file dialog".
        Dim formType = GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic)
        If Not formType.IsInstanceOfType(f) Then Return Nothing
        ' Reads the private owner field to reach the FileDialog behind the form.
        Return TryCast(formType.GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), FileDialog)
    End Function

    ''' <summary>A control of the file dialog: fileNameComboBox, openSaveButton, cancelButton or mwfFileView.</summary>
    Private Shared Function Part(Of T)(ByVal d As FileDialog, ByVal name As String) As T
        ' Reads a private field of FileDialog by its name and casts it to the control type asked
        ' for.
        Return CType(GetType(FileDialog).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d), T)
    End Function

    ''' <summary>Answers the next file dialogs in turn: a file name is typed and confirmed, Nothing cancels.</summary>
    Private Shared Sub AnswerFiles(ByVal ParamArray files() As String)
        ' Remembers the dialog just answered. While that dialog is still open, the next registered
        ' handler must not match it again.
        Dim answered As FileDialog = Nothing
        Dim nextFile As Integer = 0
        Dim answer As Action = Nothing
        answer = Sub()
                     Program.WhenShown(Function(f) FileDialogOf(f) IsNot Nothing AndAlso FileDialogOf(f) IsNot answered,
                               Sub(f)
                                   answered = FileDialogOf(f)
                                   Dim file As String = files(nextFile)
                                   nextFile += 1
                                   ' The handler for the next dialog is registered before this one
                                   ' is confirmed. A dialog that opens right after, such as the
                                   ' backup question after an import, is then already covered. For
                                   ' example, AnswerFiles(imported, Nothing) types the path into
                                   ' the first dialog and cancels the second.
                                   If nextFile < files.Length Then answer()
                                   ' A Nothing entry cancels that dialog instead of typing a name.
                                   If file Is Nothing Then
                                       Part(Of Button)(answered, "cancelButton").PerformClick()
                                   Else
                                       Part(Of ComboBox)(answered, "fileNameComboBox").Text = file
                                       Part(Of Button)(answered, "openSaveButton").PerformClick()
                                   End If
                               End Sub)
                 End Sub
        answer()
    End Sub

    ''' <summary>A folder of its own in the test's home folder.</summary>
    Private Shared Function NewFolder(ByVal name As String) As String
        ' Eight hex characters of a new Guid are appended to the name, so repeated runs get
        ' separate folders under the home folder.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), name & "-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A connection to a project file outside the program, through the same driver.</summary>
    Private Shared Function Open(ByVal file As String) As DBE.CUniAdo
        ' Opens the file through the same ODBC driver library, taken from the program's startup
        ' folder, so the test reads what the program wrote.
        Dim db As New DBE.CUniAdo(DBE.CUniAdo.enProvider.ODBC, "Driver=" & Application.StartupPath & "/libjetodbc.so;Database=" & file)
        db.Connect()
        Return db
    End Function

    ''' <summary>
    ''' Puts a stand-in xdg-open first on PATH (and makes it the help viewer) that writes the
    ''' argument it gets as a line of the returned file; restore undoes it.
    ''' </summary>
    Private Shared Function FakeXdgOpen(ByRef restore As Action) As String
        Dim folder As String = NewFolder("xdg")
        Dim log As String = Path.Combine(folder, "opened.txt")
        ' The script appends its first argument as one line of the log and does nothing else.
        File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & log & "'" & vbLf)
        ' The script has to be executable to be found through PATH, and the wait makes sure chmod
        ' has finished before anything is opened.
        Process.Start("chmod", "+x """ & folder & "/xdg-open""").WaitForExit()
        Dim path0 As String = Environment.GetEnvironmentVariable("PATH")
        Dim viewer0 As String = Environment.GetEnvironmentVariable("MONO_HELP_VIEWER")
        ' The folder is put in front of the old PATH, so this xdg-open is found before any other.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path0)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "xdg-open")
        ' The restore action captures the old PATH and help viewer values and puts them back.
        restore = Sub()
                      Environment.SetEnvironmentVariable("PATH", path0)
                      Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer0)
                  End Sub
        Return log
    End Function

    ''' <summary>The lines of the xdg-open log once it has count of them (the opener runs on its own), or after 10 s what it has.</summary>
    Private Shared Function Opened(ByVal log As String, ByVal count As Integer) As String()
        Dim until = Date.Now.AddSeconds(10)
        ' Checks at least once, then every 50 ms until count lines are present or 10 s have
        ' passed, pumping window messages meanwhile.
        Do
            If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= count Then Exit Do
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop While Date.Now < until
        ' Returns an empty array when nothing ever opened the log.
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    <Fact>
    Public Sub AnotherLanguageTranslatesAWindowFromItsIniFile()
        Using p As New Program
            Dim main = p.Main()
            Dim ini As String = Path.Combine(NewFolder("lang"), "Translate.ini")
            ' The section is named after the window. The key named like the window sets its
            ' caption, and the other keys name its controls. A "\\" in a value becomes a line
            ' break, as the assertion on lblKontakty shows.
            File.WriteAllText(ini, "; test" & vbCrLf & "[frmKontakty]" & vbCrLf & "frmKontakty=Kontakty (přeloženo)" & vbCrLf &
                              "lblKontakty=""První řádek\\Druhý řádek""" & vbCrLf & "btnOK=Zavřít" & vbCrLf, Encoding.GetEncoding(1250))
            ' The ini path and the language are set before the window opens, so its texts are
            ' taken from this file.
            main.INIPath = ini
            frmOptions.MySettings.Language = "Jiny"
            main.mnuKontakty.PerformClick()
            ' Exactly one contacts window must be open.
            Dim kontakty = Application.OpenForms.OfType(Of frmKontakty)().Single()
            Assert.Equal("Kontakty (přeloženo)", kontakty.Text)
            Assert.Equal("První řádek" & vbCrLf & "Druhý řádek", kontakty.lblKontakty.Text)
            Assert.Equal("Zavřít", kontakty.btnOK.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsFromTheMenuSaveTheWorkingFolderGnuplotAndLanguage()
        Using p As New Program
            Dim main = p.Main()
            Dim folder As String = NewFolder("Projekty")
            ' The options form is a shared instance, so after the dialog closes its state can
            ' still be checked.
            Dim o = frmMain.Options
            ' The user types the folder, then finds gnuplot with the browse button in /usr/bin.
            Program.WhenShown(Function(f) f Is o,
                      Sub(f)
                          o.txtWorkingDir.Text = folder
                          ' Emptying the gnuplot box means the asserted /usr/bin/gnuplot can only
                          ' come from the browse.
                          o.txtGnuPlotExeFile.Text = ""
                          o.cboLanguage.Text = "Cesky"
                          Dim browsed As Boolean
                          ' The file dialog is first sent to /usr/bin by typing the folder and
                          ' confirming it. A second handler then picks gnuplot once the folder's
                          ' listing contains it.
                          Program.WhenShown(Function(d) FileDialogOf(d) IsNot Nothing,
                                    Sub(d)
                                        Dim browse = FileDialogOf(d)
                                        Dim listed = Function() Part(Of ListView)(browse, "mwfFileView").Items.Cast(Of ListViewItem).Any(Function(i) i.Text = "gnuplot")
                                        Dim until = Date.Now.AddSeconds(10)
                                        ' This condition ignores the form it gets and waits for
                                        ' the listing to show gnuplot or for 10 s to pass. On
                                        ' timeout the dialog is cancelled and the path assertion
                                        ' fails.
                                        Program.WhenShown(Function(x) listed() OrElse Date.Now > until,
                                                  Sub(x)
                                                      browsed = True
                                                      If Not listed() Then Part(Of Button)(browse, "cancelButton").PerformClick() : Return
                                                      Part(Of ComboBox)(browse, "fileNameComboBox").Text = "gnuplot"
                                                      Part(Of Button)(browse, "openSaveButton").PerformClick()
                                                  End Sub)
                                        Part(Of ComboBox)(browse, "fileNameComboBox").Text = "/usr/bin"
                                        Part(Of Button)(browse, "openSaveButton").PerformClick()
                                    End Sub)
                          ' OK is pressed only after the browse has run and no file dialog is
                          ' still visible.
                          Program.WhenShown(Function(x) x Is o AndAlso browsed AndAlso Application.OpenForms.Cast(Of Form).All(Function(d) FileDialogOf(d) Is Nothing OrElse Not d.Visible),
                                    Sub(x)
                                        o.btnOK.PerformClick()
                                        ' If OK left the form open, Storno closes it so the menu
                                        ' click can return.
                                        If o.Visible Then o.btnStorno.PerformClick()
                                    End Sub)
                          o.TabControl1.SelectedIndex = 1
                          ' The browse click is queued with BeginInvoke, so it runs after this
                          ' handler returns and the options form has finished showing.
                          o.BeginInvoke(New MethodInvoker(AddressOf o.btnGnuplotExeFileProchazet.PerformClick))
                      End Sub)
            main.mnuOptions.PerformClick()
            Assert.False(o.Visible)
            Assert.Equal(folder, frmOptions.MySettings.WorkingDir)
            Assert.Equal("/usr/bin/gnuplot", frmOptions.MySettings.gnuplotExeFilePath)
            Assert.Equal("Cesky", frmOptions.MySettings.Language)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsRefuseAMissingFolderAndRereadResetOrCancel()
        Using p As New Program
            Dim main = p.Main()
            Dim stored As String = frmOptions.MySettings.WorkingDir
            ' Seven differs from the value 10 that Reset gives, so the reset is visible both in
            ' the box and in the settings.
            frmOptions.MySettings.pocetIzocar = 7
            Dim o = frmMain.Options
            Dim openAfterOK As Boolean, reread As String = "", reset As String = ""
            Program.WhenShown(Function(f) f Is o,
                      Sub(f)
                          ' A folder that does not exist makes OK show messages 171 and 172 with
                          ' the path, and the form stays open.
                          o.txtWorkingDir.Text = "/nenalezeno/Projekty"
                          o.btnOK.PerformClick()
                          openAfterOK = o.Visible
                          ' Reread puts the stored working folder back into the box.
                          o.btnObnovit.PerformClick()
                          reread = o.txtWorkingDir.Text
                          o.btnReset.PerformClick()
                          reset = o.txtNoIzocar.Text
                          o.btnStorno.PerformClick()
                      End Sub)
            main.mnuOptions.PerformClick()
            Assert.True(openAfterOK)
            ' The refusal message is the path framed by messages 171 and 172, with blank lines
            ' between the parts.
            Assert.Contains(msg(171) & vbNewLine & vbNewLine & "/nenalezeno/Projekty" & vbNewLine & vbNewLine & msg(172), Program.Messages)
            Assert.Equal(stored, frmOptions.MySettings.WorkingDir)
            Assert.Equal(stored, reread)
            Assert.Equal("10", reset)
            ' The reset value of 10 is in the settings even though the form was closed with
            ' Storno.
            Assert.Equal(10, frmOptions.MySettings.pocetIzocar)
            Assert.False(o.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ImportThenExportRoundTripsAProject()
        Using p As New Program
            Dim main = p.Main()
            Dim folder As String = NewFolder("predani")
            Dim imported As String = Path.Combine(folder, "Kolega.mdb")
            ' The import file is a copy of the shipped project database with one extra project, so
            ' its content is known.
            File.Copy(Path.Combine(Application.StartupPath, "../lang/Cesky/UrsaProjekty.mdb"), imported)
            Dim db = Open(imported)
            db.ExecuteNonQuery("INSERT INTO Projekt (Nazev_projektu) VALUES ('Předaný')")
            db.DisConnect()
            ' The file to import, then no backup of the current database.
            AnswerFiles(imported, Nothing)
            main.mnuMdbImport.PerformClick()
            ' After the import the current database holds the imported project.
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Projekt WHERE Nazev_projektu = ?", "Předaný"))
            Assert.True(ClassShared.ADO.ExecuteNonQuery("INSERT INTO Projekt (Nazev_projektu) VALUES ('Nový')"))
            Dim exported As String = Path.Combine(folder, "Export.mdb")
            AnswerFiles(exported)
            main.mnuMdbExport.PerformClick()
            ' The current database holds exactly two projects, the imported one and the one added
            ' after it.
            Assert.Equal("2", Sql("SELECT COUNT(*) FROM Projekt"))
            db = Open(exported)
            ' The exported file holds the same two projects, compared in name order.
            Assert.Equal("Nový, Předaný", db.ExecuteScalar("SELECT group_concat(Nazev_projektu, ', ') FROM (SELECT Nazev_projektu FROM Projekt ORDER BY Nazev_projektu)"))
            db.DisConnect()
        End Using
    End Sub

    <Fact>
    Public Sub RestoreBringsBackTheShippedDatabaseAfterABackup()
        Using p As New Program
            Dim main = p.Main()
            ' The row added here must end up in the backup and be gone from the restored database.
            ClassShared.ADO.ExecuteNonQuery("INSERT INTO Projekt (Nazev_projektu) VALUES ('Zálohovaný')")
            Dim backup As String = Path.Combine(NewFolder("zaloha"), "ProjektyZaloha.mdb")
            AnswerFiles(backup)
            main.mnuMdbObnovit.PerformClick()
            ' The restore shows messages 161 and 162, joined by a line break.
            Assert.Contains(msg(161) & vbCrLf & msg(162), Program.Messages)
            ' The restored database has no projects left.
            Assert.Equal("0", Sql("SELECT COUNT(*) FROM Projekt"))
            Dim db = Open(backup)
            Assert.Equal("1", db.ExecuteScalar("SELECT COUNT(*) FROM Projekt WHERE Nazev_projektu = 'Zálohovaný'"))
            db.DisConnect()
        End Using
    End Sub

    <Fact>
    Public Sub HelpTheDocumentsTheWebAndTheDatabaseGoToXdgOpen()
        Dim restore As Action = Nothing
        Dim log As String = FakeXdgOpen(restore)
        Try
            Using p As New Program
                Dim main = p.Main()
                main.mnuHelp1.PerformClick()
                main.mnuLic.PerformClick()
                main.mnuPozadavky.PerformClick()
                main.mnuWeb.PerformClick()
                main.mnuMdbOpen.PerformClick()
                ' Each opener runs on its own, so the lines come in any order.
                Dim lang As String = Path.GetFullPath(Path.Combine(Application.StartupPath, "../lang/Cesky"))
                ' Three documents from the Czech language folder, the web address of message 378
                ' and the user's Projekty.mdb are expected, which is one line for each of the five
                ' menu items.
                Dim expected = {"URSAStrechaManual.pdf", "licence.rtf", "PozadavkyU.pdf"}.Select(Function(n) Path.Combine(lang, n)).
                    Concat({msg(378), Path.Combine(Application.LocalUserAppDataPath, "Projekty.mdb")})
                ' Absolute paths are normalised with GetFullPath so that paths containing "../"
                ' compare equal to the expected ones.
                Dim lines = Opened(log, 5).Select(Function(l) If(l.StartsWith("/"), Path.GetFullPath(l), l))
                Assert.Equal(expected.OrderBy(Function(l) l), lines.OrderBy(Function(l) l))
                ' Each absolute path that was opened must point to an existing file.
                Assert.All(lines.Where(Function(l) l.StartsWith("/")), Sub(l) Assert.True(File.Exists(l), l))
            End Using
        Finally
            ' PATH and the help viewer are put back even when an assertion failed.
            restore()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndOpensTheManual()
        Dim restore As Action = Nothing
        Dim log As String = FakeXdgOpen(restore)
        Try
            Using p As New Program
                Dim main = p.Main()
                Dim version As String = ""
                Program.WhenShown(Function(f) TypeOf f Is frmAbout,
                          Sub(f)
                              Dim about = CType(f, frmAbout)
                              version = about.txtVersion.Text
                              ' Button1 opens the manual, which is the single line expected in the
                              ' log, and OK then closes the about window.
                              about.Button1.PerformClick()
                              about.btnOK.PerformClick()
                          End Sub)
                main.mnuAbout.PerformClick()
                Assert.Equal(SVC.version.ToString(), version)
                Assert.Equal("URSAStrechaManual.pdf", Path.GetFileName(Opened(log, 1).Single()))
            End Using
        Finally
            restore()
        End Try
    End Sub

    <Fact>
    Public Sub AnErrorReportIsShownAndAppendedToTheWorkingFolder()
        Using p As New Program
            p.Main()
            ' Two errors are reported in turn, so the report shows whether the second is appended
            ' after the first.
            SVC.gShowError(New Exception("První chyba"), "Zkouska1")
            SVC.gShowError(New Exception("Druhá chyba"), "Zkouska2")
            Assert.Contains(Program.Messages, Function(m) m.Contains("Popis chyby: První chyba") AndAlso m.Contains("Procedura: Zkouska1"))
            Dim report As String = File.ReadAllText(frmOptions.MySettings.WorkingDir & "\ErrorReport.eml")
            ' The report starts with the template file from the startup folder, followed by the
            ' reported errors.
            Assert.StartsWith(File.ReadAllText(Path.Combine(Application.StartupPath, "ErrorReport.eml")), report)
            Assert.True(report.IndexOf("Popis chyby: První chyba") < report.IndexOf("Popis chyby: Druhá chyba"))
            Assert.Contains("Procedura: Zkouska2", report)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksAboutResultsTheUnsavedProjectAndTheWeb()
        Dim restore As Action = Nothing
        Dim log As String = FakeXdgOpen(restore)
        Try
            Using p As New Program
                Dim main = p.Main()
                Dim f = p.Project()
                ' Earlier messages are cleared so that the assertion below sees only the two close
                ' questions.
                Program.Messages.Clear()
                ' Results not printed: No keeps the window.
                f.m_bIsCalculatingFinished = True
                Program.Answers.Enqueue(DialogResult.No)
                f.mnuClose.PerformClick()
                Assert.False(f.IsDisposed)
                ' Unsaved project: No keeps the window.
                f.m_bIsCalculatingFinished = False
                Program.Answers.Enqueue(DialogResult.No)
                f.mnuClose.PerformClick()
                Assert.False(f.IsDisposed)
                Assert.Equal({"Výsledky výpočtu nebyly uloženy a budou ztraceny. Opravdu chcete zavřít toto okno?", msg(0)}, Program.Messages)
                ' The program: Yes closes the project; the web question, asked when there is a
                ' network, keeps the program on Cancel and opens the web on Yes.
                Program.Answers.Enqueue(DialogResult.Yes)
                ' The queued answers are taken in order: Yes closes the project window, then
                ' Cancel answers the web question.
                Program.Answers.Enqueue(DialogResult.Cancel)
                main.mnuEnd.PerformClick()
                Assert.True(f.IsDisposed)
                ' The web question is asked only when a network is available. Without one, the
                ' first end already closes the main window.
                If My.Computer.Network.IsAvailable Then
                    Assert.False(main.IsDisposed)
                    Program.Answers.Enqueue(DialogResult.Yes)
                    main.mnuEnd.PerformClick()
                    ' Answering Yes opens the web address of message 378 through xdg-open and
                    ' closes the program.
                    Assert.Equal(msg(378), Opened(log, 1).Single())
                End If
                Assert.True(main.IsDisposed)
            End Using
        Finally
            restore()
        End Try
    End Sub
End Class
