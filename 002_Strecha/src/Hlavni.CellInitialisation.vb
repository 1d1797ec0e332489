' Sets up the starting cell grid for a layered construction and then its initial temperatures.
' Bunka is indexed as (row, X column, Z column), and dx, dy and dz hold the cell sizes along each
' axis. Each layer routine sets cell sizes for its span, fills material properties, and writes
' code 27 with zero Lambda and SoučDifVodivosti into the side columns 1 and PočetSloupcůX. Layer
' routines take the first row ByRef and advance it, so calling them in turn stacks layers
' downward. DefiniceSítěVrstvy sizes a layer beforehand, and PočátečníTeplota reads the filled
' Lambda, dy and FkMaterial values.
Option Explicit On
Option Strict Off

Imports System
Imports System.Math
Imports DAO
Imports System.Windows.Forms
Partial Friend Class Hlavni

    ''' <summary>
    ''' Fills the rafter band for every interior Z column. Rafter columns 2..PočetSloupcůXKrokve+1
    ''' hold the top foil rows over the rafter rows. The next PočetSloupcůXFolieShora columns hold
    ''' foil over that same depth. The remaining interior columns stack air, Ursa and lower foil
    ''' rows.
    ''' </summary>
    Private Sub IniciaceKrokve( _
                                    ByRef PrvníŘádek As Integer, _
                                    ByVal PočetŘádků As Integer, _
                                    ByVal vypocetVlhkosti As Boolean, _
                                    ByVal bZabudVlhkost As Boolean)
        'vrstva se krokví PRIPRAVA KROKVE
        Dim a, e, h As Integer
        Dim i As Double
        Dim ZjemneniPovrchu As Double = 1
        Dim GS As Double
        GS = 3.2
        ' The refinement is 98 when moisture is computed and 4 otherwise, and it is passed to
        ' every spacing call below.
        If vypocetVlhkosti = True Then
            ZjemneniPovrchu = 98
        Else
            ZjemneniPovrchu = 4
        End If
        ' X spacing of the foil columns beside the rafter starts at PočetSloupcůXKrokve + 2,
        ' because column 1 is the boundary and the rafter takes columns 2..PočetSloupcůXKrokve+1.
        ZjemneniOkraju(PočetSloupcůXKrokve + 2, PočetSloupcůXFolieShora, dFolieShora, 3.2, ZjemneniPovrchu, dx)

        If vypocetVlhkosti = True Then
            ZjemneniPovrchu = 98
        Else
            ZjemneniPovrchu = 4
        End If
        YesNo = Windows.Forms.DialogResult.No
        If YesNo = Windows.Forms.DialogResult.Yes Then
            ZjemniPovrchy(2, PočetSloupcůXKrokve, bKrokve / 2, GS, ZjemneniPovrchu, dx)
            Beep()
        Else
            ' Rafter columns are spaced over half of bKrokve, starting from column 2.
            ZjemneniOkraje(2, PočetSloupcůXKrokve, bKrokve / 2, GS, ZjemneniPovrchu, dx, False)
        End If
        ' Row spacing for the air rows below the top foil; both the count and the thickness leave
        ' out the foil. For example, 10 air rows with 3 foil rows give 7 rows starting at
        ' PrvníŘádek + 3.
        ZjemneniOkraje(PrvníŘádek + PočetŘádkůFolieShora, _
        PočetŘádkůVzduchMZK - PočetŘádkůFolieShora, _
        dVzduchMZK - dFolieShora, _
        GS, _
        ZjemneniPovrchu, _
        dy, _
        True)

        ' When air rows exist, the Ursa spacing starts right after them. Otherwise it starts after
        ' the top foil, with dFolieShora taken off its thickness.
        If PočetŘádkůVzduchMZK > 0 Then
            ZjemneniOkraju(PrvníŘádek + PočetŘádkůVzduchMZK, PočetŘádkůUrsaMZK, dUrsaMZK, GS, ZjemneniPovrchu, dy)
        ElseIf YesNo = Windows.Forms.DialogResult.Yes Then
            ZjemniPovrchy(PrvníŘádek + PočetŘádkůFolieShora, PočetŘádkůUrsaMZK - PočetŘádkůFolieShora, dUrsaMZK - dFolieShora, GS, ZjemneniPovrchu, dy)
        Else
            ZjemneniOkraju(PrvníŘádek + PočetŘádkůFolieShora, PočetŘádkůUrsaMZK - PočetŘádkůFolieShora, dUrsaMZK - dFolieShora, GS, ZjemneniPovrchu, dy)
        End If

        If vypocetVlhkosti = True Then
            ZjemneniPovrchu = 98
        Else
            ZjemneniPovrchu = 4
        End If
        ' X spacing of the outer bay, which begins after the rafter and side-foil columns and
        ' spans half of bUrsaMZK.
        ZjemneniOkraje(PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2, PočetSloupcůXUrsa, bUrsaMZK / 2, 3.2, ZjemneniPovrchu, dx, True)
        ' Row spacing of the top foil rows, starting at PrvníŘádek.
        ZjemneniOkraju(PrvníŘádek, PočetŘádkůFolieShora, dFolieShora, 3.2, ZjemneniPovrchu, dy)

        'Krokev
        FkMaterial = 12
        ' RoKritickeVlhkosti, bJeSopcni and material are indexed by the FkMaterial codes that the
        ' loops below write into cells. Code 12 goes with the FolieShora fill, 15 with the rafter
        ' and 14 with Ursa, matching messages 224 to 226.
        RoKritickeVlhkosti(FkMaterial) = Tbunka.RoKritickeVlhkosti
        bJeSopcni(FkMaterial) = False
        material(FkMaterial) = Mess.msg(224)

        FkMaterial = 15
        RoKritickeVlhkosti(FkMaterial) = Tbunka.RoKritickeVlhkosti
        ' Of the codes set here, only 15 is marked True in bJeSopcni.
        bJeSopcni(FkMaterial) = True
        material(FkMaterial) = Mess.msg(225)

        FkMaterial = 14
        RoKritickeVlhkosti(FkMaterial) = Tbunka.RoKritickeVlhkosti
        bJeSopcni(FkMaterial) = False
        material(FkMaterial) = Mess.msg(226)

        FkMaterial = 13
        ' Codes 13, 6, 2 and 33 all get zero critical moisture and the StateVzduchMZK name, so
        ' each of these values of FkVzduchMZK already has a table entry.
        RoKritickeVlhkosti(FkMaterial) = 0
        bJeSopcni(FkMaterial) = False
        material(FkMaterial) = StateVzduchMZK

        FkMaterial = 6
        RoKritickeVlhkosti(FkMaterial) = 0
        bJeSopcni(FkMaterial) = False
        material(FkMaterial) = StateVzduchMZK

        FkMaterial = 2
        RoKritickeVlhkosti(FkMaterial) = 0
        bJeSopcni(FkMaterial) = False
        material(FkMaterial) = StateVzduchMZK

        FkMaterial = 33
        RoKritickeVlhkosti(FkMaterial) = 0
        bJeSopcni(FkMaterial) = False
        material(FkMaterial) = StateVzduchMZK
        'další vrstvy
        For h = 2 To PočetSloupcůZ - 1
            ' Top foil rows in the rafter columns. The enclosing loop repeats the whole fill for
            ' each Z column 2..PočetSloupcůZ-1.
            For a = PrvníŘádek To PrvníŘádek + PočetŘádkůFolieShora - 1           'vrstvy od krokve však dolu
                For e = 2 To PočetSloupcůXKrokve + 1
                    Bunka(a, e, h).Materiál = Mess.msg(224)
                    Bunka(a, e, h).Lambda = lambdaFolieShora
                    Bunka(a, e, h).Hustota = HustotaFolieShora
                    Bunka(a, e, h).RoVlhkosti = 0
                    Me.RoVlhkosti_Bunka(a, e, h) = 0
                    Bunka(a, e, h).SoučDifVodivosti = SoučDifVodivostiFolieShora
                    FkMaterial = 12
                    Bunka(a, e, h).FkMaterial = FkMaterial
                Next e
            Next a
            For a = PrvníŘádek + PočetŘádkůFolieShora To PrvníŘádek + PočetŘádkůFolieShora + PočetŘádkůKrokve - 1         'vrstvy se krokví od strešniho plaste dolu
                For e = 2 To PočetSloupcůXKrokve + 1
                    Bunka(a, e, h).Materiál = Mess.msg(225)
                    Bunka(a, e, h).Lambda = lambdaKrokev
                    Bunka(a, e, h).Hustota = HustotaKrokev
                    ' Built-in moisture is density times moisture content, for example 450 * 0.15
                    ' = 67.5. It is written to both the cell and Me.RoVlhkosti_Bunka, which are
                    ' kept equal.
                    If bZabudVlhkost = True Then
                        Bunka(a, e, h).RoVlhkosti = HustotaKrokev * vlhkostKrokev
                        Me.RoVlhkosti_Bunka(a, e, h) = HustotaKrokev * vlhkostKrokev
                    Else
                        Bunka(a, e, h).RoVlhkosti = 0
                        Me.RoVlhkosti_Bunka(a, e, h) = 0
                    End If
                    Bunka(a, e, h).SoučDifVodivosti = SoučDifVodivostiKrokev
                    Bunka(a, e, h).FkMaterial = 15
                Next e
            Next a
            ' The side columns get zero Lambda and SoučDifVodivosti over the foil plus rafter
            ' rows. PočátečníTeplota skips zero-Lambda cells in its sums and never marches these
            ' columns.
            For a = PrvníŘádek To PrvníŘádek + PočetŘádkůFolieShora + PočetŘádkůKrokve - 1         'adiabiatické okraje
                Bunka(a, 1, h).Materiál = "q=0"
                Bunka(a, 1, h).FkMaterial = 27
                Bunka(a, PočetSloupcůX, h).Materiál = "q=0"
                Bunka(a, PočetSloupcůX, h).FkMaterial = 27
                Bunka(a, PočetSloupcůX, h).Lambda = 0
                Bunka(a, PočetSloupcůX, h).SoučDifVodivosti = 0
                Bunka(a, 1, h).Lambda = 0
                Bunka(a, 1, h).SoučDifVodivosti = 0
                ' Side-foil columns cover the full depth of the rafter column, from PrvníŘádek
                ' through the last rafter row.
                For e = PočetSloupcůXKrokve + 2 To PočetSloupcůXKrokve + 1 + PočetSloupcůXFolieShora        'folie od konstruckce smerem kde neni krokev
                    Bunka(a, e, h).Materiál = Mess.msg(224)
                    Bunka(a, e, h).Lambda = lambdaFolieShora
                    Bunka(a, e, h).Hustota = HustotaFolieShora
                    Bunka(a, e, h).RoVlhkosti = 0
                    Me.RoVlhkosti_Bunka(a, e, h) = 0
                    Bunka(a, e, h).SoučDifVodivosti = SoučDifVodivostiFolieShora
                    Bunka(a, e, h).FkMaterial = 12
                Next e
            Next a
            ' Air cells get only a name, Lambda, SoučDifVodivosti and code FkVzduchMZK; their
            ' density and moisture are not written here.
            For a = PrvníŘádek To PrvníŘádek + PočetŘádkůVzduchMZK - 1   'vrstvy vzduchu mezi  folii a ursou

                For e = PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2 To PočetSloupcůX - 1
                    Bunka(a, e, h).Materiál = StateVzduchMZK
                    Bunka(a, e, h).Lambda = lambdaVzduchMZK
                    Bunka(a, e, h).SoučDifVodivosti = SoučDifVodivostiVzduchu
                    Bunka(a, e, h).FkMaterial = FkVzduchMZK
                Next e
            Next a
            ' Lambda = 1 / i * d / 2 = 4 * d, so each edge half-cell has resistance (d / 2) /
            ' Lambda = 0.125 whatever its size. For example, dy 0.02 gives Lambda 0.08.
            i = 1 / 8
            ' Only codes 13 and 6 get this edge treatment, and PočátečníTeplota treats the same
            ' two codes as the ventilated gap.
            If FkVzduchMZK = 13 Or FkVzduchMZK = 6 Then
                For e = PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2 To PočetSloupcůX - 1
                    Bunka(PrvníŘádek, e, h).Lambda = 1 / i * (dy(PrvníŘádek) / 2)
                    ' SoučDifVodivosti grows in step with the cell size, so d / SoučDifVodivosti
                    ' is the same for every edge cell. For example, dy 0.02 gives 3.7648e-10.
                    Bunka(PrvníŘádek + PočetŘádkůVzduchMZK - 1, e, h).SoučDifVodivosti _
                            = 18.824 * 10 ^ -9 * dy(PrvníŘádek + PočetŘádkůVzduchMZK - 1)
                    Bunka(PrvníŘádek + PočetŘádkůVzduchMZK - 1, e, h).Lambda _
                            = 1 / i * (dy(PrvníŘádek + PočetŘádkůVzduchMZK - 1) / 2)
                    Bunka(PrvníŘádek, e, h).SoučDifVodivosti = 18.824 * 10 ^ -9 * dy(PrvníŘádek)
                Next e
                ' Every air row in the first air column, next to the side foil, takes its Lambda
                ' from dx and its SoučDifVodivosti from dy.
                For a = PrvníŘádek To PrvníŘádek + PočetŘádkůVzduchMZK - 1
                    Bunka(a, PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2, h).Lambda _
                            = 1 / i * (dx(PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2) / 2)
                    Bunka(a, PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2, h).SoučDifVodivosti = 18.824 * 10 ^ -9 * dy(a)
                Next a
                ' The two corner cells take the smaller of the X-based and Y-based values,
                ' overriding the loops above. For example, dx 0.01 and dy 0.02 give Min(0.04,
                ' 0.08) = 0.04.
                Bunka(PrvníŘádek, PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2, h).Lambda _
                = System.Math.Min(1 / i * (dx(PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2) / 2), 1 / i * (dy(PrvníŘádek) / 2))
                Bunka(PrvníŘádek + PočetŘádkůVzduchMZK - 1, PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2, h).Lambda _
                = System.Math.Min(1 / i * (dx(PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2) / 2), 1 / i * (dy(PrvníŘádek + PočetŘádkůVzduchMZK - 1) / 2))
                Bunka(PrvníŘádek, PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2, h).SoučDifVodivosti = 18.824 * 10 ^ -9 * dy(PrvníŘádek)
                Bunka(PrvníŘádek + PočetŘádkůVzduchMZK - 1, PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2, h).SoučDifVodivosti = 18.824 * 10 ^ -9 * dy(PrvníŘádek + PočetŘádkůVzduchMZK - 1)
            End If

            ' Ursa rows follow directly below the air rows, in the outer bay columns only.
            For a = PrvníŘádek + PočetŘádkůVzduchMZK To PrvníŘádek + PočetŘádkůVzduchMZK + PočetŘádkůUrsaMZK - 1              'vrstvy Ursy
                For e = PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2 To PočetSloupcůX - 1
                    Bunka(a, e, h).Materiál = Mess.msg(226)
                    Bunka(a, e, h).Lambda = lambdaUrsaMZK
                    Bunka(a, e, h).Hustota = HustotaUrsaMZK
                    If bZabudVlhkost = True Then
                        Bunka(a, e, h).RoVlhkosti = HustotaUrsaMZK * vlhkostUrsaMZK
                        Me.RoVlhkosti_Bunka(a, e, h) = HustotaUrsaMZK * vlhkostUrsaMZK
                    Else
                        Bunka(a, e, h).RoVlhkosti = 0
                        Me.RoVlhkosti_Bunka(a, e, h) = 0
                    End If
                    Bunka(a, e, h).SoučDifVodivosti = SoučDifVodivostiUrsaMZK
                    Bunka(a, e, h).FkMaterial = 14
                Next e
            Next a

            ' Lower foil row spacing uses 98 whatever vypocetVlhkosti is, and this call repeats
            ' for each h with the same arguments.
            ZjemneniOkraju(PrvníŘádek + PočetŘádkůVzduchMZK + PočetŘádkůUrsaMZK, PočetŘádkůFolieShora, dFolieShora, 3.2, 98, dy)      'vrstvy folie od Ursy dolu
            For a = PrvníŘádek + PočetŘádkůVzduchMZK + PočetŘádkůUrsaMZK To PrvníŘádek + PočetŘádkůVzduchMZK + PočetŘádkůUrsaMZK + PočetŘádkůFolieShora - 1

                For e = PočetSloupcůXKrokve + PočetSloupcůXFolieShora + 2 To PočetSloupcůX - 1
                    Bunka(a, e, h).Materiál = Mess.msg(224)
                    Bunka(a, e, h).Lambda = lambdaFolieShora
                    Bunka(a, e, h).Hustota = HustotaFolieShora
                    Bunka(a, e, h).RoVlhkosti = 0
                    Me.RoVlhkosti_Bunka(a, e, h) = 0
                    Bunka(a, e, h).SoučDifVodivosti = SoučDifVodivostiFolieShora
                    Bunka(a, e, h).FkMaterial = 12
                Next e
            Next a
        Next h
        ' The row cursor advances by the depth of the outer stack: air plus Ursa plus lower foil
        ' rows.
        PrvníŘádek = PrvníŘádek + PočetŘádkůVzduchMZK + PočetŘádkůUrsaMZK + PočetŘádkůFolieShora
    End Sub

    ''' <summary>
    ''' Fills one batten layer across all interior X columns. In Z, the first PočetSloupcůZLatě
    ''' interior columns hold batten and the rest hold Ursa, with properties taken from arrays
    ''' indexed by CisloVrstvy. Here h is the row, a the X column and e the Z column.
    ''' </summary>
    Private Sub IniciaceLate(ByRef prvníŘádekVrstvy As Integer, _
                                    ByVal PočetŘádkůVrstvy As Integer, _
                                    ByVal dVrstvy As Double, _
                                    ByVal VypocetVlhkosti As Boolean, _
                                    ByVal bZabudVlhkost As Boolean)
        'definice vertikálních souřadnic
        Dim ZjemneniPovrchu As Double
        Dim a, e, h As Integer
        If VypocetVlhkosti = True Then
            ZjemneniPovrchu = 98
        Else
            ZjemneniPovrchu = 4
        End If
        ' Rows use refinement 98 or 4, while both Z spacing calls below use 50 or 4.
        ZjemneniOkraju(prvníŘádekVrstvy, PočetŘádkůVrstvy, dVrstvy, 3.2, ZjemneniPovrchu, dy)
        'definice horizontálních souřadnic
        If VypocetVlhkosti = True Then
            ZjemneniPovrchu = 50
        Else
            ZjemneniPovrchu = 4
        End If
        ' Batten Z columns are spaced from column 2 over half of bLatě, and Ursa Z columns from
        ' PočetSloupcůZLatě + 2 over half of bUrsaMZL.
        ZjemneniOkraje(2, PočetSloupcůZLatě, bLatě / 2, 3.2, ZjemneniPovrchu, dz, False)
        If VypocetVlhkosti = True Then
            ZjemneniPovrchu = 50
        Else
            ZjemneniPovrchu = 4
        End If
        ZjemneniOkraje(PočetSloupcůZLatě + 2, PočetSloupcůZUrsa, bUrsaMZL / 2, 3.2, ZjemneniPovrchu, dz, True)

        FkMaterial = 16
        RoKritickeVlhkosti(FkMaterial) = Tbunka.RoKritickeVlhkosti
        ' In "2D", vlhkostLat(CisloVrstvy) is zeroed before the fill, so batten cells get zero
        ' built-in moisture even when bZabudVlhkost is True. Any other value shows message 229 and
        ' carries on. Cells are always named Mess.msg(227), while the table entry gets 228 in 2D.
        Select Case strDimenzeVypoctu
            Case "3D"
                bJeSopcni(16) = False
                material(FkMaterial) = Mess.msg(227)
            Case "2D"
                bJeSopcni(16) = False
                vlhkostLat(CisloVrstvy) = 0 : material(FkMaterial) = Mess.msg(228)
            Case Else
                SVC.mboxEx(Mess.msg(229))
        End Select

        FkMaterial = 17
        RoKritickeVlhkosti(FkMaterial) = Tbunka.RoKritickeVlhkosti
        bJeSopcni(FkMaterial) = False
        material(FkMaterial) = Mess.msg(230)

        For h = prvníŘádekVrstvy To prvníŘádekVrstvy + PočetŘádkůVrstvy - 1
            'definice adiabatizkýc čar Left a Right
            For e = 2 To PočetSloupcůZ - 1
                Bunka(h, 1, e).Materiál = "q=0"
                Bunka(h, 1, e).FkMaterial = 27
                Bunka(h, PočetSloupcůX, e).Materiál = "q=0"
                Bunka(h, PočetSloupcůX, e).FkMaterial = 27
                Bunka(h, PočetSloupcůX, e).Lambda = 0
                Bunka(h, PočetSloupcůX, e).SoučDifVodivosti = 0
                Bunka(h, 1, e).Lambda = 0
                Bunka(h, 1, e).SoučDifVodivosti = 0
            Next e
            'definice laťové vrstvy a Ursy
            For e = 2 To PočetSloupcůZLatě + 1                                             'oblast latĚ
                For a = 2 To PočetSloupcůX - 1
                    Bunka(h, a, e).Materiál = Mess.msg(227)
                    Bunka(h, a, e).Lambda = lambdaLat(CisloVrstvy)
                    Bunka(h, a, e).Hustota = HustotaLat(CisloVrstvy)
                    If bZabudVlhkost = True Then
                        Bunka(h, a, e).RoVlhkosti = HustotaLat(CisloVrstvy) * vlhkostLat(CisloVrstvy)
                        Me.RoVlhkosti_Bunka(h, a, e) = HustotaLat(CisloVrstvy) * vlhkostLat(CisloVrstvy)
                    Else
                        Bunka(h, a, e).RoVlhkosti = 0
                        Me.RoVlhkosti_Bunka(h, a, e) = 0
                    End If
                    Bunka(h, a, e).SoučDifVodivosti = SoučDifVodivostiLat(CisloVrstvy)
                    Bunka(h, a, e).FkMaterial = 16
                Next a
            Next e

            ' The Ursa region runs from the first Z column after the batten up to PočetSloupcůZ -
            ' 1.
            For e = PočetSloupcůZLatě + 2 To PočetSloupcůZ - 1                             'oblast Ursy
                For a = 2 To PočetSloupcůX - 1
                    Bunka(h, a, e).Materiál = Mess.msg(230)
                    Bunka(h, a, e).Lambda = lambdaUrsaMZL(CisloVrstvy)
                    Bunka(h, a, e).Hustota = HustotaUrsaMZL(CisloVrstvy)
                    If bZabudVlhkost = True Then
                        Bunka(h, a, e).RoVlhkosti = HustotaUrsaMZL(CisloVrstvy) * vlhkostUrsaMZL(CisloVrstvy)
                        Me.RoVlhkosti_Bunka(h, a, e) = HustotaUrsaMZL(CisloVrstvy) * vlhkostUrsaMZL(CisloVrstvy)
                    Else
                        Bunka(h, a, e).RoVlhkosti = 0
                        Me.RoVlhkosti_Bunka(h, a, e) = 0
                    End If
                    Bunka(h, a, e).SoučDifVodivosti = SoučDifVodivostiUrsaMZL(CisloVrstvy)
                    Bunka(h, a, e).FkMaterial = 17
                Next a
            Next e
        Next h
        prvníŘádekVrstvy = prvníŘádekVrstvy + PočetŘádkůVrstvy
    End Sub

    ''' <summary>
    ''' Sets the starting temperature of each interior (X, Z) column. Cells with codes 26 or 36 take
    ''' teplotaNahoře, 25 or 35 take teplotaDole, and 6 or 13 take teplotaVetraneMezery. All other
    ''' cells are interpolated by thermal resistance, marching down from row 1.
    ''' </summary>
    Private Sub PočátečníTeplota()
        Dim spadTeploty, teplotaKonce As Double
        Dim l, m, h As Integer
        Dim Sum1lambda As Double = 0
        Dim Sum2lambda As Double = 0
        Dim i As Integer

        For h = 2 To PočetSloupcůZ - 1
            For m = 2 To PočetSloupcůX - 1
                ' Both sums start at half the combined resistance of the first and last rows, and
                ' they are reset for each column.
                Sum1lambda = (dy(PočetŘádků) / Bunka(PočetŘádků, m, h).Lambda + dy(1) / Bunka(1, m, h).Lambda) / 2
                Sum2lambda = (dy(PočetŘádků) / Bunka(PočetŘádků, m, h).Lambda + dy(1) / Bunka(1, m, h).Lambda) / 2
                ' After the next loop, i holds the last row with gap code 6 or 13, or stays 0 if
                ' the column has no gap.
                i = 0
                For l = 1 To PočetŘádků                        'určení polohy ventilované vrstvy a průměrné lambdy od vrchu do ventilační mezery a dolu do ní
                    FkMaterial = Bunka(l, m, h).FkMaterial
                    Select Case FkMaterial
                        Case 26, 36
                            Bunka(l, m, h).Teplota = teplotaNahoře
                        Case 25, 35
                            Bunka(l, m, h).Teplota = teplotaDole
                        Case 6, 13
                            Bunka(l, m, h).Teplota = teplotaVetraneMezery : i = l
                        Case Else
                    End Select
                Next l
                For l = 1 To PočetŘádků                        'výpočet ekvivalentních tepelných odporů nad a pod ventilací
                    FkMaterial = Bunka(l, m, h).FkMaterial
                    Select Case FkMaterial
                        Case 6, 13, 25, 26, 35, 36

                        Case Else
                            ' Rows at or above i - PočetŘádkůVzduchMZK count toward Sum1lambda,
                            ' and rows below i count toward Sum2lambda. With i = 0 every row goes
                            ' to Sum2lambda, and zero-Lambda cells are left out.
                            If l <= i - PočetŘádkůVzduchMZK And Bunka(l, m, h).Lambda <> 0 Then Sum1lambda = Sum1lambda + dy(l) / Bunka(l, m, h).Lambda
                            If l > i And Bunka(l, m, h).Lambda <> 0 Then Sum2lambda = Sum2lambda + dy(l) / Bunka(l, m, h).Lambda
                    End Select
                Next l
                ' Row 1 must already have a temperature from the first loop, because each row adds
                ' to the temperature of the row above it.
                For l = 2 To PočetŘádků - 1                    'výpočet počátečního teplotního pole
                    FkMaterial = Bunka(l, m, h).FkMaterial
                    Select Case FkMaterial
                        Case 25, 26, 35, 36
                            'nic
                        Case 6, 13
                            'nic
                        Case Else
                            ' Above the gap, the march runs from teplotaNahoře to the gap
                            ' temperature. For example, -5 to 5 with Sum1lambda 2 gives 5 degrees
                            ' per unit of resistance. Rows equal to i are gap cells and were
                            ' skipped by the Case.
                            If l < i Then
                                teplotaKonce = teplotaDole
                                If i <> 0 Then teplotaKonce = teplotaVetraneMezery
                                spadTeploty = (teplotaKonce - teplotaNahoře) / Sum1lambda
                                ' spadTeploty is the temperature drop per unit of resistance. Example
                                ' with no gap (so the branch below runs): teplotaNahoře -10,
                                ' teplotaDole 20 and Sum2lambda 2.5 give 12. Two neighbours with
                                ' dy / Lambda of 0.1 each then add 12 * (0.05 + 0.05) = 1.2.
                                Bunka(l, m, h).Teplota = spadTeploty * (dy(l - 1) / Bunka(l - 1, m, h).Lambda / 2 + dy(l) / Bunka(l, m, h).Lambda / 2) + Bunka(l - 1, m, h).Teplota
                            End If
                            ' Below the gap, the march starts from the gap cell at row i, which
                            ' already holds teplotaVetraneMezery. Without a gap it runs from
                            ' teplotaNahoře.
                            If l > i Then
                                teplotaKonce = teplotaNahoře
                                If i <> 0 Then teplotaKonce = teplotaVetraneMezery
                                spadTeploty = (teplotaDole - teplotaKonce) / Sum2lambda
                                Bunka(l, m, h).Teplota = spadTeploty * (dy(l - 1) / Bunka(l - 1, m, h).Lambda / 2 + dy(l) / Bunka(l, m, h).Lambda / 2) + Bunka(l - 1, m, h).Teplota
                            End If
                    End Select
                Next l
            Next m
        Next h
    End Sub

    ''' <summary>
    ''' Fills a rectangular layer over the given rows and X columns for every interior Z column with
    ''' a single material. The FkMaterial parameter shadows the class field of the same name. The
    ''' row cursor returns advanced by PočetŘádkůVrstvy.
    ''' </summary>
    Private Sub IniciaceVrstvy(ByRef PrvníŘádekVrstvy As Integer, _
                                    ByVal PočetŘádkůVrstvy As Integer, _
                                    ByVal PrvniSloupecVrstvyX As Integer, _
                                    ByVal PocetSloupcuVrstvyX As Integer, _
                                    ByVal FkMaterial As Integer, _
                                    ByVal Materiál As String, _
                                    ByVal Lambda As Double, _
                                    ByVal SoučDifVodivosti As Double, _
                                    ByVal dVrstvy As Double, _
                                    ByVal Hustota As Double, _
                                    ByVal Vlhkost As Double, _
                                    ByVal ZjemneniPovrchu As Double, _
                                    ByVal strmostZjemneni As Double, _
                                    ByVal bZabudVlhkost As Boolean)

        Dim i, m, n As Integer

        ' Row spacing for the layer uses the caller's steepness and refinement, not a fixed 3.2.
        ZjemneniOkraju(PrvníŘádekVrstvy, PočetŘádkůVrstvy, dVrstvy, strmostZjemneni, ZjemneniPovrchu, dy)
        For n = 2 To PočetSloupcůZ - 1
            For i = PrvníŘádekVrstvy To PrvníŘádekVrstvy + PočetŘádkůVrstvy - 1 'naplnění parametrů, adiabatizkých čar a počáteční teploty
                ' The side columns are marked on every row of the layer, whatever X range the
                ' material covers.
                Bunka(i, 1, n).Materiál = "q=0"
                Bunka(i, PočetSloupcůX, n).Materiál = "q=0"
                Bunka(i, PočetSloupcůX, n).Lambda = 0
                Bunka(i, 1, n).Lambda = 0
                Bunka(i, 1, n).SoučDifVodivosti = 0
                Bunka(i, PočetSloupcůX, n).SoučDifVodivosti = 0
                Bunka(i, 1, n).FkMaterial = 27
                Bunka(i, PočetSloupcůX, n).FkMaterial = 27

                For m = PrvniSloupecVrstvyX To PrvniSloupecVrstvyX + PocetSloupcuVrstvyX - 1
                    Bunka(i, m, n).FkMaterial = FkMaterial
                    Bunka(i, m, n).Materiál = Materiál
                    Bunka(i, m, n).Lambda = Lambda
                    Bunka(i, m, n).Hustota = Hustota
                    ' With bZabudVlhkost, the cell and Me.RoVlhkosti_Bunka both get Hustota *
                    ' Vlhkost; otherwise both get 0.
                    If bZabudVlhkost = True Then
                        Bunka(i, m, n).RoVlhkosti = Hustota * Vlhkost
                        Me.RoVlhkosti_Bunka(i, m, n) = Hustota * Vlhkost
                    Else
                        Bunka(i, m, n).RoVlhkosti = 0
                        Me.RoVlhkosti_Bunka(i, m, n) = 0
                    End If
                    Bunka(i, m, n).SoučDifVodivosti = SoučDifVodivosti
                Next m
            Next i
        Next n
        PrvníŘádekVrstvy = PrvníŘádekVrstvy + PočetŘádkůVrstvy
    End Sub

    ''' <summary>
    ''' Picks an odd row count for one layer and adds it to the running total PočetŘádků.
    ''' </summary>
    Private Sub DefiniceSítěVrstvy(ByVal TloustkaVrstvy As Double, ByRef PočetŘádkůVrstvy As Integer, ByVal MinimálníPočetŘádků As Integer, ByVal maximálníPočetřádků As Integer, ByRef PočetŘádků As Integer, ByVal lambdaVrstvy As Double, ByVal míVrstvy As Double)
        Dim i As Double

        If TloustkaVrstvy > 0 Then                                                        'nastavení zjemnění dělení vrstev a vzduchů
            ' The target cell size is the smaller of the thermal-resistance and diffusion-based
            ' sizes, capped at the thickness. If it is zero or negative, the whole thickness is
            ' used.
            i = System.Math.Min(CelkovyOdpor * lambdaVrstvy / sitY, CelkovaSd / míVrstvy / sitY)
            i = System.Math.Min(i, TloustkaVrstvy)
            If i <= 0 Then i = TloustkaVrstvy
            ' The count is clamped between the minimum and maximum, and the assignment to Integer
            ' rounds, with halves going to even. For example, 0.1 / 0.015 = 6.67 becomes 7.
            PočetŘádkůVrstvy = System.Math.Max(TloustkaVrstvy / i, MinimálníPočetŘádků) : PočetŘádkůVrstvy = System.Math.Min(PočetŘádkůVrstvy, maximálníPočetřádků)
            ' Halving, flooring and then doubling plus one makes any count odd. 7 stays 7, 6
            ' becomes 7, and an even maximum of 10 yields 11.
            PočetŘádkůVrstvy = System.Math.Floor(PočetŘádkůVrstvy / 2)      'aby byly pocty rádku vyrovnane ciselne vzdy ve stredu vrsteev
            PočetŘádkůVrstvy = 2 * PočetŘádkůVrstvy + 1
            i = TloustkaVrstvy / PočetŘádkůVrstvy
        Else
            ' A layer with zero or negative thickness gets no rows and adds nothing to the total.
            PočetŘádkůVrstvy = 0
        End If

        i = 0
        PočetŘádků = PočetŘádků + PočetŘádkůVrstvy

    End Sub


End Class
