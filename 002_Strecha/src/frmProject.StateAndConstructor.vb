Imports System.Data.OleDb
Imports System.Threading

Imports DBE.BO
Imports DBE
Imports vb = Microsoft.VisualBasic
Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.Security.Principal
Imports Excel = Microsoft.Office.Interop.Excel ' přidat referenci na knihovnu Microsoft Excel 14.0 Object Library

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

#Region "Variables and Properties"

    ''' <summary>
    ''' Shared fields hold one value for the whole application, so every open project form reads and
    ''' writes the same flag and project name.
    ''' </summary>
    Public Shared bGrafEkonomikaIsEmpty As Boolean = True
    Public Shared m_CalculatinProjectName As String = ""
    ''' <summary>
    ''' This takes the parent folder of the startup folder and appends "\lang". For example,
    ''' "C:\App\bin" becomes "C:\App\lang"; either kind of slash separates the folders.
    ''' </summary>
    Private langDir As String = Application.StartupPath.Remove(Application.StartupPath.LastIndexOfAny("\/"), Application.StartupPath.Length - Application.StartupPath.LastIndexOfAny("\/")) & "\lang"
    ''' <summary>
    ''' The help file's location follows langDir, so moving the lang folder also moves the help
    ''' file.
    ''' </summary>
    Private helpfile As String = langDir & "/Strecha.chm"

    ''' <summary>
    ''' Object pro načítání dat do comboBoxů, seznamů atd, včetně jazykové sekce
    ''' </summary>
    ''' <remarks>pro více jayzaků</remarks>
    Private ctrl As New ClassDataObj(ClassShared.ADO)
    Private ctrlProjektInfo As New ClassDataObj(ClassShared.ADO)
    ''' <summary>
    ''' An empty string means no project primary key has been assigned yet.
    ''' </summary>
    Public m_PK_Project As String = ""

    Dim Hlavni1 As New Hlavni
    Dim Hlavni2 As New Hlavni
    Public m_bIsCalculating As Boolean = False
    Dim m_bPrintingFinished As Boolean = False
    Public bEnable_EnableDisableTAB As Boolean = True
    Public justLoading As Boolean = False
    Public m_bIsCalculatingFinished As Boolean = False ' 1) Vynulování výsledků: Pokud se znovu málkuluje, vynuluji hodnoty, pokud ne, tak nemusím.
    '                                      2) Pokud ano, vynuluji hodnoty v ComputerClass, včetně M_Ip1, M_Ip2 atd. 
    '                                      Což je dobře, jen se tyto hodnoty stanou obsolotétní, při tAB navigaci se zobrazí prvky pro pás, které
    '                                      už nemám załoženy v datovém modelu => crash, resp. nelze udělat Navigaci
    Public bPrekalkulovatCeny As Boolean = True '' Důvod: Vypuštění dalšího zbytečného přepočítávání, 
    '                                      při ktroém by cenu nemělo smysl počítat ještš před kalkulací,
    '                                      ( až druhé a další) - a nebo pokud by si uživatl měnil ceník, pokud by se počítalo i 
    '                                      hodnoceni konstrukci, což by tkée znamenalo zbytečně více volání 
    Dim m_bDisableSave As Boolean = False    ' Bhem výpočtu 

#End Region

    Public Sub New()
        InitializeComponent()

        ' The label text is fixed here, after InitializeComponent, so it replaces whatever text
        ' the designer set. It is not taken from the language section that ctrl loads.
        lblInfo.Text = "1) Materiál vrstvy vyberte z rozbalovací nabídky." & vbCrLf & _
            "2) Součinitel tepelné vodivosti vrstvy (W/mK)." & vbCrLf & _
            "3) U každého materiálu udejte buď faktor difusního odporu mí anebo ekvivalentní difusní tloušťku Sd (m)." & vbCrLf & _
            "4) Emisivita dolního/horního povrchu vrstvy - třeba zadat pokud vrstva sousedí se vzduchovou mezerou." & vbCrLf & _
            "5) Zabudovaná vlhkost (%kg/kg)." & vbCrLf & _
            "6) Hustota materiálu (kg/m3)." & vbCrLf & _
            "7) Cena vrstvy (Kč/m2) - u firemních materiálů je cena vypočtena dle ceníku, ale lze ji měnit."

        Dim m_contr As Control
        ' Each pass moves every child control 9 pixels down. These loops therefore must run
        ' exactly once per instance, after InitializeComponent has placed the controls. Running
        ' them again would stack the offset.
        For Each m_contr In grbKrokve.Controls
            m_contr.Location += New System.Drawing.Size(0, 9)
        Next

        For Each m_contr In grbLate.Controls
            m_contr.Location += New System.Drawing.Size(0, 9)
        Next

        ' The worker thread starts as soon as the form is built and runs alongside the rest of the
        ' form setup. It is marked as a background thread, so if fillCollLokality is still
        ' running after the form closes, it does not keep the process alive.
        FillCollLokalityThread = New Thread(AddressOf fillCollLokality)
        FillCollLokalityThread.IsBackground = True
        FillCollLokalityThread.Priority = ThreadPriority.Lowest
        FillCollLokalityThread.Name = "FillCollThread"
        FillCollLokalityThread.Start()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
