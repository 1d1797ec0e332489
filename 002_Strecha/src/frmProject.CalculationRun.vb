' Starts and stops the project calculation on a background thread and brings its results back into
' the form. Vypocti works as a toggle. When idle, it saves the project, prepares the output folder
' and a gnuplot script, locks the form through ThreadAdjustForm and starts WorkerThreadFunction1.
' During a run, it aborts that thread instead. The worker runs Hlavni1.HlavníProgram, then hands
' WorkerThreadFunction1Konec to the form's thread, which unlocks the form, saves the log and marks
' the run finished. Meanwhile TimerProgressBar copies progress and log text from Hlavni1 and
' Hlavni2, and calls Print once the run has ended without input errors.
Option Explicit On

Imports System.Threading
Imports System.Windows.Forms

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PK_Klima starts empty, and the check afterwards relies on LoadProjectData replacing it with
    ''' the chosen project's key; while it stays empty nothing is loaded. Each of the nineteen
    ''' fields is fetched by its own scalar query on Projekt_Ekonomika for that key, and TOP 1
    ''' without ORDER BY takes whichever matching row the database returns first.
    ''' </summary>
    Private Sub btnKlimaLoad_Click(sender As System.Object, e As System.EventArgs) Handles btnKlimaLoad.Click
        Dim PK_Klima As Object

        PK_Klima = ""
        Me.UcKlima1.LoadProjectData(True, PK_Klima)

        If PK_Klima <> "" Then
            ' CLng turns the key into a number before it is put into the queries; a value that
            ' isn't numeric throws here, before any text box is changed.
            PK_Klima = CLng(PK_Klima)
            txtEko_mnm.Text = ADO.ExecuteScalar("SELECT TOP 1 nadmVyska FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_T_Amp_Anual.Text = ADO.ExecuteScalar("SELECT TOP 1 T_Amp_Anual FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_Exterier.Text = ADO.ExecuteScalar("SELECT TOP 1 Exterier FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_T_Prum_Anual.Text = ADO.ExecuteScalar("SELECT TOP 1 T_Prum_Anual FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_Lokalita.Text = ADO.ExecuteScalar("SELECT TOP 1 Lokalita FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_Oblast.Text = ADO.ExecuteScalar("SELECT TOP 1 Oblast FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_RhInt.Text = ADO.ExecuteScalar("SELECT TOP 1 RhInt FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_RhTrida.Text = ADO.ExecuteScalar("SELECT TOP 1 RhTrida FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_Tem.Text = ADO.ExecuteScalar("SELECT TOP 1 Tem FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_Ti_n.Text = ADO.ExecuteScalar("SELECT TOP 1 Ti_n FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_Vytapeni.Text = ADO.ExecuteScalar("SELECT TOP 1 Vytapeni FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEkot_DelkaOtop.Text = ADO.ExecuteScalar("SELECT TOP 1 Delka_Otop_Obdobi FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEkot_Ext.Text = ADO.ExecuteScalar("SELECT TOP 1 t_ext FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEkot_Int.Text = ADO.ExecuteScalar("SELECT TOP 1 t_intVzduch FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_TypZemina.Text = ADO.ExecuteScalar("SELECT TOP 1 TypZemina FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_LambdaZemina.Text = ADO.ExecuteScalar("SELECT TOP 1 LambdaZemina FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_cRoZemina.Text = ADO.ExecuteScalar("SELECT TOP 1 cRoZemina FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_ObvodKce.Text = ADO.ExecuteScalar("SELECT TOP 1 ObvodKce FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
            txtEko_CelkW.Text = ADO.ExecuteScalar("SELECT TOP 1 CelkW FROM Projekt_Ekonomika WHERE fk_Projekt = " & PK_Klima)
        End If

    End Sub

    ''' <summary>
    ''' Passes preCalc False on to the engine, and in Vypocti it gives the worker thread Highest
    ''' priority.
    ''' </summary>
    Private Sub mnuVypocti_Click(sender As System.Object, e As System.EventArgs) Handles mnuVypocti.Click

        preCalc = False
        Vypocti()
    End Sub

    ''' <summary>
    ''' Keyed on m_bIsCalculating: with no active run it checks and prepares a run and starts the
    ''' worker, otherwise it aborts the worker. Any exception not caught on the way is shown through
    ''' gShowError.
    ''' </summary>
    Public Sub Vypocti()
        Dim ProjectName As String
        Dim ProjectNameHolic As String
        Dim fDeleteTheProjectDir As Boolean
        Dim dataFiles() As String
        Dim i As Integer
        Try
            ' A finished run whose results were not printed yet asks for confirmation; only Yes
            ' goes on, No and Cancel leave.
            If m_bIsCalculatingFinished And m_bPrintingFinished = False Then
                Select Case mboxq("Tento projekt už byl vypočten. Opravdu chcete zahájit nový výpočet?")
                    Case DialogResult.Yes
                    Case DialogResult.No
                        Exit Sub
                    Case DialogResult.Cancel
                        Exit Sub
                End Select
            End If

            If SaveData(False) = False Then mbox(Mess.Messages.msg(386)) : Exit Sub

            ' An empty key or "-1" means the project has never been saved, so there is nothing to
            ' calculate.
            If PK_Project = "" Or PK_Project = "-1" Then
                mbox("Není otevřen žádný projekt anebo právě vytvořený projekt dosud nebyl uložen. Uložit jej můžete pomocí kombinace kláves CTRL+S.")
                Exit Sub
            End If

            If m_bIsCalculating = False Then


                ' Saved once more just before the run, then ADO is reconnected so the run begins
                ' on a new connection.
                If SaveData(False) = False Then Exit Sub

                ADO.DisConnect()
                ADO.Connect()

                ' Both menu items get the stop caption from the INI key mnuVypoctiStop. Because
                ' m_bIsCalculating becomes True below, the next click on mnuVypocti enters the
                ' stop branch.
                mnuVypocti.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "mnuVypoctiStop", "Zastav výpočet")
                mnupreCalc.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "mnuVypoctiStop", "Zastav výpočet")
                Me.Cursor = Cursors.WaitCursor
                ' Both engine objects are reset because the timer and ThreadAdjustForm show the
                ' log texts of Hlavni1 and Hlavni2 together.
                Hlavni1.ClearHlavniVariables()
                Hlavni2.ClearHlavniVariables()

                ClearGraphs()

                txtStav.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "txtstavCalculating", "Probíhá výpočet ...")
                panel1.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "txtstavCalculating", "Probíhá výpočet ...")
                txtStav.BackColor = Color.Red
                txtStav.ForeColor = Color.Black
                ClearGraphs()
                ProjectName = txtProjektName.Text
                ' MyMath.Holic is given two character lists that pair accented letters and spaces
                ' with plain letters and underscores. The result names the gnuplot script and
                ' appears in its label, while the folder keeps the unchanged project name.
                ProjectNameHolic = MyMath.Holic(ProjectName, "áäčďéěíĺžňóô öŕšťúů üýřžÁÄČĎÉĚÍĹźŇÓÔ ÖŔŠŤÚŮ ÜÝŘŽ", "aacdeeilznoo_orstuu_uyrzAACDEEILLNOO_ORSTUU_UYRZ", False)

                ' ukladat 1 or 3 leaves fDeleteTheProjectDir False, so no folder is created and no
                ' gnuplot script is written; any other value does both. Files already in the
                ' folder are deleted in either case.
                If frmOptions.MySettings.ukladat = 1 Or frmOptions.MySettings.ukladat = 3 Then
                    fDeleteTheProjectDir = False
                Else
                    fDeleteTheProjectDir = True 'pokud nechceme ukladat a vykreslovat (ukladat. - 1,3), 
                    'možná chceme pracovať v adresáři, který se ma při každém dalším výpočtu vymazat
                End If

                'defaultní cesta pro výpočet
                If Not System.IO.Directory.Exists(frmOptions.MySettings.WorkingDir) Then
                    ' A missing working folder opens the options dialog on its storage tab and
                    ' refuses the run through chybaVZadavaniHodnot.
                    mboxEx(Mess.Messages.msg(245))
                    fm.TabControl1.SelectedTab = fm.tabUkladani
                    fm.ShowDialog()

                    Hlavni1.chybaVZadavaniHodnot = True
                    Exit Sub
                End If
                ' The gnuplot program is required only when this run writes the script, that is
                ' when fDeleteTheProjectDir is True.
                If fDeleteTheProjectDir AndAlso Not System.IO.File.Exists(frmOptions.MySettings.gnuplotExeFilePath) Then
                    mboxEx(Mess.Messages.msg(246))
                    fm.TabControl1.SelectedTab = fm.TabGrafy
                    fm.ShowDialog()

                    Hlavni1.chybaVZadavaniHodnot = True
                    Exit Sub
                End If

                ' The working folder plus the raw project name; ThreadAdjustForm later writes
                ' PrubehVypoctu.rtf here and loads the graphs from it.
                dataDir = frmOptions.MySettings.WorkingDir & "\" & ProjectName

                Try

                    If System.IO.Directory.Exists(dataDir) Then

                        ClearGraphs()
                        dataFiles = System.IO.Directory.GetFiles(dataDir)
                        ' A folder that already holds files asks before overwriting them, unless
                        ' the quiet setting tise is on, in which case the GoTo skips the question;
                        ' No refuses the run.
                        If dataFiles.Length > 0 Or System.IO.File.Exists(dataDir & "\" & ProjectName & ".rtf") Or System.IO.File.Exists(dataDir & "\" & ProjectName & ".txt") Then
                            If frmOptions.MySettings.tise = True Then GoTo MazeniPouzeTechSoubT
                            If mboxq(Mess.Messages.msg(247) & vbNewLine & vbNewLine & Mess.Messages.msg(248)) = DialogResult.No Then
                                Hlavni1.chybaVZadavaniHodnot = True
                                Exit Sub
                            End If
MazeniPouzeTechSoubT:
                        End If
                        ' Every top-level file is deleted, while subfolders stay because GetFiles
                        ' lists files only. The first file that can't be deleted stops the run,
                        ' with its path in the message.
                        For i = 0 To dataFiles.Length - 1
                            Try
                                System.IO.File.Delete(dataFiles(i))
                            Catch ex As Exception
                                mboxEx(Mess.Messages.msg(249) & vbNewLine & Mess.Messages.msg(250) & dataFiles(i) & "." & Mess.Messages.msg(251))
                                Hlavni1.chybaVZadavaniHodnot = True
                                Exit Sub
                            End Try
                        Next
                        Try
                            ' File.Delete does nothing for a missing file, so these lines throw
                            ' only for a file that can't be removed; that error is shown and the
                            ' run still goes on.
                            System.IO.File.Delete(dataDir & "\" & ProjectName & ".rtf")
                            System.IO.File.Delete(dataDir & "\" & ProjectName & ".txt")
                        Catch ex As Exception
                            gShowError(ex, "DataDirIni")
                        End Try
                    Else
                        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(dataDir)
                        ' Without fDeleteTheProjectDir no folder is created here.
                        If fDeleteTheProjectDir Then di.Create()
                    End If

                Catch ex As Exception

                    gShowError(ex, "")
                End Try

                If fDeleteTheProjectDir Then

                    Try
                        ' The default script from the program folder replaces any script left by
                        ' an earlier run, and the lines below are appended to it.
                        System.IO.File.Copy(Application.StartupPath & "\default-gnuplot.txt", dataDir & "\" & ProjectNameHolic & ".txt", True)
                    Catch ex As Exception
                        gShowError(ex, "")
                    End Try
                    Try
                        ' Appends in iso-8859-2, matching the line it writes saying Czech text in
                        ' the script must use that encoding.
                        Dim objStreamWriter As New System.IO.StreamWriter(dataDir & "\" & ProjectNameHolic & ".txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))
                        objStreamWriter.WriteLine()
                        objStreamWriter.WriteLine()
                        objStreamWriter.WriteLine("#Skript automaticky generovany programem URSA-Strecha, plati pouze pro dany projekt:")

                        objStreamWriter.WriteLine("#Můžete jej libovolně upravovat a docílit tak jiného vzhledu grafického výstupu pro daný projekt.")
                        objStreamWriter.WriteLine("#Čeština musí být v kódování iso-latin-2.")
                        ' Label 1 puts the project name near the bottom-left corner; label 20 puts
                        ' company, product and version, rotated by 90 degrees, at the right edge.
                        objStreamWriter.WriteLine("set label 1 at screen 0.02, 0.02")
                        objStreamWriter.WriteLine("set label 1 'Projekt: " & ProjectNameHolic & "'")
                        objStreamWriter.WriteLine("set rmargin 5")

                        objStreamWriter.WriteLine("set label 20 at screen 0.99, 0.0 left rotate by 90")
                        objStreamWriter.WriteLine("set label 20 '" + Application.CompanyName + "-" + Application.ProductName + version.ToString + "'")
                        objStreamWriter.Close()

                    Catch ex As Exception
                        gShowError(ex, "")
                    End Try

                End If 'fDeleteTheProjectDir

                ' Timer ticks run on this same thread, so none can fire between starting the timer
                ' here and setting the three flags below.
                ThreadAdjustForm(True, False)
                m_bIsCalculating = True
                m_bIsCalculatingFinished = False
                m_bPrintingFinished = False
                m_EventStopThread = New ManualResetEvent(False)
                m_EventThreadStopped = New ManualResetEvent(False)
                m_WorkerThread1 = New Thread(AddressOf WorkerThreadFunction1)

                ' preCalc True keeps Normal priority, while a precise run gets Highest.
                If preCalc Then
                    m_WorkerThread1.Priority = ThreadPriority.Normal
                Else
                    m_WorkerThread1.Priority = ThreadPriority.Highest
                End If
                m_WorkerThread1.Name = "WorkerThreadVypocet"
                m_CalculatinProjectName = txtProjektName.Text
                timeStart = Now

                m_WorkerThread1.Start()
                Me.Focus()

            Else
                ' Stopping asks for confirmation unless tise is on; any answer but Yes keeps the
                ' run going.
                If frmOptions.MySettings.tise = False Then
                    If mboxq("Opravdu chcete ukončit výpočet? " & vbNewLine & " Upozornění:" & vbNewLine & " V některých výjimečných případech může při ukončování výpočtu dojít v aplikaci  k chybě.  Chyba však nemá žádné závažné důsledky a nedojde ke ztrátě dat.") <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If
                End If
                ClearGraphs()
                m_CalculatinProjectName = ""
                m_bIsCalculating = False
                mnuVypocti.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "mnuVypocti", "Přesný výpočet")
                mnupreCalc.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, mnupreCalc.Name, "Orientační výpočet")
                Me.Cursor = Cursors.Default
                ' The form is restored before the abort. ThreadAdjustForm(False, False) also saves
                ' the partial log to PrubehVypoctu.rtf and loads whatever graphs exist.
                ' m_bIsCalculatingFinished stays False, so the timer keeps ticking but never
                ' prints.
                ThreadAdjustForm(False, False)
                ' Abort doesn't wait for the worker to end; the one-second sleep sits between it
                ' and the ADO reconnect.
                m_WorkerThread1.Abort()
                System.Threading.Thread.Sleep(1000)
                ADO.DisConnect()
                ADO.Connect()

            End If 'm_bIsCalculating

        Catch ex As Exception
            gShowError(ex, "")
        End Try

    End Sub 'vypocti

    ''' <summary>
    ''' Locks the form when BeforeStart is True and unlocks it otherwise. The nested loops reach
    ''' three levels: the form's controls, their children and grandchildren. grbKrokve and grbLate
    ''' have their children handled separately. The results tabs and the log box are enabled again
    ''' in both cases, so the log stays readable during a run.
    ''' </summary>
    Private Sub ThreadAdjustForm(ByVal BeforeStart As Boolean, ByVal startReport As Boolean)
        Dim ctrl As Windows.Forms.Control
        Dim ctrlMain As Windows.Forms.Control
        Dim ctrlDeeper As Windows.Forms.Control
        ' Switched off because the engine's worker thread sets controls too (Hlavni).
        Control.CheckForIllegalCrossThreadCalls = False

        ' Both cases reset the status to the saved message and gray; during a run each timer tick
        ' overwrites panel1.
        txtStav.Text = Mess.Messages.msg(Mess.Messages.Menu.Ulozeno)
        panel1.Text = Mess.Messages.msg(Mess.Messages.Menu.Ulozeno)
        txtStav.BackColor = Color.Gainsboro

        For Each ctrl In Me.Controls
            For Each ctrlMain In ctrl.Controls


                For Each ctrlDeeper In ctrlMain.Controls
                    ctrlDeeper.Enabled = Not BeforeStart
                Next
                ctrlMain.Enabled = Not BeforeStart
            Next
            ctrl.Enabled = Not BeforeStart
        Next
        For Each ctrl In Me.grbKrokve.Controls
            ctrl.Enabled = Not BeforeStart
        Next
        For Each ctrl In Me.grbLate.Controls
            ctrl.Enabled = Not BeforeStart
        Next


        ' The progress bars are enabled only during a run, the reverse of the other controls.
        ProgressBar1.Enabled = BeforeStart
        ProgressBar2.Enabled = BeforeStart
        TabMain.Enabled = True
        TabVysledky.Enabled = True
        TabControlGraf.Enabled = True
        tabPageRTB.Enabled = True
        rtb.Enabled = True

        If BeforeStart Then
            ' Shows the results tab and graph tab index 4, and turns the log box into a black
            ' console for the length of the run.
            TabControlGraf.SelectedIndex = 4
            TabMain.SelectedTab = TabVysledky
            ProgressBar1.Value = 0
            ProgressBar2.Value = 0
            ' The timer started here runs until a tick sees a finished, error-free run and calls
            ' Print.
            TimerProgressBar.Start()
            Me.Cursor = Cursors.WaitCursor
            rtb.Cursor = Cursors.WaitCursor
            tabPageRTB.BackColor = Color.Black
            rtb.BackColor = Color.Black
            rtb.ForeColor = Color.White
        Else
            Me.Cursor = Cursors.Default
            rtb.Cursor = Cursors.Default
            tabPageRTB.BackColor = Color.White
            rtb.ForeColor = Color.Black
            rtb.BackColor = Color.White
            m_bIsCalculating = False

            ' timeStart is set in Vypocti just before the worker starts. The whole log is taken over
            ' again, as on each timer tick, because the engine's last lines come after the last tick.
            timeElapsed = Now - timeStart
            rtb.Text = Hlavni1.rtbReport.Text & Hlavni2.rtbReport.Text & vbNewLine & "Výpočet trval: " & timeElapsed.TotalSeconds.ToString & " s"
            ProgressBar1.Value = 0
            ProgressBar2.Value = 0
            ' This runs before WorkerThreadFunction1Konec sets dataDir = Hlavni1.dataDir, so the
            ' log is saved and the graphs are loaded from the folder built in Vypocti.
            IO.File.WriteAllText(dataDir & "\" & "PrubehVypoctu.rtf", rtb.Rtf)
            LoadGraphs(dataDir)
        End If

    End Sub

    Private Sub WorkerThreadFunction1()

        ' Runs the whole calculation on this thread with the export setting, the project key,
        ' preCalc, the options form and this form. The Invoke below then blocks this thread until
        ' WorkerThreadFunction1Konec returns on the form's thread.
        Hlavni1.HlavníProgram(mnuExportExcel.Checked, PK_Project, preCalc, fm, Me, 1, False)

        ' The rest sets controls, so it runs on the form's thread: Mono's controls break when a
        ' control is changed from another thread while the form's thread paints it.
        Me.Invoke(New MethodInvoker(AddressOf WorkerThreadFunction1Konec))
    End Sub

    ''' <summary>
    ''' Runs on the form's thread once the engine returns, whether it finished or refused the input
    ''' values.
    ''' </summary>
    Private Sub WorkerThreadFunction1Konec()
        Dim Row As DataRow

        ' Passing False clears m_bIsCalculating. Together with m_bIsCalculatingFinished, that
        ' lets the timer tick call Print.
        ThreadAdjustForm(False, True)

        ' Only a run without input errors is marked finished, gets its heat data and shows the
        ' green status. After a refused run m_bIsCalculatingFinished stays False, so the timer
        ' never prints.
        If Not Hlavni1.chybaVZadavaniHodnot Then
            m_bIsCalculatingFinished = True

            ' Shifts the month back by one and wraps within 1..12. For example, 3 becomes 2, and 1
            ' becomes 12.
            InitHeat(CInt(MyMath.Modulo(Hlavni1.prvniMesicKondenzace13788 + 11, 12)))

            panel1.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "txtstavEvaluated", "Vypočteno!")
            txtStav.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "txtstavEvaluated", "Vypočteno!")
            txtStav.BackColor = Color.LightGreen
            ' From here dataDir follows the engine's folder until the next Vypocti sets it again.
            dataDir = Hlavni1.dataDir

        End If

        'obnovení popisků
        mnuVypocti.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "mnuVypocti", "Přesný výpočet")
        mnupreCalc.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, mnupreCalc.Name, "Orientační výpočet")
        Me.Cursor = Cursors.Default
        m_CalculatinProjectName = ""
        ' The tabs are set for the material of the grid's active row, or with -1 when no row is
        ' active.
        Row = ClassUF.GetActiveRow(grd)

        If Not IsNothing(Row) Then
            EnableDisbaleTAB(ClassUF.nlTXT(Row("fk_material")))
        Else
            EnableDisbaleTAB(-1)
        End If

    End Sub

    ''' <summary>
    ''' The first block prints once: after WorkerThreadFunction1Konec both flags are set, and the
    ''' next tick stops the timer and calls Print. The second block ends the tick unless a run is
    ''' still going.
    ''' </summary>
    Private Sub TimerProgressBar_Tick(sender As System.Object, e As System.EventArgs) Handles TimerProgressBar.Tick
        If m_bIsCalculatingFinished And (Not m_bIsCalculating) And Hlavni1.chybaVZadavaniHodnot = False Then
            TimerProgressBar.Stop()
            Print()
        End If

        If Hlavni1.chybaVZadavaniHodnot Or m_bIsCalculatingFinished Or (Not m_bIsCalculating) Then
            Exit Sub
        End If

        ' ProgressBar2 copies both the maximum and the value of ProgressBar1.
        ProgressBar1.Maximum = Hlavni1.progressBar1Maximum
        ProgressBar2.Maximum = ProgressBar1.Maximum

        ' The bar jumps forward to the engine's value, clamped to Maximum. When the engine hasn't
        ' moved ahead, the bar drifts back by Maximum/80, rounded up and never below 0. For
        ' example, with Maximum 400 and value 100, a tick without progress leaves 95, and from
        ' value 3 it drops to 0.
        If ProgressBar1.Value < Hlavni1.progressBar1Value Then
            ProgressBar1.Value = Math.Min(Hlavni1.progressBar1Value, ProgressBar1.Maximum)

        Else
            ProgressBar1.Value = Math.Max(0, Math.Ceiling(ProgressBar1.Value - ProgressBar1.Maximum / 80))
        End If

        ProgressBar2.Value = ProgressBar1.Value

        panel1.Text = "Probíhá výpočet ..."
        Try
            rtb.ScrollToCaret()

            rtb.Text = Hlavni1.rtbReport.Text & Hlavni2.rtbReport.Text
            ' Selects the second-to-last character so the box scrolls to the end. The engine's Ini
            ' gives the log its first line before the worker can refuse the run.
            rtb.Select(rtb.Text.Length - 2, 1)
            rtb.ScrollToCaret()
            Hlavni1.InfoMess = ""
        Catch ex As Exception
            gShowError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' The print menu opens the protocol through OpenProtokol; the automatic Print after a run
    ''' comes from the timer instead.
    ''' </summary>
    Private Sub Print_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrint.Click
        OpenProtokol()
    End Sub
End Class
