' Acts as the main MDI window: on load it fixes the number culture, reads and checks the options,
' and after a version change migrates or installs the projects and materials databases and relinks
' them. It then opens one shared connection to the materials database and opens the first project
' window. Menu handlers show the options, help, licence and other documents, and import, export or
' restore the projects database; each database handler disconnects the shared connection before
' touching the files and connects again afterwards. On closing, the options are saved and the user
' may open the web site or cancel the close.
Imports System
Imports System.IO
Imports Strecha.Mess.Messages
Imports Strecha.Win
Imports Strecha.Upgrade

Public Class frmMain
    ''' <summary>
    ''' TrimEnd strips any trailing run of the characters '\', 'b', 'i' and 'n', not the substring,
    ''' e.g. "C:\Apps\Strecha\bin" becomes "C:\Apps\Strecha".
    ''' </summary>
    Private appDir As String = Application.StartupPath.TrimEnd("\bin".ToCharArray)
    Private langDir As String
    ''' <summary>
    ''' One options form is shared by every project window; ShowVypocet hands it to each one.
    ''' </summary>
    Public Shared Options As New frmOptions
    ''' <summary>
    ''' Field initializers run in declaration order, so appDir is already set when this path is
    ''' built.
    ''' </summary>
    Public UpgradesLocalDir As String = appDir & "\Upgrades"
    Public helpfile As String

    ''' <summary>
    ''' LocalUserAppDataPath contains the product version as its last folder, so this file is per
    ''' version; the migration in Load looks for older copies by replacing that folder.
    ''' </summary>
    Dim dbProjektyPath As String = Application.LocalUserAppDataPath & "\Projekty.mdb"
    Dim newdbProjektyPath As String
    Dim dbMaterialyPath As String
    ' Shared: the calculation thread reads it too, and default form instances are per thread.
    Public Shared INIPath As String

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Declarations"

    Private UpgradeVersion As Version
    Private m_CheckForUpgradesThread As Threading.Thread

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Settings are saved before the question, so they persist even if the close is then cancelled;
    ''' any exception is reported and the form still closes.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            Options.Save()
            If My.Computer.Network.IsAvailable Then


                Dim otazka As String
                Dim webAdresa As String
                Dim answer As DialogResult

                ' Both branches build the same question; they differ only in which address is
                ' opened.
                If frmOptions.MySettings.CompanyName.ToUpper = "URSA" Then
                    otazka = msg(146) & " " & frmOptions.MySettings.CompanyName & " " & Application.ProductName & "." & vbCrLf & msg(147) & frmOptions.MySettings.CompanyName & "?"
                    webAdresa = msg(378)
                Else
                    otazka = msg(146) & " " & frmOptions.MySettings.CompanyName & " " & Application.ProductName & "." & vbCrLf & msg(147) & frmOptions.MySettings.CompanyName & "?"
                    webAdresa = "http://www.selneza.example"
                End If

                answer = mboxqs(otazka, MessageBoxDefaultButton.Button2)
                ' Yes opens the site and closes, No just closes, Cancel keeps the window open.
                If answer = DialogResult.Yes Then Process.Start("xdg-open", webAdresa)
                If answer = DialogResult.Cancel Then e.Cancel = True

            End If
        Catch ex As Exception
            gShowError(ex, "")
        End Try
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Add exception handler.
        Dim eh As New ThreadExceptionHandler
        ' Unhandled exceptions on the UI thread go to this handler instead of the default dialog.
        AddHandler Application.ThreadException, AddressOf eh.Application_ThreadException

        ' Mono's Czech culture has an empty NaN symbol, with which "" parses as NaN and counts as a
        ' number; the program's threads get the culture with the usual symbol.
        Dim kultura As Globalization.CultureInfo = CType(Globalization.CultureInfo.CurrentCulture.Clone(), Globalization.CultureInfo)
        kultura.NumberFormat.NaNSymbol = "NaN"
        ' The default culture applies to threads started later; the current thread is already
        ' running and needs its own assignment.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = kultura
        Threading.Thread.CurrentThread.CurrentCulture = kultura

        Options.Read()
        ' Invalid options make the user fix them in the dialog; valid ones are written back at
        ' once.
        If Options.ValidateMoznosti = False Then
            Options.ShowDialog()
        Else
            Options.Save()
        End If

        ' Runs once after each install or upgrade, when the stored version differs from the
        ' running one.
        If version <> frmOptions.MySettings.Version Then
            frmOptions.MySettings.PreviousVersion = frmOptions.MySettings.Version
            frmOptions.MySettings.Version = version
            frmOptions.MySettings.JustInstalled = True
            ' JustInstalled is set again after Read, so it is true whatever Read loads.
            Options.Read()
            frmOptions.MySettings.JustInstalled = True
            ' INIPath is set only in this branch.
            INIPath = Application.StartupPath.TrimEnd("\bin".ToCharArray) & "\lang\" & frmOptions.MySettings.Language & "\Translate.ini"
            With frmOptions.MySettings
                ' Appends the nickname, e-mail, version and date to the pending report text.
                .PendingErrorReport = .PendingErrorReport & .Nickname & vbCrLf & .Emajl & vbCrLf & "Just Installed  " & .Nickname & "\" & version.ToString & "\" & Today()
            End With

        End If
        dbMaterialyPath = Application.LocalUserAppDataPath & "\lang\" & frmOptions.MySettings.Language & "\Materialy.mdb"


        ' Translation is skipped for the Czech language, because the untranslated texts are Czech,
        ' as the message in this file shows.
        If Not frmOptions.MySettings.Language = "Cesky" Then
            TranslateMsg()
            Translate(Me)
        End If

        langDir = appDir & "\lang\" & frmOptions.MySettings.Language
        ' The company name picks the manual and the blank projects database shipped in the
        ' language folder.
        If frmOptions.MySettings.CompanyName.ToUpper = "URSA" Then
            helpfile = langDir & "\URSAStrechaManual.pdf"
            newdbProjektyPath = langDir & "\UrsaProjekty.mdb"
        Else
            helpfile = langDir & "\URSASelnezaStrechaManual.pdf"
            newdbProjektyPath = langDir & "\UrsaSelnezaProjekty.mdb"
        End If

        If frmOptions.MySettings.Ekodum Then
            Me.Text = Me.Text & "   Ekodum"
        End If

        Me.Text = " " & frmOptions.MySettings.CompanyName & "  " & Application.ProductName & "  " & version.ToString

        ' Migration of the projects database runs only after a version change; the flag is cleared
        ' at the end of Load.
        If frmOptions.MySettings.JustInstalled Then
            If File.Exists(dbProjektyPath) Then
                Try
                    ' A failing refresh only beeps; startup continues with the existing file.
                    dbProjektyRefresh(dbProjektyPath, newdbProjektyPath)
                Catch ex As Exception
                    Beep()
                End Try
            Else
                ' Replacing the version folder with a file name looks one level up, e.g.
                ' "...\Strecha\1.2.3" becomes "...\Strecha\Strecha.mdb"; the roaming path is tried
                ' next, then a folder spelled with the accented product name.
                If File.Exists(Application.LocalUserAppDataPath.Replace(New String(Application.ProductVersion.ToCharArray), "Strecha.mdb")) Then
                    File.Copy(Application.LocalUserAppDataPath.Replace(New String(Application.ProductVersion.ToCharArray), "Strecha.mdb"), dbProjektyPath)
                    dbProjektyRefresh(dbProjektyPath, newdbProjektyPath)
                Else
                    If File.Exists(Application.UserAppDataPath.Replace(New String(Application.ProductVersion.ToCharArray), "Strecha.mdb")) Then
                        File.Copy(Application.UserAppDataPath.Replace(New String(Application.ProductVersion.ToCharArray), "Strecha.mdb"), dbProjektyPath)
                        dbProjektyRefresh(dbProjektyPath, newdbProjektyPath)
                    Else
                        If File.Exists(Application.LocalUserAppDataPath.Replace(New String(Application.ProductVersion.ToCharArray), "\Projekty.mdb").Replace("Strecha", "Střecha")) Then
                            File.Copy(Application.LocalUserAppDataPath.Replace(New String(Application.ProductVersion.ToCharArray), "Projekty.mdb").Replace("Strecha", "Střecha"), dbProjektyPath)
                            dbProjektyRefresh(dbProjektyPath, newdbProjektyPath)
                        Else
                            ' With no earlier database found, the blank one shipped with the
                            ' program is copied in.
                            File.Copy(newdbProjektyPath, dbProjektyPath)
                        End If
                    End If
                End If
            End If

            ' The per-language materials database is copied from the install folder only if the
            ' user has none; CreateDirectory does nothing when the folder exists.
            If Not File.Exists(dbMaterialyPath) Then
                Directory.CreateDirectory(Application.LocalUserAppDataPath & "\lang\" & frmOptions.MySettings.Language)
                File.Copy(Application.StartupPath.TrimEnd("\bin".ToCharArray) & "\lang\" & frmOptions.MySettings.Language & "\Materialy.mdb", dbMaterialyPath)
            End If

            Dim dbE As DAO.DBEngine = New DAO.DBEngine
            ' fRefreshLinks returns False when relinking the materials database to the projects
            ' tables fails.
            If Not fRefreshLinks(dbMaterialyPath, dbProjektyPath) Then
                mboxEx("Litujeme, vyskytla se pravděpodobně neopravitelná chyba v  databázi. Zkuste obnovit databázi projektů dodávanou s programem v menu 'Databáze', které se objeví po uzavření aktuálního okna.")
            End If

        End If

        ' One connection to the materials file, which sees the project tables through its links.
        ClassShared.MDI = Me
        ' The ODBC driver is loaded from the program folder and the connection opens the materials
        ' file.
        ClassShared.ADO = New DBE.CUniAdo(DBE.CUniAdo.enProvider.ODBC, "Driver=" & Application.StartupPath & "/libjetodbc.so;Database=" & dbMaterialyPath)
        ClassShared.ADO.Connect()
        ShowVypocet()
        Timer1.Start()
        ' Clearing the flags here makes the migration above run only once per version change.
        frmOptions.MySettings.JustInstalled = False
        frmOptions.MySettings.LanguageChanged = False
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim fm As New frmAbout
        fm.ShowDialog()

    End Sub

    Private Sub mnuEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnd.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If My.Computer.Network.IsAvailable Then
        End If
        ' With that company name the two pictures swap on each tick: if selneza2 shows,
        ' PictureBox1 appears instead, otherwise selneza2 does; for other names both stay hidden.
        If frmOptions.MySettings.CompanyName.ToUpper = "URSA" Then
            PictureBox1.Visible = False
            If selneza2.Visible = True Then
                PictureBox1.Visible = True
                selneza2.Visible = False
            Else
                PictureBox1.Visible = False
                selneza2.Visible = True
            End If
        Else
            PictureBox1.Visible = False
            selneza2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' xdg-open opens the file with its associated application.
    ''' </summary>
    Private Sub mnuLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicence.Click, mnuLic.Click
        ' Backslashes become slashes and the path is quoted, so paths with spaces reach xdg-open
        ' whole.
        Process.Start("xdg-open", """" & (langDir & "/licence.rtf").Replace("\", "/") & """")
    End Sub

    Private Sub mnuMoznosti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click, mnuMoznosti.Click
        ' ShowDialog on a form that is already shown throws, so a visible options form is only
        ' brought to the front.
        If Not Options.Visible Then
            Options.ShowDialog()
        Else
            Options.BringToFront()
        End If
    End Sub

    Private Sub mnuCenik_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCenik.Click
        Dim fm As New frmCenik
        fm.Show()
    End Sub

    Private Sub mnuKontakty_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKontakty.Click
        Dim fm As New frmKontakty
        fm.Show()
    End Sub

    Private Sub mnuPozadavky_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPozadavky.Click
        Process.Start("xdg-open", """" & (langDir & "\PozadavkyU.pdf").Replace("\", "/") & """")
    End Sub
    ''' <summary>
    ''' Opens a new project window as an MDI child with the shared options; its Load starts an
    ''' empty project.
    ''' </summary>
    Public Sub ShowVypocet()
        Dim fm As New frmProject
        fm.fm1 = Options
        fm.MdiParent = Me
        fm.Show()
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ShowVypocet()
    End Sub

    ''' <summary>
    ''' The fallback document has the same path with only the extension changed to .doc;
    ''' helpfile itself is left as it is.
    ''' </summary>
    Private Sub mnuHelp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp1.Click
        Try

            If File.Exists(helpfile) Then
                Help.ShowHelp(Me, helpfile)
            Else
                Dim docFile As String = Path.ChangeExtension(helpfile, "doc")
                If File.Exists(docFile) Then
                    Help.ShowHelp(Me, docFile)
                Else
                    ' The message names the .doc path, since the .pdf was already found missing.
                    mbox(msg(151) & docFile & msg(152))
                End If
            End If
        Catch ex As Exception
            mbox(msg(153))
        End Try
    End Sub

    Private Sub mnuWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeb.Click
        If frmOptions.MySettings.CompanyName.ToUpper = "URSA" Then
            Process.Start("xdg-open", msg(378))
        Else
            Process.Start("xdg-open", "http://www.selneza.example")
        End If

    End Sub


    ''' <summary>
    ''' Clicking the picture hides it and stops the timer, which ends the alternation.
    ''' </summary>
    Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        PictureBox1.Visible = False
        Timer1.Stop()
    End Sub

    Private Sub mnuMdbImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMdbImport.Click
        Dim filespec As String
        ' Disconnecting first means the shared connection is not using the projects file while it
        ' is moved and replaced.
        ADO.DisConnect()
        Dim fdlg As New OpenFileDialog
        Dim fdlg1 As New SaveFileDialog
        fdlg.CheckFileExists = True
        fdlg.CheckPathExists = True
        fdlg.Filter = msg(154)
        fdlg1.Filter = msg(154)

        Try

            fdlg.InitialDirectory = frmOptions.MySettings.WorkingDir
            fdlg1.InitialDirectory = frmOptions.MySettings.WorkingDir
            fdlg.Title = msg(156)
            fdlg.FileName = msg(157)


            fdlg1.Title = msg(158)
            fdlg1.FileName = "ProjektyZaloha.mdb"

            If fdlg.ShowDialog = DialogResult.OK Then
                filespec = fdlg.FileName

                ' If the user picks a backup name, the current database is moved there;
                ' File.Delete first, because File.Move fails when the target exists.
                If fdlg1.ShowDialog = DialogResult.OK Then

                    File.Delete(fdlg1.FileName)
                    File.Move(dbProjektyPath, fdlg1.FileName)

                End If
                ' Deleting a missing file does not throw, so this also runs after the move above.
                File.Delete(dbProjektyPath)

                If File.Exists(filespec) Then
                    File.Copy(filespec, dbProjektyPath)
                Else
                    mboxEx(msg(159))
                End If
            End If
            fdlg.Dispose()
            fdlg1.Dispose()
            ' The refresh and relink run even when the open dialog was cancelled, on whatever file
            ' is now at dbProjektyPath.
            dbProjektyRefresh(dbProjektyPath, newdbProjektyPath)
            fRefreshLinks(dbMaterialyPath, dbProjektyPath)

        Catch ex As Exception
            gShowError(ex, "mnuMdbImport")
        End Try
        ' Connects again, so the project windows read and save the new database.
        ADO.Connect()


    End Sub

    Private Sub mnuMdbExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMdbExport.Click
        ADO.DisConnect()
        Dim fdlg As New SaveFileDialog
        fdlg.Filter = msg(154)


        Try

            fdlg.InitialDirectory = frmOptions.MySettings.WorkingDir
            fdlg.Title = msg(160)
            fdlg.FileName = "Projekty.mdb"

            If fdlg.ShowDialog = DialogResult.OK Then

                ' File.Copy without overwrite fails on an existing target, so any file there is
                ' deleted first.
                File.Delete(fdlg.FileName)
                File.Copy(dbProjektyPath, fdlg.FileName)

            End If
            fdlg.Dispose()

        Catch ex As Exception
            gShowError(ex, "mnuMdbExport")
        End Try
        ADO.Connect()
    End Sub

    Private Sub mnuMdbObnovit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMdbObnovit.Click


        ADO.DisConnect()
        ' After confirmation, the current database may be backed up, then it is replaced by the
        ' blank copy shipped in the language folder.
        If mboxq(msg(161) & vbCrLf & msg(162)) = DialogResult.Yes Then
            Dim fdlg As New SaveFileDialog
            fdlg.Filter = msg(154)
            Try
                fdlg.InitialDirectory = frmOptions.MySettings.WorkingDir
                fdlg.RestoreDirectory = True
                fdlg.Title = msg(158)
                fdlg.FileName = "ProjektyZaloha.mdb"

                ' The backup dialog appears only if there is a projects file to back up.
                If File.Exists(dbProjektyPath) Then
                    If fdlg.ShowDialog = DialogResult.OK Then
                        File.Delete(fdlg.FileName)
                        File.Move(dbProjektyPath, fdlg.FileName)
                    End If
                End If

                If File.Exists(newdbProjektyPath) Then
                    File.Delete(dbProjektyPath)
                    File.Copy(newdbProjektyPath, dbProjektyPath)
                Else
                    mboxEx(msg(159))
                End If
                ' Relinking runs even when no blank copy was found.
                fRefreshLinks(dbMaterialyPath, dbProjektyPath)
                fdlg.Dispose()
            Catch ex As Exception
                gShowError(ex, "mnuMdbObnovit")
            End Try
        End If
        ' Connects again whether or not the user confirmed.
        ADO.Connect()
    End Sub

    Private Sub mnuMdbOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMdbOpen.Click


        ' Opens the projects database file itself with its associated application.
        Process.Start("xdg-open", """" & dbProjektyPath.Replace("\", "/") & """")

    End Sub

    Private Sub notifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles notifyIcon1.MouseDoubleClick

        ' Double-clicking the tray icon restores a minimized window before activating it.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If
        Me.Activate()
    End Sub

#End Region

    Private Sub mnuEkodum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEkodum.Click
        ' Only sets the setting; nothing in this file reads it outside Load.
        frmOptions.MySettings.Ekodum = True
    End Sub


End Class
