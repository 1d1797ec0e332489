Imports System.Threading

Partial Friend Class Hlavni

    'nastavení globálníč proměnných mimo přístup z módu
    Private bNetForMoistIsDefined As Boolean = False
    Public bRedistribuce As Boolean = False
    Public bSorpce As Boolean = False
    Public bZabudVlhkost As Boolean = False
    Private CelkovyPrirustekVlhkostiZaMesic(15) As Double
    Private ZmenaVlhkostiZaMesic(15) As Double

    Private txtVrstvaMaterial(15) As String                        'názvy vrstev stěny nebo sktružku
    Private txtVrstvaD(15) As String                               'tloušťky vrstev stěny nebo skružeku
    Private txtVrstvaLambda(15) As String                          'tepelná vodivost
    Private txtVrstvaMi(15) As String                              'faktor difuzního odporu
    Private txtVrstvaSd(15) As String                              'ekvivalentní difuzní tloušťka
    Private txtVrstvaRo(15) As String                              'objemová hmotnost
    Public pocetRokuCyklu As Integer = 1
    Private material(200) As String                                'názvy materiálů
    Private RoKritickeVlhkosti(50) As Double                       'kritická pro plísně
    Private bJeSopcni(200) As Boolean                              'pokud materiál má sorpční vlastnosti je true

    Public chybaVZadavaniHodnot As Boolean = False
    Private akumulovanaVlhkost(15) As Double
    Private sorpceVlhkosti(15) As Double
    Private graph As String = "3D"
    ' The log: the worker writes it while the form's timer reads it, so it is kept as plain text
    ' (Mono's RichTextBox breaks when its text is read during a write from another thread).
    Public rtbReport As New Label

    Public Structure Tbunka                                        'Struktura pro strecha a stěuny, má jinou strukturu
        Public Teplota As Double
        Public TlakPáry As Double
        Public TlakSytéPáry As Double
        Public PrirustekVlhkostiBehemKroku As Double
        Public RoVlhkosti As Double
        Public RoRovnovazneVlhkosti As Double
        ''' <summary>
        ''' This is a Const, so every cell shares the value 20 and it cannot be set per cell.
        ''' </summary>
        Public Const RoKritickeVlhkosti As Double = 20                 'kritická pro plísně
        Public Lambda As Double
        Public SoučDifVodivosti As Double
        Public Hustota As Double
        Public FkMaterial As Integer
        Public Materiál As String
        Public DifVodivostZleva As Double
        Public DifVodivostZprava As Double
        Public DifVodivostShora As Double
        Public DifVodivostZdola As Double
        Public DifVodivostZevnitř As Double
        Public DifVodivostZvenku As Double
        Public VodivostZleva As Double
        Public VodivostZprava As Double
        Public VodivostShora As Double
        Public VodivostZdola As Double
        Public VodivostZevnitř As Double
        Public VodivostZvenku As Double

        Public bJeSorpcni As Boolean
    End Structure

    ''' <summary>
    ''' Marks which interior cells take part in sorption. With all set, every cell whose material is
    ''' flagged in bJeSopcni is marked; otherwise only cells in row iSorpcni. Indices run from 2 to
    ''' count minus 1, so border cells keep whatever they held before.
    ''' </summary>
    Private Sub IniciaceSorpcnichBunek(all As Boolean, ByVal iSorpcni As Integer, ByRef YSorpcni As Double)
        YSorpcni = 0

        For i As Integer = 2 To PočetŘádků - 1
            For k As Integer = 2 To PočetSloupcůZ - 1
                For j As Integer = 2 To PočetSloupcůX - 1
                    ' Reset first so marks from an earlier call do not survive when the row or
                    ' mode changes.
                    bJeSorpcni_Bunka(i, j, k) = False

                    If bJeSopcni(Bunka(i, j, k).FkMaterial) = True Then
                        If all = True Then
                            bJeSorpcni_Bunka(i, j, k) = True
                        ElseIf i = iSorpcni Then
                            bJeSorpcni_Bunka(i, j, k) = True
                        End If
                    End If
                Next
            Next
            ' Cell (i,2,2) stands for the whole row. Each row's thickness is added once, whatever
            ' all or iSorpcni say. With rows 3 and 4 sorptive and dy 0.05 and 0.1, YSorpcni
            ' becomes 0.15.
            If bJeSopcni(Bunka(i, 2, 2).FkMaterial) = True Then       'existují sopcni materiály na vstupu u bunky[i,2,2] musí existovat logicky
                YSorpcni = YSorpcni + dy(i)
            End If
        Next

    End Sub

    Public Class SoundClass                                        'Hraní zvuku při dokončení simulace kroku
        Public Declare Auto Function PlaySound Lib "winmm.dll" (ByVal name As String, ByVal hmod As Integer, ByVal flags As Integer) As Integer
        Public Const SND_SYNC As Integer = 0
        Public Const SND_ASYNC As Integer = 1
        Public Const SND_FILENAME As Integer = &H20000
        Public Const SND_RESOURCE As Integer = &H40004
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub PlaySoundFile(ByVal filename As String)
            ' SND_ASYNC returns at once without waiting for the sound to end. SND_FILENAME makes
            ' filename a file path.
            PlaySound(filename, 0, SND_ASYNC Or SND_FILENAME)
        End Sub
    End Class

    Public U6946 As Double = 0, U6946Kor As Double = 0
    Public chybaAkumVlhkosti(14) As Double
    Public roVlhkostiKrokve13788(14) As Double
    Public vlhkostKrokve(14) As Double
    Public PřírůstekVlhkostiZaMěsícNetto13788(14) As Double
    Public kondenzace730540(1) As Double
    Public KondenzátZaMěsícNetto13788(14) As Double
    Public kondenzaceZaDenVypoctoveHodnoty As Double = 0
    Public chybaVlhkostiArray(14) As Double
    Public potencialOdparu730540(1) As Double
    Public minTeplotaPovrchu_Navrhove As Double = 100
    Public minTeplotaPovrchu_13788(14) As Double
    Public MaxVlhkost(15) As Double
#Region "Try/Catch"
    Public Sub New()

        'Specifies the method to be called for the ThreadException event.
        Dim thrExceptionHandler As New ThreadExceptionHandler
        ' Every new instance adds one more handler for unhandled exceptions on the UI thread.
        AddHandler Application.ThreadException, New ThreadExceptionEventHandler(AddressOf thrExceptionHandler.Application_ThreadException)
    End Sub
    Private cLockObject As New ClassUF
#End Region

End Class
