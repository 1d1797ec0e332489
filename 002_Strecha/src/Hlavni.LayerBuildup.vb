' Builds the thermal and vapour-diffusion description of a layered roof construction from the
' project's layer table and the material table. It fills shared per-layer arrays and running
' totals (total thickness, thermal resistance CelkovyOdpor and diffusion thickness CelkovaSd) that
' other Hlavni code reads afterwards. A first pass over the layers reads every layer's data and
' fully resolves rafter layers (material 8) and batten layers (material 9) as composites of timber
' and insulation. A second pass resolves all remaining layers, and treats material 10 as an air
' cavity whose resistance depends on its two neighbours. Invalid input shows a message, sets
' chybaVZadavaniHodnot and leaves the method at once, so callers must check that flag before using
' the partly filled arrays.
Imports DAO
Imports Strecha.Mess
Imports Strecha.ClassUF


Partial Friend Class Hlavni

#Region "Výpočet skladby konstrukce"
    ''' <summary>
    ''' Layers are fetched by their Cislo_Vrstvy numbers 1..PocetVrstev, so the layer table must
    ''' hold every number in that range. A missing number stops the calculation, and the first
    ''' matching row is used.
    ''' </summary>
    Private Sub SkladbaKonstrukce(ByVal vypocetVlhkostiNeboPovrchTeplot As Boolean)
        'Původní funkce VypocetOdporu
        Dim Alfa As Double
        Dim bFolie_shora As Boolean
        Dim ksi As Double
        Dim ekzi As Double
        Dim dummy As Double
        Dim Dummy2 As Double
        Dim RMezery As Double
        Dim iVrstva As Integer
        PocetVrstev = dtProjekt_Vrstvy.Rows.Count
        'Naplnění polí
        ReDim TloustkaVrstvy(PocetVrstev + 2), lambdaVrstvy(PocetVrstev + 2), míVrstvy(PocetVrstev + 2)
        ReDim SdVrstvy(PocetVrstev + 2), SoucDifVodivostiVrstvy(PocetVrstev + 2), hustotaVrstvy(PocetVrstev + 2)
        ReDim vlhkostVrstvy(PocetVrstev + 2), edVrstvy(PocetVrstev + 2), ehVrstvy(PocetVrstev + 2)
        ReDim MaterialVrstvy(PocetVrstev + 2), FkMaterialVrstvy(PocetVrstev + 2)
        ' Rafter and batten component arrays only need indices up to PocetVrstev because they are
        ' always addressed by the current layer number.
        ReDim intTypIzolaceMZL(PocetVrstev), lambdaUrsaMZL(PocetVrstev), míUrsaMZL(PocetVrstev), HustotaUrsaMZL(PocetVrstev), dUrsaMZL(PocetVrstev), SoučDifVodivostiUrsaMZL(PocetVrstev) 'True, False proměnné, deklarace
        ReDim lambdaLat(PocetVrstev), míLat(PocetVrstev), HustotaLat(PocetVrstev), vlhkostLat(PocetVrstev), SoučDifVodivostiLat(PocetVrstev), vlhkostUrsaMZL(PocetVrstev)
        ReDim bJe_Folie(PocetVrstev + 2)

        ' Totals and composite geometry are reset on each call, and bUrsaMZK evaluates to 0 here
        ' because both operands were just zeroed. bZabudVlhkost and bSorpce are not reset in this
        ' method, so here they can only be switched on.
        RoztečKrokví = 0 : bKrokve = 0 : bUrsaMZK = RoztečKrokví - bKrokve : CelkovaSd = 0 : CelkovyOdpor = 0
        bLatě = 0 : RoztečLatí = 0 : bJsouKrokve = False : bJsouLate = False : bJeNecoSorpcniho = False : pocetVrstevIzolace = 0
        Tloušťka_kce = 0

        'Výpočet
        For CisloVrstvy = 1 To PocetVrstev 'CisloVrstvy je globální
            'Materiál ke vrstvě
            Dim V() As DataRow = dtProjekt_Vrstvy.Select("Cislo_Vrstvy= " & CisloVrstvy)
            If V.Length < 1 Then
                mboxEx(Messages.msg(Mess.Message.I192T) + CStr(CisloVrstvy)) 'Data pro vrstvu  . .
                chybaVZadavaniHodnot = True
                Exit Sub
            Else
                FkMaterialVrstvy(CisloVrstvy) = V(0).Item("Fk_Material")
                ' The material row is assumed to exist. Its Je_Folie flag marks foil layers.
                Dim M() As DataRow = dtMaterial.Select("Pk_Material= " & FkMaterialVrstvy(CisloVrstvy))
                MaterialVrstvy(CisloVrstvy) = M(0).Item("Nazev_Materialu")

                ' Thickness is entered in millimetres and kept in metres, e.g. 200 mm becomes 0.2.
                ' Non-positive thickness is rejected just below.
                TloustkaVrstvy(CisloVrstvy) = nlNUM(V(0).Item("Tloustka_Vrstvy")) / 1000
                If nlBOOL(M(0).Item("Je_Folie")) = True Then
                    bJe_Folie(CisloVrstvy) = True
                Else
                    bJe_Folie(CisloVrstvy) = False
                End If
            End If
            If TloustkaVrstvy(CisloVrstvy) <= 0 Then
                mbox(Messages.msg(Mess.Message.I193T) & CisloVrstvy) 'Tloušťka vrstvy . . .
                chybaVZadavaniHodnot = True
                Exit Sub
            Else
                ' Tloušťka_kce sums the thickness of every layer in metres, composite layers
                ' included.
                Tloušťka_kce = Tloušťka_kce + TloustkaVrstvy(CisloVrstvy)
            End If
            'Technické parametry
            lambdaVrstvy(CisloVrstvy) = nlNUM(V(0).Item("Souc_Tepelne_Vodivosti"))      'vč. vlhkosti ...
            míVrstvy(CisloVrstvy) = nlNUM(V(0).Item("Fak_Dif_Odporu"))                  'Ale rozlišit sd od mí ->>> Fak. d.o.   Sd   -> Materiál nebo parametry?
            SdVrstvy(CisloVrstvy) = nlNUM(V(0).Item("Sd"))                              'pokud by neexistoval Součinitel difúze, použije se Sd vrstvy
            hustotaVrstvy(CisloVrstvy) = nlNUM(V(0).Item("Hustota"))
            ' Moisture is entered in percent and kept as a fraction, e.g. 15 becomes 0.15.
            vlhkostVrstvy(CisloVrstvy) = nlNUM(V(0).Item("Vlhkost")) / 100
            'EPS, EPS neschodné, EPZ, EPS šedé
                Select Case FkMaterialVrstvy(CisloVrstvy)
                Case 29, 75, 58 'v 19 podpůrný laťový rošt, není měřitelná vlhkost
                    bJeSopcni(FkMaterialVrstvy(CisloVrstvy)) = True: bJeNecoSorpcniho = True
                Case Else 'Hodnota
                    bJeSopcni(FkMaterialVrstvy(CisloVrstvy)) = False
                End Select
            'Zabudovaná vlhkost
            If vlhkostVrstvy(CisloVrstvy) * hustotaVrstvy(CisloVrstvy) > 0 Then bZabudVlhkost = True
            'Emisivita ed a eh
            edVrstvy(CisloVrstvy) = nlNUM(V(0).Item("ed")) : ehVrstvy(CisloVrstvy) = nlNUM(V(0).Item("eh"))
            'Součinitel difúzní vodivosti, SDS je global SoučDifVodivostiVzduchu
            If SdVrstvy(CisloVrstvy) * TloustkaVrstvy(CisloVrstvy) > 0 Then
                SoucDifVodivostiVrstvy(CisloVrstvy) = SoučDifVodivostiVzduchu / SdVrstvy(CisloVrstvy) * TloustkaVrstvy(CisloVrstvy)
            Else : SoucDifVodivostiVrstvy(CisloVrstvy) = SoučDifVodivostiVzduchu / míVrstvy(CisloVrstvy)
            End If

            ' Counting uses material keys only. Key 8 is in the list, so a rafter layer also
            ' counts as an insulation layer.
            Select Case FkMaterialVrstvy(CisloVrstvy)
                Case 3, 4, 5, 7, 8, 9, 31, 32, 41, 58, 59, _
                     61, 62, 63, 64, 65, 68, 69, 70, 71 '  IZOLANTY: HOTFROST, ROCKWOOL ... PIR DESKA, PIR kompozit, sádrovláknitá deska
                    'Celková tloušťka izolace
                    pocetVrstevIzolace = pocetVrstevIzolace + 1
            End Select
            
            'Krokve a latě
            If FkMaterialVrstvy(CisloVrstvy) = 8 Then 'Krokve
                bJsouKrokve = True : bJeNecoSorpcniho = True
                Pk_FolieShora = CInt(nlNUM(V(0).Item("Kr_Parobrzda")))
                ' bFolie_shora is local and starts False. Once a rafter layer names a foil, it
                ' stays True for later rafter layers in the same call.
                If Pk_FolieShora <> 0 Then bFolie_shora = True
                'Folie shora všechny a Podstřešní fólie
                dFolieShora = 0
                If bFolie_shora Then
                    SdFolieShora = nlNUM(V(0).Item("Kr_Sd_Parobrzda"))
                    ' The foil gets a fixed 2 mm thickness only to turn its Sd into a diffusion
                    ' factor, e.g. Sd 0.02 m gives μ = 10.
                    dFolieShora = 0.002
                    If SdFolieShora * dFolieShora > 0 Then
                        míFolieShora = SdFolieShora / dFolieShora
                        SoučDifVodivostiFolieShora = SoučDifVodivostiVzduchu / míFolieShora
                    Else
                        mboxEx(Messages.msg(Mess.Message.I195T))  'Hodnota "Sd" není definovaná nebo nemá nulovou hodnotu
                        chybaVZadavaniHodnot = True : Exit Sub
                    End If
                    lambdaFolieShora = lambdaFolie

                End If
                '****************************
                'Krokve
                RoztečKrokví = nlNUM(V(0).Item("Kr_Roztec")) / 1000
                If RoztečKrokví < 0.1 Then
                    mbox(Messages.msg(Mess.Message.I196T))  'Vzdálenost nosníků/krokví není vyplněna nebo je menší než 100 mm
                    chybaVZadavaniHodnot = True : Exit Sub
                Else
                    bKrokve = nlNUM(V(0).Item("Kr_Sirka_Jedne")) / 1000
                    If bKrokve < 0.005 Then
                        mbox(Messages.msg(Mess.Message.I197T)) 'Šířka krokví není vyplněna nebo je menší než 5 mm
                        chybaVZadavaniHodnot = True : Exit Sub
                    End If
                    dKrokve = TloustkaVrstvy(CisloVrstvy)
                    dUrsaMZK = nlNUM(V(0).Item("Kr_Tloustka_Izolace")) / 1000
                    FkVzduchMZK = CInt(nlNUM(V(0).Item("Kr_Mezera")))
                    'Kontola existence lambdy izolace
                    intTypIzolaceMZK = CInt(nlNUM(V(0).Item("Kr_Typ_Izolace")))
                    Dim Mat3() As DataRow = dtMaterial.Select("Pk_Material= " & intTypIzolaceMZK)
                    If intTypIzolaceMZK = 0 Then 'Lambda izolace není vyplněna
                    Else  'A existuje , implicitně 0.037,bude uloženo do materiálu
                        lambdaUrsaMZK = nlNUM(V(0).Item("Kr_LIzolace"))  'Ale ve skutečnosti jenom TypIzolaceMZK
                        míUrsaMZK = nlNUM(V(0).Item("Kr_MIzolace"))
                        HustotaUrsaMZK = nlNUM(V(0).Item("Hustota"))  'Hustota izolace
                    End If
                    lambdaKrokev = nlNUM(V(0).Item("Kr_LDreva"))
                    míKrokev = nlNUM(V(0).Item("Kr_MDreva"))
                    HustotaKrokev = nlNUM(V(0).Item("Kr_Hustota_Dreva"))
                    vlhkostKrokev = nlNUM(V(0).Item("Kr_VlhkostDreva")) / 100
                    'Kontrola existence hustoty dřeva
                    If HustotaKrokev * vlhkostKrokev > 0 Then
                        bZabudVlhkost = True
                    End If
                 
                    SoučDifVodivostiKrokev = SoučDifVodivostiVzduchu / míKrokev
                    SoučDifVodivostiUrsaMZK = SoučDifVodivostiVzduchu / míUrsaMZK
                    
                    ' This is the clear insulation width between rafters. It must be at least 5
                    ' mm, because the area weights bKrokve/RoztečKrokví and bUrsaMZK/RoztečKrokví
                    ' assume a positive insulation share.
                    bUrsaMZK = RoztečKrokví - bKrokve
                    'Kontrola input proměnných, nefunguje validace v UI
                    If bUrsaMZK < 0.005 Then
                        mboxEx(Messages.msg(Mess.Message.I198T)) 'Vzdáleností stěn mezi krokvemi je moc malá, projeví se to záporným odporem
                        chybaVZadavaniHodnot = True : Exit Sub
                    End If

                    ' Parallel-path resistance divides the insulated depth by the area-weighted
                    ' conductivity. Example: spacing 0.9, width 0.1, gap 0.8, λ timber 0.18, λ
                    ' insulation 0.04 and depth 0.16 give weighted λ = 0.02 + 0.0356 = 0.0556 and
                    ' R ≈ 2.88. The air gap above the insulation is not part of this R.
                    RUrsaMZK = dUrsaMZK / (lambdaKrokev * bKrokve / RoztečKrokví + lambdaUrsaMZK * bUrsaMZK / RoztečKrokví)
                    CelkovyOdpor = CelkovyOdpor + RUrsaMZK

                    'Vzduchová mezera mezi folií a izolací
                    dVzduchMZK = dKrokve - dUrsaMZK
                    If dVzduchMZK < 0 Then
                        mboxEx(Messages.msg(Mess.Message.I199T)) 'Záporná vzduchová mezera mezi folií a izolací MZK, zmenši tloušťku izolace a zkus to znovu
                        chybaVZadavaniHodnot = True : Exit Sub
                    ElseIf dVzduchMZK > 0.000001 Then
                   
                        ' Index 0 stands for the outer covering surface with emissivity 0.9, so a
                        ' rafter layer in position 1 still has an upper neighbour. The upper
                        ' emissivity must lie strictly between 0 and 1 for ksi to stay finite and
                        ' positive.
                        edVrstvy(0) = 0.9 'Vnější povrch krytiny
                        If edVrstvy(CisloVrstvy - 1) <= 0 Or edVrstvy(CisloVrstvy - 1) >= 1 Then
                            mboxEx(Messages.msg(Mess.Message.I200T) & CisloVrstvy - 1 & Messages.msg(Mess.Message.I201T))
                            chybaVZadavaniHodnot = True : Exit Sub
                        End If
                  
                        ' Alfa is picked by typKce and is never below 0.025/d, which grows as the
                        ' gap narrows. For example, d = 0.04 m with typKce 1 gives max(1.6, 0.625)
                        ' = 1.6. An unknown typKce only shows a message, and Alfa keeps its
                        ' earlier value.
                        Select Case typKce 'Alfa v funkci
                            Case 1
                                Alfa = Math.Max(1.6, 0.025 / dVzduchMZK) 
                            Case 2
                                Alfa = Math.Max(1.95, 0.025 / dVzduchMZK) 
                            Case 3
                                Alfa = Math.Max(0.12 * Math.Pow(dVzduchMZK, -0.44), 0.025 / dVzduchMZK) 
                            Case 4, 5
                                Alfa = Math.Max(1.25, 0.025 / dVzduchMZK) 
                            Case Else
                                mboxEx(Messages.msg(Mess.Message.I202T)) 'Slouží k výpočtu konstanty Alfa
                        End Select
                        ' ksi is the exchange factor of two parallel grey surfaces, here 0.9 and
                        ' the upper layer's ed. ekzi linearises radiation with the
                        ' Stefan–Boltzmann constant at 283.15 K. With both emissivities 0.9, ksi ≈
                        ' 0.818, 4σT³ ≈ 5.15 and ekzi ≈ 4.21.
                        ksi = (1 / (1 / 0.9 + 1 / edVrstvy(CisloVrstvy - 1) - 1))
                        ekzi = ksi * 5.6705E-08 * 4 * 283.15 ^ 3
                    
                        ' The gap kind from Kr_Mezera selects the model. Keys 13 and 6 fix λ and
                        ' diffusion conductivity to 1. Key 33 uses the full resistance
                        ' 1/(Alfa+ekzi), key 2 halves it, and any other key is rejected.
                        Select Case FkVzduchMZK
                            Case 13 
                                StateVzduchMZK = Messages.msg(Mess.Message.I206T)
                                lambdaVzduchMZK = 1 : SoučDifVodivostiVzduchMZK = 1
                            Case 33 
                                ' The equivalent conductivity d/R lets the gap be handled like a
                                ' solid layer. For example, Alfa 1.6 + ekzi 4.21 gives R ≈ 0.172,
                                ' and with d = 0.04 m that gives λ ≈ 0.232.
                                RVzduchMZK = 1 / (Alfa + ekzi)
                                lambdaVzduchMZK = dVzduchMZK / RVzduchMZK
                                ' Above 1 cm the diffusion conductivity scales with d/0.01, e.g.
                                ' 0.03 m gives three times the air value. Thinner gaps keep the
                                ' air value.
                                If dVzduchMZK > 0.01 Then
                                    SoučDifVodivostiVzduchMZK = SoučDifVodivostiVzduchu * dVzduchMZK / 0.01
                                Else : SoučDifVodivostiVzduchMZK = SoučDifVodivostiVzduchu
                                End If

                                StateVzduchMZK = Messages.msg(Mess.Message.I203T) 'Málo větraná mezera
                                ' This gap kind is refused when the rafter layer is the topmost
                                ' layer.
                                If CisloVrstvy = 1 Then
                                    mboxEx(Messages.msg(Mess.Message.I207T)) 'V nejvyšší vrstvě musí bý námi definovaná vzduchová mezera, jinak nelze vypočítat vlhkost ve vzduchové mezeře a teplota krytiny je zkreslená
                                    chybaVZadavaniHodnot = True : Exit Sub
                                End If
                            Case 2 'větraná
                                ' For key 2 the resistance is half of what key 33 would give for
                                ' the same gap, so the equivalent λ doubles.
                                RVzduchMZK = 1 / (Alfa + ekzi) / 2
                                lambdaVzduchMZK = dVzduchMZK / RVzduchMZK
                                If dVzduchMZK > 0.01 Then
                                    SoučDifVodivostiVzduchMZK = SoučDifVodivostiVzduchu * dVzduchMZK / 0.01
                                Else : SoučDifVodivostiVzduchMZK = SoučDifVodivostiVzduchu
                                End If
                                StateVzduchMZK = Messages.msg(Mess.Message.I204T)
                            Case 6 'neizolované a nehermeticky těsněné prvky
                                StateVzduchMZK = Messages.msg(Mess.Message.I205T)
                                lambdaVzduchMZK = 1 : SoučDifVodivostiVzduchMZK = 1
                            Case Else
                                mboxEx(Messages.msg(Mess.Message.I208T))
                                chybaVZadavaniHodnot = True : Exit Sub
                        End Select
                    End If
                    ' This rejects an insulated depth without conductivity. It is reached only
                    ' when the gap handling above passed.
                    If dUrsaMZK > 0 And lambdaUrsaMZK <= 0 Then
                        mbox(Messages.msg(Mess.Message.I209T))
                        chybaVZadavaniHodnot = True : Exit Sub

                    End If
                    ' The Sd total gains the insulation's μ·d plus SdFolieShora. The rafter timber
                    ' itself adds nothing to the Sd total.
                    CelkovaSd = CelkovaSd + (míUrsaMZK * dUrsaMZK) + SdFolieShora
                End If
            End If 'KONEC KROKVE

            
            ' All batten layers must share spacing and width within 1 mm. dummy holds the previous
            ' value, and 0 marks the first batten layer met.
            If FkMaterialVrstvy(CisloVrstvy) = 9 Then
             
                bJsouLate = True
                dummy = RoztečLatí
                RoztečLatí = nlNUM(V(0).Item("Lat_Roztec")) / 1000
                If Math.Abs(dummy - RoztečLatí) > 0.001 And dummy <> 0 Then
                    mbox(Messages.msg(Mess.Message.I210T))
                    chybaVZadavaniHodnot = True: Exit Sub
                End If

                ' The orig copies keep the batten geometry exactly as read from this layer.
                origRoztečLatí = RoztečLatí
                'Šířka latě
                dummy = bLatě
                bLatě = nlNUM(V(0).Item("Lat_Sirka_Jedne")) / 1000
                If Math.Abs(dummy - bLatě) > 0.001 And dummy <> 0 Then
                    mboxEx(Messages.msg(Mess.Message.I212T))
                    chybaVZadavaniHodnot = True: Exit Sub
                End If
                'Kontrola pro nulu
                If bLatě < 0.01 Then
                    mboxEx(Messages.msg(Mess.Message.I213T))  'Šířka latě není definovaná v Zadání - Laťování
                    chybaVZadavaniHodnot = True : Exit Sub
                End If

                origbLatě = bLatě

                intTypIzolaceMZL(CisloVrstvy) = CInt(nlNUM(V(0).Item("Lat_Typ_Izolace")))
                'Pojistka, ať se dá spustit
                Dim Mat4() As DataRow = dtMaterial.Select("Pk_Material= " & intTypIzolaceMZL(CisloVrstvy))
                lambdaUrsaMZL(CisloVrstvy) = nlNUM(V(0).Item("Lat_LIzolace"))
                míUrsaMZL(CisloVrstvy) = nlNUM(V(0).Item("Lat_MIzolace"))
                'Hustota izolace
                HustotaUrsaMZL(CisloVrstvy) = nlNUM(V(0).Item("Hustota"))

            'Kontrola existence hustoty izolace
            If HustotaUrsaMZL(CisloVrstvy) > 0 Then bSorpce = True

                ' The insulation fills the whole batten depth, so its thickness equals the layer
                ' thickness.
                dUrsaMZL(CisloVrstvy) = TloustkaVrstvy(CisloVrstvy)
                
                lambdaLat(CisloVrstvy) = nlNUM(V(0).Item("Lat_LDreva"))
                
                'povinnost zadat tepelnou vodivost dřeva
                If lambdaLat(CisloVrstvy) <= 0 Then
                    mboxEx(Messages.msg(Mess.Message.I214T)) 'Musí být zadána složková tepelná vodivost dřeva, kontrola proběhla v Technických parametrech konstrukce
                    chybaVZadavaniHodnot = True : Exit Sub
                End If

                míLat(CisloVrstvy) = nlNUM(V(0).Item("Lat_MDreva"))

                'Kontrola existence difúzního odporu latě
                If míLat(CisloVrstvy) <= 0 Then
                    mboxEx(Messages.msg(Mess.Message.I215T)) 'Musí být zadán difúzní odpor dřeva, kontrola proběhla v Technických parametrech konstrukce
                    chybaVZadavaniHodnot = True : Exit Sub
                End If

                HustotaLat(CisloVrstvy) = nlNUM(V(0).Item("Lat_Hustota_Dreva"))
                   
                vlhkostLat(CisloVrstvy) = nlNUM(V(0).Item("Lat_VlhkostDreva")) / 100
                ' δ/μ is computed for both components. The batten μ was checked positive above,
                ' and the insulation μ is taken as entered.
                SoučDifVodivostiUrsaMZL(CisloVrstvy) = SoučDifVodivostiVzduchu / míUrsaMZL(CisloVrstvy)
                SoučDifVodivostiLat(CisloVrstvy) = SoučDifVodivostiVzduchu / míLat(CisloVrstvy)
                'kontrola existenci lamdy izolace
                If dUrsaMZL(CisloVrstvy) > 0 And lambdaUrsaMZL(CisloVrstvy) <= 0 Then
                        mboxEx(Messages.msg(Mess.Message.I216T))
                        chybaVZadavaniHodnot = True : Exit Sub
                End If

                ' The clear width between battens must exceed 10 mm, so both area weights stay
                ' positive.
                bUrsaMZL = RoztečLatí - bLatě
                'Kontrola na vstup
                If bUrsaMZL <= 0.01 Then
                    mboxEx(Messages.msg(Mess.Message.I217T))
                    chybaVZadavaniHodnot = True : Exit Sub
                End If

                origbUrsaMZL = bUrsaMZL

                ' In "3D" the components keep their own properties (the λ line assigns the value
                ' to itself), and only built-in moisture is flagged. In "2D" every property in
                ' both arrays is replaced by its width-weighted mean, so the layer acts as one
                ' homogeneous material. Example: spacing 0.6, batten 0.05, gap 0.55 and λ 0.13 and
                ' 0.04 give 0.0108 + 0.0367 = 0.0475. Any other dimension string leaves the values
                ' unchanged.
                Select Case strDimenzeVypoctu
                    Case "3D"
                        lambdaUrsaMZL(CisloVrstvy) = lambdaUrsaMZL(CisloVrstvy)
                        If vlhkostLat(CisloVrstvy) * HustotaLat(CisloVrstvy) > 0 Then bZabudVlhkost = True
                    Case "2D"
                        dummy = lambdaLat(CisloVrstvy) * bLatě / RoztečLatí + lambdaUrsaMZL(CisloVrstvy) * bUrsaMZL / RoztečLatí
                        lambdaUrsaMZL(CisloVrstvy) = dummy 
                        lambdaLat(CisloVrstvy) = dummy

                        'Součinitel difúzní vodivosti
                        dummy = SoučDifVodivostiLat(CisloVrstvy) * bLatě / RoztečLatí + SoučDifVodivostiUrsaMZL(CisloVrstvy) * bUrsaMZL / RoztečLatí
                        SoučDifVodivostiLat(CisloVrstvy) = dummy
                        SoučDifVodivostiUrsaMZL(CisloVrstvy) = dummy
                        'Kontrola existence hustoty latě
                        If HustotaLat(CisloVrstvy) * bLatě + HustotaUrsaMZL(CisloVrstvy) * bUrsaMZL <> 0 Then
                            ' Moisture is weighted by density times width. vlhkostUrsaMZL is only
                            ' zeroed by the ReDim in this method, so here the insulation adds mass
                            ' but no moisture. When both masses are zero, the mean is set to 0
                            ' instead of dividing by zero.
                            dummy = (vlhkostLat(CisloVrstvy) * HustotaLat(CisloVrstvy) * bLatě + vlhkostUrsaMZL(CisloVrstvy) * HustotaUrsaMZL(CisloVrstvy) * bUrsaMZL) / _
                                    (HustotaLat(CisloVrstvy) * bLatě + HustotaUrsaMZL(CisloVrstvy) * bUrsaMZL)
                        Else
                            dummy = 0
                        End If
                        vlhkostLat(CisloVrstvy) = dummy
                        vlhkostUrsaMZL(CisloVrstvy) = dummy
                   
                        'Hustota latě a izolace
                        dummy = (HustotaLat(CisloVrstvy) * bLatě + HustotaUrsaMZL(CisloVrstvy) * bUrsaMZL) / RoztečLatí
                        HustotaLat(CisloVrstvy) = dummy
                        HustotaUrsaMZL(CisloVrstvy) = dummy
                    Case Else
                End Select

                ' Because bLatě + bUrsaMZL = RoztečLatí, the weights sum to 1. Dummy2 is the
                ' layer's equivalent Sd from width-weighted 1/μ, and RUrsaMZL is its resistance
                ' from width-weighted λ. In 2D mode, averaging the already equal values again
                ' returns them unchanged.
                Dummy2 = dUrsaMZL(CisloVrstvy) / (1 / míLat(CisloVrstvy) * bLatě / RoztečLatí + 1 / míUrsaMZL(CisloVrstvy) * bUrsaMZL / RoztečLatí)
                RUrsaMZL = dUrsaMZL(CisloVrstvy) / (lambdaLat(CisloVrstvy) * bLatě / RoztečLatí + lambdaUrsaMZL(CisloVrstvy) * bUrsaMZL / RoztečLatí)
                ' The layer's λ and μ are overwritten with the composite equivalents. The second
                ' pass skips batten layers, so these values are the ones that remain.
                lambdaVrstvy(CisloVrstvy) = dUrsaMZL(CisloVrstvy) / RUrsaMZL
                míVrstvy(CisloVrstvy) = Dummy2 / dUrsaMZL(CisloVrstvy)

                CelkovyOdpor = CelkovyOdpor + RUrsaMZL
                ' For batten layers the Sd total counts only the insulation's μ·d, not the
                ' composite Dummy2.
                CelkovaSd = CelkovaSd + (míUrsaMZL(CisloVrstvy) * dUrsaMZL(CisloVrstvy))
            End If
        Next 'CisloVrstvy

        'Ostatní vrstvy
        For iVrstva = 1 To PocetVrstev  'Pro jednotkové izolanty
            If FkMaterialVrstvy(iVrstva) <> 8 And FkMaterialVrstvy(iVrstva) <> 9 Then
                If FkMaterialVrstvy(iVrstva) = 10 Then  'jednotkové izolanty EPS, PUR ...
                    ' Two consecutive material 10 layers are refused. For the last layer the
                    ' look-ahead reads the spare slot PocetVrstev+1, which holds 0.
                    If FkMaterialVrstvy(iVrstva + 1) = 10 Then
                        mboxEx(Messages.msg(Mess.Message.I218T)) 'Za sebou za sebou následuje 2x jednotkový izolant,
                        chybaVZadavaniHodnot = True : Exit Sub
                    Else 'Odpor jednotkového izolantu
                        'Kontrola vzhledem k odporu povrchových vrstev, 4 možnosti krajní tenzíčko, druhý krajní tenzíčko, krajní celek
                        If iVrstva = PocetVrstev Or iVrstva = 1 Then
                            mbox(Messages.msg(Mess.Message.I219T))  'Jednotkový izolant, tento stav nedovolí výpočet odporů
                            chybaVZadavaniHodnot = True : Exit Sub
                        End If
                        ' The cavity uses ed of the layer above and eh of the layer below. Each
                        ' must lie strictly between 0 and 1.
                        If edVrstvy(iVrstva - 1) <= 0 Or edVrstvy(iVrstva - 1) >= 1 Then
                            mboxEx(Messages.msg(Mess.Message.I220T) & iVrstva - 1 _
                                & Messages.msg(Mess.Message.I221T))
                            chybaVZadavaniHodnot = True : Exit Sub
                        Else

                            If ehVrstvy(iVrstva + 1) <= 0 Or ehVrstvy(iVrstva + 1) >= 1 Then
                                mboxEx(Messages.msg(Mess.Message.I222T) & iVrstva + 1 _
                                    & Messages.msg(Mess.Message.I221T))
                                chybaVZadavaniHodnot = True : Exit Sub
                            Else

                                Select Case typKce ' Alfa v funkci
                                    Case 1
                                        Alfa = Math.Max(1.6, 0.025 / TloustkaVrstvy(iVrstva))
                                    Case 2
                                        Alfa = Math.Max(1.95, 0.025 / TloustkaVrstvy(iVrstva))
                                    Case 3
                                        Alfa = Math.Max(0.12 * Math.Pow(TloustkaVrstvy(iVrstva), -0.44), 0.025 / TloustkaVrstvy(iVrstva))
                                    Case 4, 5
                                        Alfa = Math.Max(1.25, 0.025 / TloustkaVrstvy(iVrstva))
                                    Case Else
                                        mboxEx(Messages.msg(Mess.Message.I202T)) 'Slouží k výpočtu konstanty Alfa
                                End Select
                                ' This is the same exchange model as the rafter gap, except that
                                ' both emissivities come from the neighbours. The cavity
                                ' resistance is turned into an equivalent λ = d/R.
                                ksi = 1 / (1 / ehVrstvy(iVrstva + 1) + 1 / edVrstvy(iVrstva - 1) - 1)
                                ekzi = ksi * 5.6705E-08 * 4 * 283.15 ^ 3
                                RMezery = 1 / (Alfa + ekzi)
                                lambdaVrstvy(iVrstva) = TloustkaVrstvy(iVrstva) / RMezery
                                'Kontrola součinit.
                                If TloustkaVrstvy(iVrstva) > 0.01 Then
                                    SdVrstvy(iVrstva) = 0.01
                                Else : SdVrstvy(iVrstva) = 1 * TloustkaVrstvy(iVrstva)
                                End If

                            End If
                        End If
                    End If
                End If
                ' A positive Sd overrides the entered μ. Sd is then recomputed from μ so the two
                ' stay consistent, e.g. μ 50 and d 0.1 with no Sd give Sd 5.
                If SdVrstvy(iVrstva) * TloustkaVrstvy(iVrstva) > 0 Then
                    míVrstvy(iVrstva) = SdVrstvy(iVrstva) / TloustkaVrstvy(iVrstva)
                End If
                SoucDifVodivostiVrstvy(iVrstva) = SoučDifVodivostiVzduchu / míVrstvy(iVrstva)
                SdVrstvy(iVrstva) = míVrstvy(iVrstva) * TloustkaVrstvy(iVrstva)
                CelkovaSd = CelkovaSd + SdVrstvy(iVrstva)
                ' A non-positive diffusion conductivity only shows a warning, and the layer is
                ' still added to the totals.
                If SoucDifVodivostiVrstvy(iVrstva) <= 0 Then
                    mboxEx(Messages.msg(Mess.Message.I223T))
                End If
                ' The resistance d/λ is added to the total. For material 10, λ is the cavity
                ' equivalent, and otherwise it is the conductivity from the layer table.
                CelkovyOdpor = CelkovyOdpor + TloustkaVrstvy(iVrstva) / lambdaVrstvy(iVrstva)
            End If 'Různé od 8, 9
        Next 'iVrstva
    End Sub

#End Region

End Class
