' Holds the state of a grid-based heat and moisture calculation over a layered construction, and
' provides the routines that reset it, size the grid, fill it and iterate the heat balance.
' ClearHlavniVariables returns counters, geometry and results to zero, empty or NaN before a new
' run. DefiniceSítě must run before IniciaceBunek, because it computes the row and column counts
' and allocates dx, dy, dz, Bunka and the per-cell arrays that IniciaceBunek writes into.
' IteraceTeplo then repeats BilanceTepla and BilanceTeplaPavouk until the energy increment and the
' U error both fall below their limits, and derives U from the inner and outer enthalpies.
' InfoMess passes a progress text between threads under the shared lock cLockObject.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Threading

Partial Friend Class Hlavni


    Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As Long) As Long
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As Long) As Long

    ''' <summary>
    ''' Per-cell arrays indexed (row, X column, Z column). DefiniceSítě reallocates them together
    ''' with Bunka without Preserve, so redefining the grid discards their contents.
    ''' </summary>
    Private tlakRovnovazny_Bunka(,,) As Double
    Private PrirustekVlhkostiBehemKroku_Bunka(,,) As Double
    Private RoVlhkosti_Bunka(,,) As Double
    Private bJeSorpcni_Bunka(,,) As Boolean

    ''' <summary>
    ''' IteraceTeplo resets this to 0 at the start of each run and hands it to BilanceTepla.
    ''' </summary>
    Private nKroků As Long
    Private tokIntm2(,) As Double
    Private YesNo As DialogResult
    ''' <summary>
    ''' Backing text for InfoMess, read and written only while cLockObject is held.
    ''' </summary>
    Private strInfoPrubehVypoctu As String
    ''' <summary>
    ''' Grid size in rows, X columns and Z columns. DefiniceSítě adds one boundary column at each
    ''' end of X and Z, and the shown loops index cells from 1.
    ''' </summary>
    Public PočetŘádků As Integer
    Public PočetSloupcůX As Integer
    Public PočetSloupcůZ As Integer
    ''' <summary>
    ''' Count of cells with one layer stripped from every side, computed in Long; for example 36 X
    ''' columns, 20 rows and 3 Z columns give 34*18*1 = 612.
    ''' </summary>
    Public pocetBunekSite As Long
    Public pocetBunekSiteU As Long
    Public pocetBunekSiteVlh As Long
    Public pocetBunekSiteT As Long
    Private sitX As Integer
    Private sitY As Integer
    Private sitZ As Integer
    Public PočetSloupcůXTeploty As Integer
    Public PočetSloupcůXKrokveTeploty As Integer
    Public PočetSloupcůXVlhkost As Integer
    Public PočetSloupcůZTeploty As Integer
    Public PočetSloupcůZLatěTeploty As Integer
    Public PočetSloupcůZVlhkost As Integer
    Public PočetŘádkůUrsaMZK As Integer
    Public PočetŘádkůVzduchMZK As Integer
    Public PočetŘádkůKrokve As Integer
    Public PočetŘádkůFolieShora As Integer
    Private bJe_Folie() As Boolean
    Public vypocetDleEN_ISO13788 As Boolean
    Public vypocetDleCSN730540 As Boolean
    Public vypocetProVypoctoveHodnoty As Boolean
    Public PočetSloupcůXUrsa As Integer
    Public PočetSloupcůXKrokve As Integer
    Public PočetSloupcůXFolieShora As Integer
    Public t_extVyp As Double
    Public t_intVyp As Double
    ''' <summary>
    ''' Pass counter of IteraceTeplo; U and chybaU are only evaluated once it exceeds 5, and the run
    ''' is abandoned past 20000.
    ''' </summary>
    Public iterace As Integer
    Private PočetSloupcůZUrsa As Integer
    Private PočetSloupcůZLatě As Integer
    ''' <summary>
    ''' Upper limit that chybaU must fall below before IteraceTeplo accepts convergence.
    ''' </summary>
    Private nejistotaU As Double
    Private nejistotaKondenzace As Double
    Private nejistotaTmin As Double
    Private Const SdPrestupu As Double = 0.01
    Private nejistota As Double
    Private chybaSitě As Double
    ''' <summary>
    ''' Boundary temperatures; U is divided by their difference, so IteraceTeplo stops early when
    ''' they are equal.
    ''' </summary>
    Private teplotaNahoře As Double
    Private teplotaDole As Double
    Private teplotaVetraneMezery As Double
    Private t_ext As Double
    Public t_extPoslObdKond As Double
    Private RhDole As Double
    Private RhNahoře As Double
    Private TlakParyNahore As Double
    Private TlakParyDole As Double
    Private TokHorniPovrch As Double
    Private TokDolniPovrch As Double
    Public tokIntVypoctove As Double
    Public tokExtVypoctove As Double
    Private CelkovyPrirustekVlhkostiBehemKroku As Double
    Private CelkovýNárůstVlhkostiZaRok As Double
    Public PocetVrstev As Integer
    Private CisloVrstvy As Integer
    Private pocetVrstevIzolace As Integer
    Private TloustkaVrstvy() As Double
    Private lambdaVrstvy() As Double
    Private míVrstvy() As Double
    Private ehVrstvy() As Double
    Private edVrstvy() As Double
    Private SdVrstvy() As Double
    Private hustotaVrstvy() As Double
    Private vlhkostVrstvy() As Double
    Private SoucDifVodivostiVrstvy() As Double
    Private CelkovaSd As Double
    Private CelkovyOdpor As Double
    Public MaterialVrstvy() As String
    Public FkMaterialVrstvy() As Integer
    Public PocetRadkuVrstvy() As Integer
    Private FkMaterial As Integer
    Private materialBunky As String
    Private hustotaBunky As Double
    Private RoKritickeVlhkostiBunky As Double
    Private dKrokve As Double
    ''' <summary>
    ''' Indexed by layer; DefiniceSítě sets an entry to the layer thickness for FkMaterial 9 and to
    ''' 0 for every other layer, so the array needs at least PocetVrstev+1 slots.
    ''' </summary>
    Private dUrsaMZL() As Double
    Private dUrsaMZK As Double
    Private dVzduchMZK As Double
    Private dBedněníNad As Double
    ''' <summary>
    ''' A value above zero adds three X columns for the foil in DefiniceSítě.
    ''' </summary>
    Public dFolieShora As Double
    Private intTypIzolaceMZK As Integer
    Private intTypIzolaceMZL() As Integer
    Private Pk_FolieShora As Integer
    ''' <summary>
    ''' Rafter and batten spacings feed dx(2) and dz(2) and the U formula; DefiniceSítě sets either
    ''' to 1 when rafters or battens are absent.
    ''' </summary>
    Private RoztečKrokví As Double
    Private RoztečLatí As Double
    Private Tloušťka_kce As Double
    Private bKrokve As Double
    Private bUrsaMZK As Double
    Private bUrsaMZL As Double
    Private bLatě As Double
    Private origRoztečLatí As Double
    Private origbLatě As Double
    Private origbUrsaMZL As Double
    ''' <summary>
    ''' Surface resistances; each boundary row is initialised with their reciprocal, so Rs = 0.04
    ''' gives 25.
    ''' </summary>
    Private RsNahoře As Double
    Private RsDole As Double
    Private RhVetraneMezery As Double
    Private FkHorniTerier As Integer
    Private FkDolniTerier As Integer
    Private dolniTerier As String
    Private horniTerier As String
    Private lambdaKrokev As Double
    Private lambdaFolieShora As Double
    Private lambdaLat() As Double
    Private lambdaUrsaMZK As Double
    Private lambdaUrsaMZL() As Double
    Private lambdaVzduchMZK As Double
    Private HustotaKrokev As Double
    Private vlhkostKrokev As Double
    Private HustotaFolieShora As Double
    Private HustotaLat() As Double
    Private vlhkostLat() As Double
    Private HustotaUrsaMZK As Double
    Private vlhkostUrsaMZK As Double
    Private HustotaUrsaMZL() As Double
    Private vlhkostUrsaMZL() As Double
    Private RUrsaMZK As Double
    Private RUrsaMZL As Double
    Private RVzduchMZK As Double
    Private míDrevo As Double
    Private míFolieShora As Double
    Private míUrsaMZK As Double
    Private míKrokev As Double
    Private míLat() As Double
    Private míUrsaMZL() As Double
    Private SdFolieShora As Double
    Private SoučDifVodivostiDrevo As Double
    Private SoučDifVodivostiKrokev As Double
    Private SoučDifVodivostiLat() As Double
    Private SoučDifVodivostiFolieShora As Double
    Private SoučDifVodivostiUrsaMZK As Double
    Private SoučDifVodivostiUrsaMZL() As Double
    Private SoučDifVodivostiVzduchMZK As Double
    Private Const Pišvejc As Double = 1
    Private Const míExt As Double = 0
    Private Const míInt As Double = 0
    Private Const SdVzduchMezery As Double = 0.01
    Private Const SoučDifVodivostiVzduchu As Double = 1.8824E-10
    Private Const lambdaFolie As Double = 1
    ''' <summary>
    ''' Cell sizes per X column, row and Z column, allocated in DefiniceSítě; IniciaceBunek sets
    ''' both edge entries to 0.01 and entry 2 to half a spacing.
    ''' </summary>
    Public dx() As Double
    Public dy() As Double
    Public dz() As Double
    Private bVlhkostZMinula As Boolean
    Private pom As Object
    Private pom2 As Object
    Private Uint As Double
    Private Uext As Double
    Private U As Double
    Private R As Double
    Private absDeltaU As Double
    Private dxUrsaUKrokve As Double
    Private dxUrsaDaleko As Double
    Private dxKrokve As Double
    Private dzUrsaULatě As Double
    Private dzUrsaDaleko As Double
    Private dyUrsaMZK As Double
    Private dyVzduchMZK As Double
    Private dyUrsaMZL() As Double
    Private dzLatě As Double
    Private dzUrsa As Double
    Private StateVzduchMZK As String
    Private FkVzduchMZK As Integer
    ''' <summary>
    ''' Only the value "3D" enables batten columns in Z. ClearHlavniVariables sets it to an empty
    ''' string, which leaves a single inner Z column.
    ''' </summary>
    Private strDimenzeVypoctu As String
    Public posledniMesicVypoctu As Integer
    Public typKce As Integer
    Private PkProject As String
    Private prvniMesicVypoctu As Integer
    Private posledniObdobiVypoctu As Integer
    Public minTeplotaPovrchu As Double
    Public maxTeplotaPovrchu As Double
    Private diakritika As Boolean
    Public progressBar1Maximum As Integer
    Public progressBar1Value As Integer
    Public exportXL As Boolean
    Public projektName As String
    Public projektNameBezDiak As String
    Private ukladatData As Boolean
    Private realMeasure As Boolean
    Private pocetIzocar As Integer
    Private rtfIndex As Integer
    Public dataDir As String
    Public X(,) As Double
    Public Y(,) As Double
    Public Z(,) As Double
    ''' <summary>
    ''' Cell grid allocated in DefiniceSítě as (rows, X columns, Z columns), with index 0 spare in
    ''' each dimension.
    ''' </summary>
    Public Bunka(,,) As Tbunka
    Public kWhm2rok As Double
    Public UseZeminou As Double
    Public Exterier As String
    ''' <summary>
    ''' Sum of the spread of the recent U window and |Uint - Uext|, compared with nejistotaU.
    ''' </summary>
    Public chybaU As Double
    Public chybaU6946 As Double
    Public akumulovanaVlhkost13788() As Double
    Public akumulovanaVlhkost730540 As Double
    Public chybaKondenzaveVypHod As Double
    Public chybaVlhkosti As Double
    Public chybaKondenzace730540 As Double
    Public chybaPotencialuOdparu730540 As Double
    Public posledniObdobiKond730540 As Integer
    Public tcr As Double
    Public RoVlhkosti13788(,,) As Double
    Public prvniMesicKondenzace13788 As Integer
    Public mesic13788 As Integer
    Public chybaTmin As Double
    Public maxTeplotaPovrchu_Navrhove As Double
    Public maxRhPovrchu_Navrhove As Double
    Public minRhPovrchu_Navrhove As Double
    Public matKondenzaceNavrhove As String
    Public soucasnaHodnotaNakladu() As Double
    Public soucasnaHodnotaNakladuNaTeplo As Double
    Public soucasnaHodnotaNakladuNaFinancovani As Double
    Public soucasnaHodnotaNakladuNaUdrzbu As Double
    Public pocetDenostupnu As Double
    Public zivotnost As Integer
    Public ucinnostSystemu As Double
    Public jednotkovaCenaTepla As Double
    Public iMaxVlhkost() As Integer
    Public jMaxVlhkost() As Integer
    Public kMaxVlhkost As Integer
    Public PovrchTeplota(,) As Double
    Public PovrchRh(,) As Double
    Public bJsouKrokve As Boolean
    Public bJsouLate As Boolean
    Public bJeNecoSorpcniho As Boolean
    ''' <summary>
    ''' Incremented by IteraceTeplo when U becomes non-finite or the pass limit is exceeded; zeroed
    ''' in ClearHlavniVariables.
    ''' </summary>
    Public errorCounts As Integer
    Public bUnekonverguje As Boolean
    Public dtProjekt As DataTable
    Public dtProjekt_Vrstvy As DataTable
    Public dtKlima_Vypocet As DataTable
    Public dtKlima_VypoctoveHodnoty As DataTable
    Public dtKlima13788 As DataTable
    Public dtKlima730540 As DataTable
    Public dtMaterial As DataTable
    Public dtCenik As DataTable
    Public dtProjekt_Ekonomika As DataTable
    Private fm As frmOptions
    Private myparent As frmProject
    Private pcr As Double

    ''' <summary>
    ''' Resets grid counts, geometry, material properties, flags and results before a new project
    ''' run. Results go to NaN rather than 0, so a value that was never computed can be told apart
    ''' from a computed zero.
    ''' </summary>
    Public Sub ClearHlavniVariables()
        bNetForMoistIsDefined = False
        progressBar1Maximum = 0
        nKroků = 0
        PočetŘádků = 0
        PočetŘádkůUrsaMZK = 0
        PočetŘádkůVzduchMZK = 0
        PočetŘádkůKrokve = 0
        PočetŘádkůFolieShora = 0
        PočetSloupcůX = 0
        PočetSloupcůXKrokve = 0
        PočetSloupcůXFolieShora = 0
        PočetSloupcůZ = 0
        PočetSloupcůZUrsa = 0
        PočetSloupcůZLatě = 0
        teplotaNahoře = 0
        teplotaDole = 0
        RhDole = 0
        RhNahoře = 0
        TlakParyNahore = 0
        TlakParyDole = 0
        TokHorniPovrch = 0
        TokDolniPovrch = 0
        CelkovyPrirustekVlhkostiBehemKroku = 0
        CelkovýNárůstVlhkostiZaRok = 0
        PocetVrstev = 0
        CisloVrstvy = 0
        dKrokve = 0
        dUrsaMZK = 0
        dVzduchMZK = 0
        dBedněníNad = 0
        dFolieShora = 0
        intTypIzolaceMZK = 0
        RoztečKrokví = 0
        RoztečLatí = 0
        bKrokve = 0
        bUrsaMZK = 0
        bUrsaMZL = 0
        bLatě = 0
        RsNahoře = 0
        RsDole = 0
        lambdaKrokev = 0
        lambdaFolieShora = 0
        lambdaUrsaMZK = 0
        lambdaVzduchMZK = 0
        HustotaKrokev = 0
        vlhkostKrokev = 0
        HustotaFolieShora = 0
        HustotaUrsaMZK = 0
        RUrsaMZK = 0
        míDrevo = 0
        míFolieShora = 0
        míUrsaMZK = 0
        míKrokev = 0
        SdFolieShora = 0
        SoučDifVodivostiDrevo = 0
        SoučDifVodivostiKrokev = 0
        SoučDifVodivostiFolieShora = 0
        SoučDifVodivostiUrsaMZK = 0
        SoučDifVodivostiVzduchMZK = 0
        Uint = 0
        Uext = 0
        U = 0
        R = 0
        absDeltaU = 0
        dxKrokve = 0
        dyUrsaMZK = 0
        dyVzduchMZK = 0
        dzLatě = 0
        dzUrsa = 0
        iterace = 0
        StateVzduchMZK = ""
        FkVzduchMZK = 0
        strDimenzeVypoctu = ""
        chybaVZadavaniHodnot = False
        bRedistribuce = False
        bSorpce = False
        bZabudVlhkost = False
        PkProject = ""
        prvniMesicVypoctu = 0
        posledniMesicVypoctu = 0
        posledniObdobiVypoctu = 0
        U6946 = Double.NaN
        ' Array.Clear throws on Nothing, so kondenzace730540 and potencialOdparu730540 must
        ' already be allocated when this runs.
        Array.Clear(kondenzace730540, 0, kondenzace730540.Length)
        kondenzaceZaDenVypoctoveHodnoty = Double.NaN
        Array.Clear(potencialOdparu730540, 0, potencialOdparu730540.Length)
        prvniMesicKondenzace13788 = 0
        minTeplotaPovrchu_Navrhove = Double.NaN
        maxTeplotaPovrchu_Navrhove = Double.NaN
        maxRhPovrchu_Navrhove = Double.NaN
        soucasnaHodnotaNakladuNaTeplo = Double.NaN
        kMaxVlhkost = 0
        errorCounts = 0

        ' Indices 0 to 13 are written, so each of these monthly arrays needs at least 14 elements.
        For t1 = 0 To 13
            roVlhkostiKrokve13788(t1) = Double.NaN
            PřírůstekVlhkostiZaMěsícNetto13788(t1) = Double.NaN
            KondenzátZaMěsícNetto13788(t1) = Double.NaN
            minTeplotaPovrchu_13788(t1) = Double.NaN
        Next
    End Sub
    Public Property InfoMess() As String
        Get
            ' Get and Set take the same lock, so a reader on another thread receives either the
            ' old string or the new one.
            Monitor.Enter(cLockObject)
            InfoMess = strInfoPrubehVypoctu
            Monitor.Exit(cLockObject)
        End Get

        Set(ByVal Value As String)
            Monitor.Enter(cLockObject)
            strInfoPrubehVypoctu = Value
            Monitor.Exit(cLockObject)
        End Set
    End Property

    ''' <summary>
    ''' Fills the grid allocated by DefiniceSítě. The first and last Z columns get zero heat and
    ''' diffusion conductivity under the label q=0. The rows are then filled from the top boundary,
    ''' through each layer, to the bottom boundary, and VypocetXYZ runs last.
    ''' </summary>
    Private Sub IniciaceBunek(ByVal vypocetVlhkosti As Boolean, ByVal bZabudVlhkost As Boolean)
        'počáteční hodnoty krajních vrchních a dolních sloupců
        'nastavení vnitřního tepelného zdroje na 0

        Dim intFkMaterial, i, j As Integer


        'krajní buňky zleva
        'krajní buňky zprava
        For i = 1 To PočetŘádků
            ' The loop covers every row and X column but writes only the two Z boundary columns, k
            ' = 1 and k = PočetSloupcůZ.
            For j = 1 To PočetSloupcůX
                Bunka(i, j, 1).Materiál = "q=0"
                Bunka(i, j, PočetSloupcůZ).Materiál = "q=0"
                Bunka(i, j, 1).FkMaterial = 27
                Bunka(i, j, PočetSloupcůZ).FkMaterial = 27
                Bunka(i, j, 1).Lambda = 0
                Bunka(i, j, PočetSloupcůZ).Lambda = 0
                Bunka(i, j, 1).SoučDifVodivosti = 0
                Bunka(i, j, PočetSloupcůZ).SoučDifVodivosti = 0
            Next j
        Next i

        ' Boundary slices are 0.01 wide, while the first inner slice is half a spacing; a rafter
        ' spacing of 0.9 gives dx(2) = 0.45.
        dz(1) = 0.01
        dz(PočetSloupcůZ) = 0.01
        dz(2) = RoztečLatí / 2

        dx(1) = 0.01
        dx(PočetSloupcůX) = 0.01
        dx(2) = RoztečKrokví / 2

        'horní terier
        intFkMaterial = 1

        ' intFkMaterial starts at 1 and is handed first to every initialisation call, in order:
        ' top boundary, the layers, then the bottom boundary. The boundary is one row whose
        ' conductivity argument is 1/RsNahoře.
        Call IniciaceVrstvy(intFkMaterial, 1, 2, PočetSloupcůX - 2, FkHorniTerier, horniTerier, 1 / RsNahoře, 1.8823999999999997E-08, 2, 0, 0, 1, 1, bZabudVlhkost)

        'vyplnění izolací
        For CisloVrstvy = 1 To PocetVrstev
            ' DefiniceSítě gives FkMaterial 8 layers no rows of their own, so their row count is
            ' recorded here as the rafter rows plus the foil rows.
            If FkMaterialVrstvy(CisloVrstvy) = 8 Then
                'jsou to krokve atd.
                Call IniciaceKrokve(intFkMaterial, PočetŘádkůKrokve + PočetŘádkůFolieShora, vypocetVlhkosti, bZabudVlhkost)
                PocetRadkuVrstvy(CisloVrstvy) = PočetŘádkůKrokve + PočetŘádkůFolieShora
            ElseIf FkMaterialVrstvy(CisloVrstvy) = 9 Then
                'jsou to latě
                Call IniciaceLate(intFkMaterial, PocetRadkuVrstvy(CisloVrstvy), TloustkaVrstvy(CisloVrstvy), vypocetVlhkosti, bZabudVlhkost)
            Else
                'jsou to izolace mezi lathe a krokvema
                If vypocetVlhkosti Then
                    ' The moisture run and the heat-only run differ only in the two arguments
                    ' before bZabudVlhkost.
                    Call IniciaceVrstvy(intFkMaterial, PocetRadkuVrstvy(CisloVrstvy), 2, PočetSloupcůX - 2, FkMaterialVrstvy(CisloVrstvy), MaterialVrstvy(CisloVrstvy), lambdaVrstvy(CisloVrstvy), SoucDifVodivostiVrstvy(CisloVrstvy), TloustkaVrstvy(CisloVrstvy), hustotaVrstvy(CisloVrstvy), vlhkostVrstvy(CisloVrstvy), 100, 3.2, bZabudVlhkost)
                Else
                    Call IniciaceVrstvy(intFkMaterial, PocetRadkuVrstvy(CisloVrstvy), 2, PočetSloupcůX - 2, FkMaterialVrstvy(CisloVrstvy), MaterialVrstvy(CisloVrstvy), lambdaVrstvy(CisloVrstvy), SoucDifVodivostiVrstvy(CisloVrstvy), TloustkaVrstvy(CisloVrstvy), hustotaVrstvy(CisloVrstvy), vlhkostVrstvy(CisloVrstvy), 4, 4, bZabudVlhkost)
                End If

            End If
        Next

        'dolní terier
        Call IniciaceVrstvy(intFkMaterial, 1, 2, PočetSloupcůX - 2, FkDolniTerier, dolniTerier, 1 / RsDole, 1.8823999999999997E-08, 2, 0, 0, 1, 1, bZabudVlhkost)

        ' Runs after every cell and the dx and dz edge entries have been set.
        Call VypocetXYZ()

    End Sub

    ''' <summary>
    ''' Drives the heat field to a steady state. After the initial temperatures it alternates
    ''' BilanceTepla and BilanceTeplaPavouk. From the sixth pass it derives Uint and Uext from the
    ''' enthalpies, and it stops when the energy increment is below epsilon and chybaU is below
    ''' nejistotaU.
    ''' </summary>
    Private Sub IteraceTeplo(ByVal bVypocetU6946 As Boolean)
        'cyklus kterým se dopracuji ke Concatenate optimálnímu výsledku
        Dim j As Integer
        Dim i As Integer
        Dim k As Integer
        Dim kBunky As Integer
        ' nPosledni starts far above epsilon, so the exit test cannot succeed on its starting
        ' value.
        Dim nPosledni As Double = 100
        Dim epsilon As Double = 0.03
        Dim enthalpieInt As Double
        Dim enthalpieExt As Double
        Dim deltaH() As Double
        Dim nKrokuTokDoTemepratury As Long

        ' Seventeen slots, all zero at first, form a sliding window of the latest U values; early
        ' windows still contain those zeros.
        ReDim deltaH(16)

        nKrokuTokDoTemepratury = 0
        nKroků = 0

        If bVypocetU6946 Then
            'zajistí, že se nebudou stejné pro tinti i text
            If teplotaDole - teplotaNahoře = 0 Then
                ' For a U calculation with equal boundary temperatures, 21 and -15 give a 36 K
                ' difference so the division below is defined.
                teplotaDole = 21
                teplotaNahoře = -15
            End If

        End If

        ' Called after the substitution, so the initial field uses the temperatures that will be
        ' divided by.
        Call PočátečníTeplota()

        ' Equal temperatures would make U a division by zero; this exit applies when bVypocetU6946
        ' is False.
        If teplotaDole - teplotaNahoře = 0 Then Exit Sub

        'chybový stav kdy neminimalizuje a pobliká to mezi dvěma hodnotami
        bUnekonverguje = False


        iterace = 1

        ' The loop has no condition of its own and ends only through Exit Do or Exit Sub.
        Do While 1
            Call BilanceTepla(enthalpieExt, enthalpieInt, nKroků, nPosledni, epsilon, _
                                i, j, kBunky)

            ' Equivalently U = H/((sx/2)(sz/2)ΔT). With both spacings 1, an enthalpy of 9 and ΔT
            ' of 36, U = 4*9/36 = 1.
            If iterace > 5 Then
                'výpočet U6946
                Uint = 1 * System.Math.Abs(4 * enthalpieInt / RoztečKrokví / RoztečLatí / (teplotaDole - teplotaNahoře))
                Uext = 1 * System.Math.Abs(4 * enthalpieExt / RoztečKrokví / RoztečLatí / (teplotaDole - teplotaNahoře))
                U = (Uint + Uext) / 2

                'snaha o výpočet chyby pro U -odchylky od již spočtených bodů minimalizace (kam cunčí a stále se to motá)
                Dim Max, Min As Double
                ' Max and Min are seeded with extreme values before each window entry is handed to
                ' NajdiBunkuSMax_MinHodnotou.
                Max = -10000000
                Min = 100000000
                ' Each pass shifts the window one place toward index 0, dropping the oldest value.
                For k = 0 To 15
                    deltaH(k) = deltaH(k + 1)
                    Call NajdiBunkuSMax_MinHodnotou(deltaH(k), Max, Min, k, k, k, k, k, k, k, k, k)
                Next
                deltaH(16) = U
                ' After For k = 0 To 15 ends, k holds 16, so the newest value goes in with index
                ' 16.
                Call NajdiBunkuSMax_MinHodnotou(deltaH(16), Max, Min, k, k, k, k, k, k, k, k, k)

                'definice chyby je rozdíl mezi deltaU_int a deltaU_Ext plus rozdíly v hodnotách kolem minima
                absDeltaU = System.Math.Abs(Uint - Uext)

                ' An infinite or undefined value here, for instance from a zero spacing (both U
                ' infinite), ends the iteration with U as NaN and one more error counted.
                If absDeltaU = Double.PositiveInfinity OrElse Double.IsNaN(absDeltaU) Then
                    ' Abs leaves no negative infinity, so testing positive infinity and NaN covers
                    ' every non-finite result.
                    errorCounts += 1
                    U = Double.NaN
                    Exit Sub
                End If
                chybaU = System.Math.Abs(Max - Min) + absDeltaU

                ' If chybaU is still too large, epsilon shrinks by 10% per check: 0.03, 0.027,
                ' 0.0243, and so on.
                If nPosledni < epsilon Then
                    'Konvergence podle přírůstků energie končí při...

                    '  *chybaU vychází již na kritériu podle konvergence teplotního pole*
                    If chybaU < nejistotaU Then
                        Exit Do
                    Else
                        'úprava konvergenčního kritéria, protože minimalizace ještě nekonverguje
                        epsilon = epsilon * 0.9
                    End If

                End If

            End If

            'ošetření neproběhlo na optimální hodnotu T
            If iterace > 20000 Then

                Dim odpoved As DialogResult = Windows.Forms.DialogResult.No
                If odpoved = Windows.Forms.DialogResult.Yes Then
                    'vypíná hlášku 20000
                    iterace = 1
                Else
                    ' Past 20000 passes the run ends with one more error counted, and U keeps the
                    ' last value computed.
                    errorCounts += 1
                    Exit Sub
                End If
            End If


            'minimalizace lokálního výpočtového kroku
            Call BilanceTeplaPavouk(nKrokuTokDoTemepratury, nPosledni, epsilon, i, j, kBunky)

            ' BilanceTeplaPavouk runs on every pass, including the first five, before the counter
            ' advances.
            iterace = iterace + 1
        Loop

    End Sub

    ''' <summary>
    ''' Sizes the grid. It derives X and Z column counts from sitX, sitZ and the rafter and batten
    ''' widths, and collects rows layer by layer through DefiniceSítěVrstvy. It then allocates dx,
    ''' dy, dz, Bunka and the per-cell arrays. It returns early, leaving all of these unallocated,
    ''' when the batten width exceeds the gap between battens.
    ''' </summary>
    Private Sub DefiniceSítě(ByVal bVypocetVlhkosti As Boolean, ByVal bVypocetPovrchTeplot As Boolean, ByVal početřádkůmax As Integer)
        ReDim PocetRadkuVrstvy(PocetVrstev)

        If bJsouKrokve Then
            ' The result is stored in an Integer, so it is rounded, then forced odd. With sitX 10,
            ' bKrokve 0.1 and bUrsaMZK 0.8: Max(3.33, 10) = 10, Floor(10/2) = 5, and 2*5+1 = 11.
            PočetSloupcůXKrokve = Math.Max(3 * sitX * bKrokve / (bUrsaMZK + bKrokve), sitX)
            'zajištění lichých kvůli sousednímu bodu a nutnosti bodu ve střihu krokve.
            PočetSloupcůXKrokve = System.Math.Floor(PočetSloupcůXKrokve / 2)
            PočetSloupcůXKrokve = 2 * PočetSloupcůXKrokve + 1
            If bVypocetPovrchTeplot Then
                ' Doubling for surface temperatures makes the count even, for example 11 becomes
                ' 22.
                PočetSloupcůXKrokve = PočetSloupcůXKrokve * 2
            End If

            ' With the same numbers: Max(8.89, 10) = 10, giving 20 columns; the insulation count
            ' is always even.
            PočetSloupcůXUrsa = 2 * CInt(Math.Max(sitX * bUrsaMZK / (bUrsaMZK + bKrokve), sitX))

        Else
            ' Without rafters the X direction has one column with spacing 1, so U is divided by 1
            ' there.
            RoztečKrokví = 1
            bKrokve = 0.2
            bUrsaMZK = RoztečKrokví - bKrokve
            PočetSloupcůXKrokve = 1
            PočetSloupcůXUrsa = 0
        End If

        PočetSloupcůX = PočetSloupcůXKrokve + PočetSloupcůXUrsa
        If dFolieShora > 0 Then
            PočetSloupcůXFolieShora = 3
        Else
            PočetSloupcůXFolieShora = 0
        End If
        ' Adds the two boundary columns; 11 + 20 + 3 foil + 2 gives 36.
        PočetSloupcůX = PočetSloupcůX + PočetSloupcůXFolieShora + 2

        PočetŘádků = 1

        'OK 3 řádky definuje program, 1 účastní se jen horní tepla, tohle dělá ostatní
        If Not bVypocetVlhkosti Then
            ' The foil gets at most one row in a heat-only run and up to početřádkůmax rows when
            ' moisture is calculated.
            DefiniceSítěVrstvy(dFolieShora, PočetŘádkůFolieShora, 3, 1,
                    PočetŘádků, lambdaFolieShora, SdFolieShora / dFolieShora)

        Else
            DefiniceSítěVrstvy(dFolieShora, PočetŘádkůFolieShora, 3, početřádkůmax,
                    PočetŘádků, lambdaFolieShora, SdFolieShora / dFolieShora)
        End If


        If dVzduchMZK > 0 Then
            DefiniceSítěVrstvy(dVzduchMZK, PočetŘádkůVzduchMZK, 5, 20,
                    PočetŘádků, lambdaVzduchMZK, SdVzduchMezery / dVzduchMZK)
            'uděláno nové do 20 je to lepší
            PočetŘádků = PočetŘádků - PočetŘádkůVzduchMZK
            PočetŘádkůVzduchMZK = PočetŘádkůFolieShora + PočetŘádkůVzduchMZK
            PočetŘádků = PočetŘádků + PočetŘádkůVzduchMZK
        End If

        'v liché přidaný řádek splývá s řádkem pod vzduchem
        'OK  'ten aktivní řádek se mi nechce sčítat když je vzduchem aby se to nesčítalo
        DefiniceSítěVrstvy(dUrsaMZK, PočetŘádkůUrsaMZK, 5, početřádkůmax,
                    PočetŘádků, lambdaUrsaMZK, míUrsaMZK)

        ' Without an air gap, the insulation row count absorbs the foil rows in the same way.
        If dVzduchMZK <= 0 Then
            'pokud je bez mezery tak se to mi nechce sčítat
            PočetŘádků = PočetŘádků - PočetŘádkůUrsaMZK
            PočetŘádkůUrsaMZK = PočetŘádkůFolieShora + PočetŘádkůUrsaMZK
            PočetŘádků = PočetŘádků + PočetŘádkůUrsaMZK
        End If


        'vrstvy izolace mezi krokvema
        PočetŘádkůKrokve = PočetŘádkůVzduchMZK + PočetŘádkůUrsaMZK
        For CisloVrstvy = 1 To PocetVrstev
            dUrsaMZL(CisloVrstvy) = 0
            ' FkMaterial 8 layers get no rows here; IniciaceBunek fills in their PocetRadkuVrstvy
            ' entry later.
            If FkMaterialVrstvy(CisloVrstvy) <> 8 Then
                ' In a heat-only run, a layer whose thermal resistance is under 1% of R gets the
                ' coarse setting. With R = 5, a layer 0.02 thick with lambda 1 gives 0.02 < 0.05.
                If TloustkaVrstvy(CisloVrstvy) / lambdaVrstvy(CisloVrstvy) < R * 0.01 And Not bVypocetVlhkosti Then
                    'pokud to je dost vodivý tak je to v pohodě
                    DefiniceSítěVrstvy(TloustkaVrstvy(CisloVrstvy), PocetRadkuVrstvy(CisloVrstvy), 3, 1, PočetŘádků, lambdaVrstvy(CisloVrstvy), míVrstvy(CisloVrstvy))
                Else
                    'obyčejný výpočet
                    DefiniceSítěVrstvy(TloustkaVrstvy(CisloVrstvy), PocetRadkuVrstvy(CisloVrstvy), 5, početřádkůmax, PočetŘádků, lambdaVrstvy(CisloVrstvy), míVrstvy(CisloVrstvy))
                End If
            End If

            If FkMaterialVrstvy(CisloVrstvy) = 9 Then
                dUrsaMZL(CisloVrstvy) = TloustkaVrstvy(CisloVrstvy)
            End If

        Next


        'OK přidaný ten aktivní řádek
        PočetŘádků = PočetŘádků + 1

        'rozměry latí
        If bJsouLate And strDimenzeVypoctu = "3D" Then
            ' Unlike X, this count is not forced odd. It is doubled below when surface
            ' temperatures are needed.
            PočetSloupcůZLatě = Math.Max(3 * sitZ * bLatě / (bUrsaMZL + bLatě), sitZ)

            If bVypocetPovrchTeplot Then
                'aby se vyšetřovalo pod budoucím zdrojem na povrchu, jinak jen polovina toku
                PočetSloupcůZLatě = PočetSloupcůZLatě * 2

            End If

            'v měřítku buněk
            PočetSloupcůZUrsa = 2 * CInt(Math.Max(sitZ * bUrsaMZL / (bUrsaMZL + bLatě), sitZ))
            'v měřítku metrů
            If bLatě > bUrsaMZL Then
                ' Exits before any array is reallocated, so callers must check
                ' chybaVZadavaniHodnot before calling IniciaceBunek.
                SVC.mboxEx(Mess.Messages.msg(191))
                chybaVZadavaniHodnot = True
                Exit Sub
            End If
        Else
            ' In 2D, or without battens, Z collapses to one inner column with spacing 1, so
            ' PočetSloupcůZ becomes 3.
            RoztečLatí = 1
            bLatě = 1
            bUrsaMZL = RoztečLatí - bLatě
            PočetSloupcůZLatě = 1
            PočetSloupcůZUrsa = 0
        End If
        PočetSloupcůZ = PočetSloupcůZLatě + PočetSloupcůZUrsa
        'v tomhle škape, takže tady jsou teprve kraje

        PočetSloupcůZ = PočetSloupcůZ + 2
        ' Each upper bound equals the count, so index 0 is spare; ReDim without Preserve resets
        ' every entry to zero.
        ReDim dx(PočetSloupcůX)
        ReDim dy(PočetŘádků)
        ReDim dz(PočetSloupcůZ)

        ' The 2L operands force the product into Long, so large grids do not overflow Integer.
        pocetBunekSite = (PočetSloupcůX - 2L) * (PočetŘádků - 2L) * (PočetSloupcůZ - 2L)


        ReDim Bunka(PočetŘádků, PočetSloupcůX, PočetSloupcůZ)

        ' These arrays take the same shape as Bunka and start zeroed, or False for the Boolean
        ' array.
        ReDim tlakRovnovazny_Bunka(PočetŘádků, PočetSloupcůX, PočetSloupcůZ)
        ReDim PrirustekVlhkostiBehemKroku_Bunka(PočetŘádků, PočetSloupcůX, PočetSloupcůZ)
        ReDim RoVlhkosti_Bunka(PočetŘádků, PočetSloupcůX, PočetSloupcůZ)
        ReDim bJeSorpcni_Bunka(PočetŘádků, PočetSloupcůX, PočetSloupcůZ)

End Sub

End Class
