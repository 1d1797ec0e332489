' Lets the user view and edit the settings kept in the shared MySettings object: working folder,
' how, when and in what format results are stored, display mode, contour count, gnuplot
' executable, quiet and open-report flags, and language. Read copies settings into the controls
' and fills a missing folder or gnuplot path with fallbacks, and Save copies the controls back.
' ValidateMoznosti checks the controls and stops at the first failure, while ErrorMessages reports
' every failing check. Load, OK and Closing each run Read and/or validation, and OK saves only
' when validation passes. The language list is built from the subfolders of the program's lang
' folder, and choosing one loads its Translate.ini header and flag.
Option Explicit On
Imports System.Windows.Forms
Imports System.IO

Public Class frmOptions
    'this is global variable. It can be used anywhere wihin the application.
    Public Shared MySettings As New ClassMySettings
    Private bpoprve As Boolean = False  'zobrazeni formulare pouze jednou
    Private GnuplotExePathValue As String

    ''' <summary>
    ''' Fills the language combo with the names of the subfolders of lang, so only languages
    ''' installed on disk are offered.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        'nabidka jazyku podle podadresaru lang
        Dim i As Integer
        ' The lang path is built from the startup path with its trailing characters trimmed. If
        ' that folder does not exist, GetDirectories throws and the form cannot be constructed.
        Dim langDirs() As String = Directory.GetDirectories(Application.StartupPath.TrimEnd("\bin".ToCharArray) + "\lang")
        For i = 0 To langDirs.Length - 1
            ' Keeps only the text after the last backslash, e.g. "...\lang\English" becomes
            ' "English".
            langDirs(i) = langDirs(i).Remove(0, langDirs(i).LastIndexOf("\") + 1)
            cboLanguage.Items.AddRange(New Object() {langDirs(i)})
        Next
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '****************************************************************************************************************
        Dim objExcepHandler As New ThreadExceptionHandler
        ' The handler is attached on every Load, so each opening of the form adds another
        ' subscription to the application-wide event.
        AddHandler System.Windows.Forms.Application.ThreadException, _
           AddressOf objExcepHandler.Application_ThreadException

        '****************************************************************************************************************

        'pouzivat nastaveni programu-dale .NET zajistuje aby se dane nastaveni uchovano
        If frmOptions.MySettings.Language <> "Cesky" And frmOptions.MySettings.Language <> "none" Then
            ' The form is translated from the INI file only for other languages; for "Cesky" and
            ' "none" the controls keep their design-time text.
            INIAccess.Translate(Me)
        End If

        ' Read must run before validation so the checks see the stored values and not whatever the
        ' controls held before.
        Read()

        If ValidateMoznosti() Then
        Else
            ' Besides showing messages, this replaces empty combo selections with the first item.
            ErrorMessages()
        End If

        btnOK.Focus()

    End Sub


    ''' <summary> Reads stored data into control 
    ''' If not found, then default values set  into control</summary>
    Public Sub Read()
        '------------------------------------------------
        Dim workingDir As String = frmOptions.MySettings.WorkingDir
        ' Only used to hold the pieces of the Windows user name when a nickname is generated.
        Dim fileParts() As String ' for user name standardization
        '------------------------------------------------
        If Not System.IO.Directory.Exists(workingDir) Then
            ' Logicky spravna vetev
            workingDir = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + _
                                "\" + frmOptions.MySettings.CompanyName + "-Strecha-Projekty"
            ' Fallback folder is Documents\<CompanyName>-Strecha-Projekty. If it is also missing,
            ' the user is told and the folder is created.
            If Not System.IO.Directory.Exists(workingDir) Then
                mbox(Mess.Messages.msg(177) & vbNewLine & vbNewLine & _
                               workingDir & vbNewLine & vbNewLine & _
                               Mess.Messages.msg(179))

                ' Guards against passing an empty path to CreateDirectory.
                If workingDir <> "" Then _
                                       System.IO.Directory.CreateDirectory(workingDir)
            End If
        End If

        ' Stores the folder actually chosen, so the settings point at an existing folder, or at
        ' the fallback path when the stored one was missing.
        frmOptions.MySettings.WorkingDir = workingDir

        'standardizace jmena
        If frmOptions.MySettings.Nickname = "" Then
            fileParts = My.User.Name.Split("\"c)
            frmOptions.MySettings.Nickname = fileParts(fileParts.Length - 1) & "_________"
            frmOptions.MySettings.Nickname = frmOptions.MySettings.Nickname.Substring(0, 6)
            frmOptions.MySettings.Nickname = My.User.Name
        End If

        ' A stored index outside a combo's item range makes the SelectedIndex setter throw. Then
        ' the message is shown and the controls after the failing one keep their previous
        ' contents.
        Try
            ' the aplication settings has to read into control:
            txtWorkingDir.Text = frmOptions.MySettings.WorkingDir
            cbZpusobUkl.SelectedIndex = frmOptions.MySettings.zpusobUkladani
            cbFormatUkl.SelectedItem = frmOptions.MySettings.formatUkladani
            cboUkladat.SelectedIndex = frmOptions.MySettings.ukladat
            chkReal.Checked = frmOptions.MySettings.realneMeritko
            ' chkOptim is only ever set here, never cleared, so it ends up checked whenever the
            ' real-scale option is off.
            If Not chkReal.Checked Then chkOptim.Checked = True
            cboZobrazeni.SelectedIndex = frmOptions.MySettings.zobrazeni
            txtNoIzocar.Text = CStr(frmOptions.MySettings.pocetIzocar)
            ' premapovat podle umisteni programu:
            Dim gnuplotPath As String
            gnuplotPath = frmOptions.MySettings.gnuplotExeFilePath
            ' Search order is the stored path, then gnuplot\bin\wgnuplot_pipes.exe under Program
            ' Files (x86), then the same subpath under the program folder. The last candidate is
            ' used even if that file does not exist either.
            If Not System.IO.File.Exists(gnuplotPath) Then
                'vychozi
                gnuplotPath = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) + _
                    "\gnuplot\bin\wgnuplot_pipes.exe"
                If Not System.IO.File.Exists(gnuplotPath) Then
                    gnuplotPath = System.Windows.Forms.Application.StartupPath.TrimEnd("\bin".ToCharArray) _
                             & "\gnuplot\bin\wgnuplot_pipes.exe"
                End If
            End If
            txtGnuPlotExeFile.Text = gnuplotPath
            ' Writes the resolved path back, so a stale stored path is replaced as soon as the
            ' form is read.
            frmOptions.MySettings.gnuplotExeFilePath = gnuplotPath
            chkTise.Checked = frmOptions.MySettings.tise
            chkOpenProtokol.Checked = frmOptions.MySettings.OpenProtokol
            ' With no Translate.ini for the stored language, the operating system's locale picks
            ' the language through Language().
            If Not System.IO.File.Exists(Application.StartupPath.TrimEnd("\bin".ToCharArray) + _
                                         "\lang\" + MySettings.Language + "\Translate.ini") Then

                cboLanguage.Text = Language()
            Else
                cboLanguage.Text = MySettings.Language ' muze byt ""
            End If
            ' Asks for an e-mail only right after installation and only while the stored address
            ' is still the placeholder "@", which is also the prompt's default answer.
            If MySettings.JustInstalled AndAlso MySettings.Emajl = "@" Then _
                            MySettings.Emajl = SVC.mboxIn("Zadejte svůj e-mail, pokud chcete využívat " & _
                                "výhod pomoci on-line.", "@")

        Catch ex As Exception
            mboxEx(Mess.Messages.msg(165))
        End Try

    End Sub

    'Confirms validation of the controls / settings.
    ''' <summary>saves control contents into storage and closes form </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            TopMost = False ' muze zapadnout v dalsi child form
            ' On failure the form stays open with messages shown, and nothing is saved.
            If Not ValidateMoznosti() Then
                ' pokud je neco blbe, nebude zavreno
                ErrorMessages()
                Me.Visible = True
            Else
                ' zavrit
                Me.Visible = False
                ' The DialogResult is set to OK before Close, so the Closing handler keeps OK
                ' instead of replacing it with Cancel.
                Save()
                Me.Hide()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If

        Catch ex As Exception
            gShowError(ex, "btnOKMoznosti")
        End Try

    End Sub
    ''' <summary>ulozeni nastaveni z controlu do trvaleho umisteni
    ''' </summary>
    Public Sub Save()
        '{saves settings from control into storage}
        Try
            ' Copies every control into MySettings in one pass. It is the only place edits in the
            ' controls reach the settings.
            frmOptions.MySettings.WorkingDir = txtWorkingDir.Text()
            frmOptions.MySettings.zpusobUkladani = cbZpusobUkl.SelectedIndex()
            frmOptions.MySettings.formatUkladani = CStr(cbFormatUkl.SelectedItem())
            frmOptions.MySettings.ukladat = cboUkladat.SelectedIndex()
            frmOptions.MySettings.realneMeritko = chkReal.Checked()
            frmOptions.MySettings.zobrazeni = cboZobrazeni.SelectedIndex()
            ' CInt throws on non-numeric text. The catch then reports the error, and the settings
            ' after this line (gnuplot path, flags, language) are not saved.
            frmOptions.MySettings.pocetIzocar = CInt(txtNoIzocar.Text)
            frmOptions.MySettings.gnuplotExeFilePath = txtGnuPlotExeFile.Text()
            frmOptions.MySettings.tise = chkTise.Checked()
            frmOptions.MySettings.OpenProtokol = chkOpenProtokol.Checked()
            frmOptions.MySettings.Language = cboLanguage.Text
            frmOptions.MySettings.CompanyName = frmOptions.MySettings.CompanyName()

        Catch ex As Exception
            gShowError(ex, "SaveSettings")
        End Try

    End Sub

    Private Sub btnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        Close()
    End Sub

    ''' <summary>
    ''' Returns False at the first failing check, in this order: empty combos, contour count,
    ''' working folder, gnuplot executable, language file.
    ''' </summary>
    Function ValidateMoznosti() As Boolean
        ' check if everything is Ok
        If cboUkladat.SelectedIndex = -1 Or cboZobrazeni.SelectedIndex = -1 _
            Or cbZpusobUkl.SelectedIndex = -1 Or cbFormatUkl.SelectedItem() Is Nothing Then
            Return False
        End If

        Try

            If cboZobrazeni.SelectedIndex = 1 Then
                ' The value is only converted to test that it is numeric. The contour count is
                ' checked only when display mode index 1 is selected.
                Dim noIzocar As Integer = CInt(txtNoIzocar.Text)
            End If
        Catch ex As Exception
            Return False
        End Try

        ' Checks the folder typed in the text box through the WorkingDir property, not the stored
        ' setting.
        If Not System.IO.Directory.Exists(WorkingDir) Then Return False

        If Not System.IO.File.Exists(txtGnuPlotExeFile.Text) Then
            ' A missing gnuplot executable is accepted only when the storing option has index 1 or
            ' 3.
            If cboUkladat.SelectedIndex <> 3 AndAlso cboUkladat.SelectedIndex <> 1 Then Return False
        End If

        If Not System.IO.File.Exists(Application.StartupPath.TrimEnd("\bin".ToCharArray) + _
                                     "\lang\" + cboLanguage.Text + "\Translate.ini") Then
            ' Switches to the tab at index 3 so the language control is visible when this check
            ' fails.
            TabControl1.SelectedIndex = 3
            Return False
        End If

        Return True


    End Function

    ''' <summary>
    ''' Mirrors the checks of ValidateMoznosti but shows a message for each failing one instead of
    ''' stopping at the first.
    ''' </summary>
    Private Sub ErrorMessages()
        '*****************************************
        'Purpose:           Display messages for reference when user presses the OK Button
        '*****************************************
        If Me.cboUkladat.SelectedIndex = -1 Then Me.cboUkladat.SelectedIndex = 0
        If Me.cboZobrazeni.SelectedIndex = -1 Then Me.cboZobrazeni.SelectedIndex = 0
        If Me.cbZpusobUkl.SelectedIndex = -1 Then Me.cbZpusobUkl.SelectedIndex = 0
        If Me.cbFormatUkl.SelectedItem Is Nothing Then Me.cbFormatUkl.SelectedIndex = 0

        Try

            If cboZobrazeni.SelectedIndex = 1 Then
                Dim noIzocar As Integer = CInt(txtNoIzocar.Text)
            End If
        Catch ex As Exception

            mboxEx(Mess.Messages.msg(170))
        End Try

        ' Both messages show the folder path from the text box between the two message texts.
        If Not System.IO.Directory.Exists(WorkingDir) Then mboxEx(Mess.Messages.msg(171) & vbNewLine & vbNewLine & _
                                                                  WorkingDir & vbNewLine & vbNewLine & _
                                                                  Mess.Messages.msg(172))
        If Not System.IO.File.Exists(txtGnuPlotExeFile.Text) Then
            If cboUkladat.SelectedIndex <> 3 AndAlso cboUkladat.SelectedIndex <> 1 Then mboxEx(Mess.Messages.msg(173))
        End If
        If Not System.IO.File.Exists(Application.StartupPath.TrimEnd("\bin".ToCharArray) + _
                                     "\lang\" + cboLanguage.Text + "\Translate.ini") Then
            mboxEx("Please, select a valid  language from a dropdown menu!" + vbNewLine + vbNewLine + _
                   "Vyberte platný jazyk z rozbalovacej ponuky!" + vbNewLine + vbNewLine + _
                   "Vyberte platný jazyk z rozbalovací nabídky!")
        End If

    End Sub
    ''' <summary>zobrazeni standardniho dialogu pro vyber adresare
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        'Purpose:           Allow the user to select the directory

        Dim objFB As New FolderBrowserDialog
        ' Opens at the current folder if it exists, otherwise rooted at the user's documents
        ' folder. The text box changes only when the dialog is confirmed.
        Try
            If System.IO.Directory.Exists(txtWorkingDir.Text) = True Then
                objFB.SelectedPath = txtWorkingDir.Text
            Else
                objFB.RootFolder = Environment.SpecialFolder.Personal
            End If
            objFB.Description = Mess.Messages.msg(176)
            objFB.ShowNewFolderButton = True
            If objFB.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtWorkingDir.Text = objFB.SelectedPath()
            End If
            objFB.Dispose()
        Catch ex As Exception

            gShowError(ex, "Browse")

        End Try

    End Sub

    ''' <summary>
    ''' Reads and writes the text box directly; the value reaches MySettings only when Save runs.
    ''' </summary>
    Public Property GnuplotExePath() As String
        Get
            Return txtGnuPlotExeFile.Text
        End Get
        Set(ByVal Value As String)
            txtGnuPlotExeFile.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Like GnuplotExePath, this works on the text box, and the validation and error checks use it.
    ''' </summary>
    Public Property WorkingDir() As String

        Get
            Return txtWorkingDir.Text
        End Get
        Set(ByVal Value As String)
            txtWorkingDir.Text = Value
        End Set
    End Property

    ''' <summary>do combo komponenty uchova nastaveni formatu vystupniho dokumentu protokolu</summary>
    Public Property txtProtokolFormat() As String
        Get
            ' Returns Nothing converted to String when no format is selected.
            Return CStr(cbFormatUkl.SelectedItem())
        End Get
        Set(ByVal Value As String)
            cbFormatUkl.SelectedItem = Value
        End Set
    End Property

    Private Sub btnObnovit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObnovit.Click
        ' Reloads the stored settings into the controls, so unsaved edits are discarded.
        Read()
    End Sub
    ''' <summary>obnoveni predvolenych hodnot
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Settings are reset first, then Read applies the folder and gnuplot fallbacks to the
        ' reset values and shows them.
        MySettings.Reset()
        Read()

    End Sub
    ''' <summary> Makes Help Hints appear in Main Form's Status Bar </summary>
    Private Sub chbReal_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnObnovit.MouseEnter, btnStorno.MouseEnter, btnOK.MouseEnter, _
    btnReset.MouseEnter, chkOpenProtokol.MouseEnter, chkOptim.MouseEnter, _
    chkReal.MouseEnter, chkTise.MouseEnter, txtNoIzocar.MouseEnter, txtGnuPlotExeFile.MouseEnter, _
    btnGnuplotExeFileProchazet.MouseEnter, btnBrowse.MouseEnter, TabPage1.MouseEnter, _
    cboLanguage.MouseEnter, cboUkladat.MouseEnter, cboZobrazeni.MouseEnter, _
    cbZpusobUkl.MouseEnter, cbFormatUkl.MouseEnter, cbFormatUkl.MouseEnter, btnObnovit.MouseEnter, _
    btnOK.MouseEnter, btnBrowse.MouseEnter, _
    txtWorkingDir.MouseEnter, StatusBar1.MouseEnter, btnInstaluj.MouseEnter, btnGnuplotExeFileProchazet.MouseEnter

        ' The status bar panel shows the tooltip text of whichever listed control the mouse
        ' entered.
        Panel1.Text = ToolTip1.GetToolTip(CType(sender, Control))

    End Sub

    Private Sub btnGnuplotPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGnuplotExeFileProchazet.Click
        'Purpose:           Allow the user to select the gnuplot Directory Path


        Dim objFBrws As New Windows.Forms.OpenFileDialog
        objFBrws.CheckFileExists = True
        objFBrws.CheckPathExists = True
        ' The filter shows .exe files and files whose names start with "gnuplot".
        objFBrws.Filter = "exe, gnuplot |*.exe;gnuplot*"

        Try
            ' Opens on the current file if it exists, otherwise in Program Files.
            If System.IO.File.Exists(txtGnuPlotExeFile.Text) = True Then
                objFBrws.FileName = txtGnuPlotExeFile.Text
            Else
                objFBrws.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            End If
            objFBrws.Title = Mess.Messages.msg(178)
            If objFBrws.ShowDialog = Windows.Forms.DialogResult.OK Then

                txtGnuPlotExeFile.Text = objFBrws.FileName

            End If
            objFBrws.Dispose()
        Catch ex As Exception
            gShowError(ex, "Browse")
        End Try
    End Sub

    Private Sub frmOptions_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Reloads the stored settings into the controls, so after Cancel the edits are lost, and
        ' after OK the controls match what Save stored.
        Read() 'reads app.config and data inside controls
        'omezeni aby se nedaly nastavit neplatne parametry. Nezobrazit form dokud se to nenastavi
        If Not ValidateMoznosti() Then ErrorMessages()

        ' Any close that did not come through a successful OK reports Cancel to the caller.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Handles both selection and typed text, so each keystroke that does not name a folder with a
    ''' Translate.ini shows the error message.
    ''' </summary>
    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged, cboLanguage.TextChanged

        If Not System.IO.File.Exists(Application.StartupPath.TrimEnd("\bin".ToCharArray) + "\lang\" + cboLanguage.Text + "\Translate.ini") Then
            txtLangInfo.Text = ""
            '"!!! Jazyk s indikovanou cestou nebyl nalezen"
            mboxEx(Mess.Messages.msg(175))

            Exit Sub

        Else

            ' Stores the chosen INI path on frmMain for later use in translating.
            frmMain.INIPath = Application.StartupPath.TrimEnd("\bin".ToCharArray) + "\lang\" + cboLanguage.Text + "\Translate.ini"
            ' The file is read with code page 1250.
            Dim objReader As New StreamReader(frmMain.INIPath, System.Text.Encoding.GetEncoding(1250))

            ' The info box is built from the first four lines of the file, plus the language
            ' folder inserted after the second line.
            txtLangInfo.Text = objReader.ReadLine() + vbNewLine + objReader.ReadLine() + vbNewLine + " Directory:" + frmMain.INIPath.Replace("\Translate.ini", "") + _
             vbNewLine + objReader.ReadLine + vbNewLine + vbNewLine + objReader.ReadLine

            ' Semicolons, the INI comment marker, are removed from the displayed text.
            txtLangInfo.Text = txtLangInfo.Text.Replace(";", "")

            ' Loads the folder's Flag.bmp, with backslashes turned into forward slashes in the
            ' path.
            pbLang.Image = System.Drawing.Bitmap.FromFile((Application.StartupPath.TrimEnd("\bin".ToCharArray) + _
               "\lang\" + cboLanguage.Text + "\Flag.bmp").Replace("\", "/"))
            ' Marks that a language was picked so other code can react to it.
            MySettings.LanguageChanged = True
            objReader.Close()

        End If

    End Sub

    ''' <summary>
    ''' Queries WMI for the operating system's Locale code and maps it to a language folder name.
    ''' Codes are compared as exact strings, e.g. "040a" must be lowercase. An unmatched code or no
    ''' result gives "Cesky".
    ''' </summary>
    Public Function Language() As String
        Const ENGLISH As String = "0409"
        Const GERMAN As String = "0407"
        Const SPANISH As String = "040a"
        Const FRENCH As String = "040c"
        Const PORTUGUESEBRAZIL As String = "0416"
        Const RUSSIAN As String = "0419"
        Const ITALIAN As String = "0410"
        Const POLISH As String = "0415"
        Const SLOVENSKY As String = "041b"
        Const CZECHY As String = "0405"

        Dim wmiQuery As New Management.WqlObjectQuery("select * from win32_OperatingSystem")
        Dim wmiSearch As New Management.ManagementObjectSearcher(wmiQuery)

        ' The first object with a known code decides the result; unknown codes move on to the next
        ' object.
        For Each item As Management.ManagementObject In wmiSearch.Get()
            Dim code As String
            code = CStr(item("Locale"))
            Select Case code
                Case ENGLISH
                    Return "English"
                Case GERMAN
                    Return "German"
                Case SPANISH
                    Return "Spanish"
                Case FRENCH
                    Return "French"
                Case PORTUGUESEBRAZIL
                    Return "PortBraz"
                Case RUSSIAN
                    Return "Russian"
                Case ITALIAN
                    Return "Italian"
                Case POLISH
                    Return "Polish"
                Case SLOVENSKY
                    Return "Slovensky"
                Case CZECHY
                    Return "Cesky"
            End Select
        Next item
        Return "Cesky"

    End Function

    Private Sub btnTestHlaseniChyby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestHlaseniChyby.Click
        Try
            ' Throws and catches on purpose so the user can see the error-reporting path of
            ' gShowError in action.
            Throw New System.Exception("A handled exception has occurred.")
        Catch ex As Exception

            gShowError(ex, "")
        End Try

    End Sub


End Class
