' Solves steady heat and water-vapour diffusion on a 3-D grid of cells by point relaxation.
' VýpočetVodivostí fills each cell's thermal conductances from the cell sizes dx, dy, dz and the
' Lambda of the cell and its neighbours. BilanceTepla and BilanceVlhkosti each make one in-place
' sweep over the interior. Each free cell's Teplota or TlakPáry becomes the conductance-weighted
' mean of its neighbours, fluxes at fixed-value cells are summed into top and bottom surface
' totals, and the largest change and its position are reported. The two Pavouk routines start from
' that position and keep re-relaxing a small clamped window that moves to the worst cell.
' Conductances must therefore exist before any balance runs; the vapour routines read the
' DifVodivost fields instead.
Option Explicit On

Imports System.Math

Partial Friend Class Hlavni

    ''' <summary>
    ''' Gives each face the series conductance of two half-cells: face area times 2·λa·λb divided by
    ''' (λb·da + λa·db), which equals area / (da/2λa + db/2λb). Example: a face area of 1, both
    ''' Lambda 1 and both thicknesses 0.1 give 2/(0.1+0.1) = 10, i.e. λ·A over the 0.1 centre
    ''' distance.
    ''' </summary>
    Private Sub VýpočetVodivostí()
        Dim i, j, k As Integer

        ' i runs from 1 to PočetŘádků and reads rows i-1 and i+1, so Bunka and dy must hold those
        ' outer indices. In j and k only the interior is visited, from 2 to count-1.
        For k = 2 To PočetSloupcůZ - 1
            For i = 1 To PočetŘádků
                For j = 2 To PočetSloupcůX - 1
                    Select Case Bunka(i, j, k).FkMaterial
                        ' Material 27 keeps whatever conductances it already had; no face is
                        ' computed for it.
                        Case 27
                            Continue For
                        ' Cells of materials 25 and 35 get only the face toward row i-1. The heat
                        ' and vapour balances use only that face for these cells.
                        Case 35, 25
                            ' Area of a face between rows is dz(k)·dx(j); the thicknesses along
                            ' the path are dy(i) and dy(i-1).
                            Bunka(i, j, k).VodivostZvenku = dz(k) * 2 * dx(j) _
                            * Bunka(i, j, k).Lambda * Bunka(i - 1, j, k).Lambda _
                            / (Bunka(i - 1, j, k).Lambda * dy(i) _
                            + Bunka(i, j, k).Lambda * dy(i - 1))
                            Continue For
                        ' Cells of materials 26 and 36 get the row i+1 face and both j faces.
                        ' BilanceTepla and BilanceVlhkosti use only the row i+1 face for them,
                        ' while the anchor flux sums also use the other faces.
                        Case 36, 26
                            Bunka(i, j, k).VodivostZevnitř = dz(k) * 2 * dx(j) _
                            * Bunka(i, j, k).Lambda * Bunka(i + 1, j, k).Lambda _
                            / (Bunka(i + 1, j, k).Lambda * dy(i) _
                            + Bunka(i, j, k).Lambda * dy(i + 1))
                            ' Faces between columns use area dz(k)·dy(i) and the thicknesses dx(j)
                            ' and dx(j±1).
                            Bunka(i, j, k).VodivostZleva = dz(k) * 2 * dy(i) _
                            * Bunka(i, j, k).Lambda * Bunka(i, j - 1, k).Lambda _
                            / (Bunka(i, j - 1, k).Lambda * dx(j) _
                            + Bunka(i, j, k).Lambda * dx(j - 1))
                            Bunka(i, j, k).VodivostZprava = dz(k) * 2 * dy(i) _
                            * Bunka(i, j, k).Lambda * Bunka(i, j + 1, k).Lambda _
                            / (Bunka(i, j + 1, k).Lambda * dx(j) _
                            + Bunka(i, j, k).Lambda * dx(j + 1))
                            Continue For
                        ' Every other material gets all six faces. Its k faces use the horizontal
                        ' area dx(j)·dy(i) and the thicknesses dz(k) and dz(k±1).
                        Case Else
                            Bunka(i, j, k).VodivostZleva = dz(k) * 2 * dy(i) _
                                                    * Bunka(i, j, k).Lambda * Bunka(i, j - 1, k).Lambda _
                                                    / (Bunka(i, j - 1, k).Lambda * dx(j) _
                                                    + Bunka(i, j, k).Lambda * dx(j - 1))
                            Bunka(i, j, k).VodivostZprava = dz(k) * 2 * dy(i) _
                                                    * Bunka(i, j, k).Lambda * Bunka(i, j + 1, k).Lambda _
                                                    / (Bunka(i, j + 1, k).Lambda * dx(j) _
                                                    + Bunka(i, j, k).Lambda * dx(j + 1))
                            Bunka(i, j, k).VodivostZevnitř = dz(k) * 2 * dx(j) _
                                                    * Bunka(i, j, k).Lambda * Bunka(i + 1, j, k).Lambda _
                                                    / (Bunka(i + 1, j, k).Lambda * dy(i) _
                                                    + Bunka(i, j, k).Lambda * dy(i + 1))
                            Bunka(i, j, k).VodivostZvenku = dz(k) * 2 * dx(j) _
                                                    * Bunka(i, j, k).Lambda * Bunka(i - 1, j, k).Lambda _
                                                    / (Bunka(i - 1, j, k).Lambda * dy(i) _
                                                    + Bunka(i, j, k).Lambda * dy(i - 1))

                            Bunka(i, j, k).VodivostShora = dx(j) * 2 * dy(i) _
                                                     * Bunka(i, j, k).Lambda * Bunka(i, j, k - 1).Lambda _
                                                     / (Bunka(i, j, k - 1).Lambda * dz(k) _
                                                     + Bunka(i, j, k).Lambda * dz(k - 1))
                            Bunka(i, j, k).VodivostZdola = dx(j) * 2 * dy(i) _
                                                    * Bunka(i, j, k).Lambda * Bunka(i, j, k + 1).Lambda / (Bunka(i, j, k + 1).Lambda _
                                                                                                   * dz(k) + Bunka(i, j, k).Lambda * dz(k + 1))
                            Continue For
                    End Select
                Next
            Next
        Next
    End Sub '\ VýpočetVodivostí 

    ''' <summary>
    ''' Makes one Gauss–Seidel sweep of vapour pressure. Because updates are written in place, the
    ''' i-1, j-1 and k-1 neighbours already carry this sweep's values. When VýpočetKondenzátu is
    ''' set, it also adds surface fluxes and records each cell's moisture gain over a step of Krok
    ''' days. maxDif and iMax, jMax, kMax return the largest pressure change and where it occurred.
    ''' Unlike BilanceTepla, this routine never zeroes the two surface totals, so it adds to
    ''' whatever the caller passes in.
    ''' </summary>
    Private Sub BilanceVlhkosti(ByRef TokHorniPovrch As Double, ByRef TokDolniPovrch As Double, _
                          ByVal VýpočetKondenzátu As Boolean, ByVal Krok As Double, ByRef nKrokůLocal As Long, _
                          ByVal bSorpce As Boolean, ByVal bVlhkostZMinula As Boolean, ByVal vypocetDleEN_ISO13788 As Boolean, ByRef maxDif As Double, ByRef iMax As Integer, ByRef jMax As Integer, ByRef kMax As Integer)
        Dim i, j, k As Integer
        Dim dif As Double
        Dim dH, dD, dL, dP, dS, dZdola As Double
        Dim PrirustekVlhkosti As Double
        Dim Tok_H, Tok_P, Tok_Z, Tok_L As Double

        ' The large negative start makes the first relaxed cell always become the maximum. If no
        ' free cell exists, the sentinel is returned as is.
        maxDif = -1000000000
        For k = 2 To PočetSloupcůZ - 1
            For i = 1 To PočetŘádků
                For j = 2 To PočetSloupcůX - 1
                    ' FkMaterial is a class-level field, so each visited cell overwrites it and it
                    ' keeps the value of the last cell.
                    FkMaterial = Bunka(i, j, k).FkMaterial
                    'Konstantní teplota
                    Select Case FkMaterial

                        ' Cells with fixed temperature and humidity are neither updated nor
                        ' counted in any flux.
                        Case 27                             'Konstantní teplota a vlhkost
                        ' The flux is G·(p of row i+1 − p of cell), so it is positive when vapour
                        ' flows from the neighbour into the fixed cell. It is credited to the top
                        ' surface.
                        Case 26, 36                                                                            'Vnitřní konstantní tep. -> zjišťujeme tok
                            If VýpočetKondenzátu = True Then
                                PrirustekVlhkosti = 0
                                Tok_H = -Bunka(i, j, k).DifVodivostZevnitř * (Bunka(i, j, k).TlakPáry - Bunka(i + 1, j, k).TlakPáry) 'POZOR: zde vede necháno doleva celkové záporně vzatá hodnota vodivosti
                                TokHorniPovrch = TokHorniPovrch + Tok_H
                            End If

                        ' For anchor cells, the net flux from four neighbours (rows i±1, columns
                        ' j±1) is charged to one surface. typKce 1, 2 and 5 credit material 13 to
                        ' the top and 6 to the bottom; typKce 3 and 4 reverse this. Any other
                        ' typKce drops the sum.
                        Case 6, 13   'Kotvy(nikoliv v úvodu)
                            If VýpočetKondenzátu = True Then
                                PrirustekVlhkosti = 0
                                Tok_P = -Bunka(i, j, k).DifVodivostZvenku * (Bunka(i, j, k).TlakPáry - Bunka(i - 1, j, k).TlakPáry)
                                Tok_H = -Bunka(i, j, k).DifVodivostZevnitř * (Bunka(i, j, k).TlakPáry - Bunka(i + 1, j, k).TlakPáry) 'POZOR: zde vede necháno doleva celkové záporně vzatá hodnota vodivosti
                                'tok do prava 
                                Tok_Z = -Bunka(i, j, k).DifVodivostZprava * (Bunka(i, j, k).TlakPáry - Bunka(i, j + 1, k).TlakPáry)
                                'tok do leva
                                Tok_L = -Bunka(i, j, k).DifVodivostZleva * (Bunka(i, j, k).TlakPáry - Bunka(i, j - 1, k).TlakPáry)
                                Select Case typKce
                                    Case 1, 2, 5
                                        If FkMaterial = 13 Then
                                            'KotvyDole
                                            TokHorniPovrch = TokHorniPovrch + Tok_L + Tok_Z + Tok_H + Tok_P
                                        Else 'kot
                                            TokDolniPovrch = TokDolniPovrch + Tok_L + Tok_Z + Tok_H + Tok_P
                                        End If
                                    Case 3, 4
                                        If FkMaterial = 13 Then
                                            'Kotvy nahore
                                            TokDolniPovrch = TokDolniPovrch + Tok_L + Tok_Z + Tok_H + Tok_P
                                        Else 'Kotvy dole
                                            TokHorniPovrch = TokHorniPovrch + Tok_L + Tok_Z + Tok_H + Tok_P
                                        End If
                                End Select
                            End If
                        ' The flux from the row i-1 neighbour into the outer fixed cell is added
                        ' to the bottom total with the same sign convention as above.
                        Case 25, 35                                                              'Venkovní konstantní tep. -> zjišťujeme tok
                            If VýpočetKondenzátu = True Then
                                TokDolniPovrch = TokDolniPovrch - Bunka(i, j, k).DifVodivostZvenku * (Bunka(i, j, k).TlakPáry - Bunka(i - 1, j, k).TlakPáry)
                            End If

                        Case Else                                                      'Typické bunky - nekonstantní bunky
                            ' The old pressure is kept so the change made by this cell can be
                            ' measured after the update and the revision.
                            dif = Bunka(i, j, k).TlakPáry
                            ' In a sorptive cell the k faces and the left face are ignored. If the
                            ' right neighbour is also sorptive, the right face is dropped too,
                            ' leaving only the two row neighbours.
                            If bJeSorpcni_Bunka(i, j, k) And bSorpce = True Then
                                If bJeSorpcni_Bunka(i, j + 1, k) Then
                                    ' Example: Zevnitř = 2 and Zvenku = 1, with neighbour
                                    ' pressures 1200 and 900, give (2·1200 + 1·900)/3 = 1100. If
                                    ' both conductances are zero, the division has no finite
                                    ' result.
                                    Bunka(i, j, k).TlakPáry = (Bunka(i, j, k).DifVodivostZevnitř _
                                                        * Bunka(i + 1, j, k).TlakPáry _
                                                        + Bunka(i, j, k).DifVodivostZvenku * Bunka(i - 1, j, k).TlakPáry) _
                                       / (Bunka(i, j, k).DifVodivostZevnitř _
                                          + Bunka(i, j, k).DifVodivostZvenku)
                                Else
                                    Bunka(i, j, k).TlakPáry = (Bunka(i, j, k).DifVodivostZprava * Bunka(i, j + 1, k).TlakPáry + Bunka(i, j, k).DifVodivostZevnitř _
                                                        * Bunka(i + 1, j, k).TlakPáry _
                                                        + Bunka(i, j, k).DifVodivostZvenku * Bunka(i - 1, j, k).TlakPáry) _
                                       / (Bunka(i, j, k).DifVodivostZprava + Bunka(i, j, k).DifVodivostZevnitř _
                                          + Bunka(i, j, k).DifVodivostZvenku)
                                End If
                            Else
                                ' The non-sorptive update averages all six neighbours weighted by
                                ' their conductances. This is the solution of a zero net flux into
                                ' the cell.
                                Bunka(i, j, k).TlakPáry = (Bunka(i, j, k).DifVodivostZleva * Bunka(i, j - 1, k).TlakPáry _
                                                          + Bunka(i, j, k).DifVodivostZprava * Bunka(i, j + 1, k).TlakPáry _
                                                          + Bunka(i, j, k).DifVodivostZevnitř * Bunka(i + 1, j, k).TlakPáry _
                                                          + Bunka(i, j, k).DifVodivostZvenku * Bunka(i - 1, j, k).TlakPáry _
                                                          + Bunka(i, j, k).DifVodivostShora * Bunka(i, j, k - 1).TlakPáry _
                                                          + Bunka(i, j, k).DifVodivostZdola * Bunka(i, j, k + 1).TlakPáry) _
                                          / (Bunka(i, j, k).DifVodivostZleva + Bunka(i, j, k).DifVodivostZprava _
                                             + Bunka(i, j, k).DifVodivostZevnitř + Bunka(i, j, k).DifVodivostZvenku _
                                             + Bunka(i, j, k).DifVodivostShora + Bunka(i, j, k).DifVodivostZdola)
                            End If

                            ' RevizeTlakuPary runs after the update and before the fluxes. The
                            ' fluxes and the change test below therefore see the revised pressure.
                            RevizeTlakuPary(i, j, k, bSorpce, bVlhkostZMinula)
                            If VýpočetKondenzátu = True Then
                                ' Each term is conductance times (neighbour − cell), positive for
                                ' vapour entering the cell. The terms are computed after the
                                ' update, so their sum is the imbalance left by RevizeTlakuPary.
                                dL = Bunka(i, j, k).DifVodivostZleva * (Bunka(i, j - 1, k).TlakPáry - Bunka(i, j, k).TlakPáry)   'Měrný tok zleva
                                dP = Bunka(i, j, k).DifVodivostZprava * (Bunka(i, j + 1, k).TlakPáry - Bunka(i, j, k).TlakPáry)  'Měrný tok zprava
                                dH = Bunka(i, j, k).DifVodivostZevnitř * (Bunka(i + 1, j, k).TlakPáry - Bunka(i, j, k).TlakPáry) 'Měrný tok zevnitř
                                dD = Bunka(i, j, k).DifVodivostZvenku * (Bunka(i - 1, j, k).TlakPáry - Bunka(i, j, k).TlakPáry)  'Měrný tok z venku
                                dS = Bunka(i, j, k).DifVodivostShora * (Bunka(i, j, k - 1).TlakPáry - Bunka(i, j, k).TlakPáry)  'Měrný tok z shora
                                dZdola = Bunka(i, j, k).DifVodivostZdola * (Bunka(i, j, k + 1).TlakPáry - Bunka(i, j, k).TlakPáry)  'Měrný tok zdola
                                ' The gain adds up only the faces the update used. This keeps the
                                ' dropped faces of sorptive cells out of the moisture balance.
                                If bJeSorpcni_Bunka(i, j, k) And bSorpce = True Then
                                    If bJeSorpcni_Bunka(i, j + 1, k) Then
                                        PrirustekVlhkosti = dH + dD
                                    Else
                                        PrirustekVlhkosti = dH + dD + dP
                                    End If
                                Else
                                    PrirustekVlhkosti = dL + dP + dH + dD + dS + dZdola
                                End If
                                'Krok je v dnech
                                Bunka(i, j, k).PrirustekVlhkostiBehemKroku = PrirustekVlhkosti * 3600 * 24 * Krok / _
                                                                             (dz(k) * dx(j) * dy(i))
                                ' The same value goes to the parallel array so that the value held
                                ' in Bunka and in the array stay equal.
                                PrirustekVlhkostiBehemKroku_Bunka(i, j, k) = PrirustekVlhkosti * 3600 * 24 * Krok / _
                                                                             (dz(k) * dx(j) * dy(i))
                                ' The running total is not divided by volume. It scales the flux
                                ' by 4, divides by RoztečKrokví and RoztečLatí, and converts days
                                ' to seconds, and it is never reset here.
                                CelkovyPrirustekVlhkostiBehemKroku = CelkovyPrirustekVlhkostiBehemKroku + 4 * (PrirustekVlhkosti) / RoztečKrokví / RoztečLatí * 3600 * 24 * Krok
                            End If
                            ' The change is measured against the revised pressure, so
                            ' RevizeTlakuPary adjustments count toward convergence.
                            dif = Abs(dif - Bunka(i, j, k).TlakPáry)
                            If dif > maxDif Then
                                maxDif = dif
                                iMax = i
                                jMax = j
                                kMax = k
                            End If
                    End Select

                    ' The counter grows for every visited cell, including the fixed and anchor
                    ' cells that were not relaxed.
                    nKrokůLocal += 1
                Next
            Next
        Next
    End Sub  '\\\ BilanceVlhkosti

    ''' <summary>
    ''' Makes one Gauss–Seidel sweep of temperature with the thermal conductances from
    ''' VýpočetVodivostí and returns the largest change and its position. It also recomputes the
    ''' surface heat flows into TokHorniPovrch and TokDolniPovrch.
    ''' </summary>
    Private Sub BilanceTepla(ByRef TokHorniPovrch As Double, ByRef TokDolniPovrch As Double, ByRef nKroků As Long, _
                       ByRef maxDif As Double, ByVal testMaxDif As Double, ByRef iMax As Integer, ByRef jMax As Integer, ByRef kMax As Integer)
        Dim i, j, k As Integer
        Dim dif As Double
        Dim dif_teplota As Double
        Dim Tok_H, Tok_D, Tok_Z, Tok_L As Double

        maxDif = -1000000000
        ' Both totals start at zero here, so after the sweep they hold only this sweep's flows.
        ' The vapour sweep instead keeps adding to them.
        TokHorniPovrch = 0
        TokDolniPovrch = 0
        For k = 2 To PočetSloupcůZ - 1
            For i = 1 To PočetŘádků
                For j = 2 To PočetSloupcůX - 1
                    FkMaterial = Bunka(i, j, k).FkMaterial
                    Select Case FkMaterial
                        ' Inner fixed-temperature cells add the heat entering them from row i+1 to
                        ' the top total. The sign is positive when the neighbour is warmer.
                        Case 26, 36                                                                            'Vnitřní konstantní tep. -> zjišťujeme tok
                            Tok_D = 0
                            Tok_H = (-Bunka(i, j, k).VodivostZevnitř * (Bunka(i, j, k).Teplota - _
                                     Bunka(i + 1, j, k).Teplota))

                            TokHorniPovrch = TokHorniPovrch + Tok_H
                        Case 27
                        ' Anchor cells sum the flow from four neighbours and assign it to the top
                        ' or bottom total by typKce and material, exactly as in the vapour sweep.
                        Case 6, 13                                                           'Kotvy
                            Tok_D = 0
                            Tok_D = (-Bunka(i, j, k).VodivostZvenku * (Bunka(i, j, k).Teplota - Bunka(i - 1, j, k).Teplota))
                            Tok_H = (-Bunka(i, j, k).VodivostZevnitř * (Bunka(i, j, k).Teplota - Bunka(i + 1, j, k).Teplota))
                            Tok_Z = (-Bunka(i, j, k).VodivostZprava * (Bunka(i, j, k).Teplota - Bunka(i, j + 1, k).Teplota))
                            Tok_L = (-Bunka(i, j, k).VodivostZleva * (Bunka(i, j, k).Teplota - Bunka(i, j - 1, k).Teplota))
                            Select Case typKce
                                Case 1, 2, 5
                                    If FkMaterial = 13 Then
                                        'KotvyDole
                                        TokHorniPovrch = TokHorniPovrch + Tok_L + Tok_Z + Tok_H + Tok_D
                                    Else 'kot
                                        TokDolniPovrch = TokDolniPovrch + Tok_L + Tok_Z + Tok_H + Tok_D
                                    End If
                                Case 3, 4
                                    If FkMaterial = 13 Then
                                        'Kotvy nahore
                                        TokDolniPovrch = TokDolniPovrch + Tok_L + Tok_Z + Tok_H + Tok_D
                                    Else 'Kotvy dole
                                        TokHorniPovrch = TokHorniPovrch + Tok_L + Tok_Z + Tok_H + Tok_D
                                    End If
                            End Select
                        ' Outer fixed-temperature cells add the heat arriving from row i-1 to the
                        ' bottom total.
                        Case 25, 35                                                              'Venkovní konstantní tep. -> zjišťujeme tok
                            TokDolniPovrch = TokDolniPovrch - Bunka(i, j, k).VodivostZvenku * _
                            (Bunka(i, j, k).Teplota - Bunka(i - 1, j, k).Teplota)
                        Case Else                                                      'Typické bunky - nekonstantní bunky
                            ' The previous temperature is kept to measure this cell's change.
                            dif_teplota = Bunka(i, j, k).Teplota
                            ' The new temperature is the conductance-weighted mean of the six
                            ' neighbours, which makes the net heat flow into the cell zero.
                            ' Example: two neighbours at 20 and 10 with conductances 3 and 1, and
                            ' the rest zero, give (60+10)/4 = 17.5.
                            Bunka(i, j, k).Teplota = (Bunka(i, j, k).VodivostZleva * Bunka(i, j - 1, k).Teplota _
                                                      + Bunka(i, j, k).VodivostZprava * Bunka(i, j + 1, k).Teplota _
                                                      + Bunka(i, j, k).VodivostZevnitř * Bunka(i + 1, j, k).Teplota _
                                                      + Bunka(i, j, k).VodivostZvenku * Bunka(i - 1, j, k).Teplota _
                                                      + Bunka(i, j, k).VodivostShora * Bunka(i, j, k - 1).Teplota _
                                                      + Bunka(i, j, k).VodivostZdola * Bunka(i, j, k + 1).Teplota) / _
                                                      (Bunka(i, j, k).VodivostZleva + Bunka(i, j, k).VodivostZprava _
                                                       + Bunka(i, j, k).VodivostZevnitř + Bunka(i, j, k).VodivostZvenku _
                                                       + Bunka(i, j, k).VodivostShora + Bunka(i, j, k).VodivostZdola)
                            dif = Abs(dif_teplota - Bunka(i, j, k).Teplota)
                            If dif > maxDif Then
                                maxDif = dif
                                iMax = i
                                jMax = j
                                kMax = k
                            End If
                    End Select
                    ' Every visited cell is counted, relaxed or not.
                    nKroků += 1
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Locally refines vapour pressure around the cell with the largest change: it relaxes a box
    ''' around iMax, jMax, kMax, moves the box to the new worst cell, and repeats. iMax, jMax and
    ''' kMax are passed ByVal, so moving the box never changes the caller's values. maxDif is ByRef
    ''' and returns the last box's largest change.
    ''' </summary>
    Private Sub BilanceVlhkostiPavouk(ByRef nKrokůPavouk As Long, ByVal bSorpce As Boolean, ByVal bVlhkostZMinula As Boolean, ByVal vypocetDleEN_ISO13788 As Boolean, ByRef maxDif As Double, ByVal testMaxDif As Double, ByVal iMax As Integer, ByVal jMax As Integer, ByVal kMax As Integer)
        Dim i, j, k As Integer
        Dim dif As Double
        Dim nKrokůPavoukZač As Long = 0
        Dim dR, dC, dV As Integer
        ' The box half-sizes are a tenth of the rows and of the X columns and a fifth of the Z
        ' columns. CInt rounds halves to even, so 25 rows give CInt(2.5) = 2, and 12 Z columns
        ' give CInt(2.4) = 2.
        dR = CInt(PočetŘádků / 10)
        dC = CInt(PočetSloupcůX / 10)
        dV = CInt(PočetSloupcůZ / 5)
        Dim iMinPavouk, iMaxPavouk, jMinPavouk, jMaxPavouk, kMinPavouk, kMaxPavouk As Integer

        While True
            ' Each pass restarts the maximum, so it reflects only the current box.
            maxDif = -100000000
            ' The box is clamped to indices 2 through count-1 in all three directions. Rows 1 and
            ' PočetŘádků, which the full sweep does visit, are never relaxed here.
            iMinPavouk = Max(iMax - dR, 2)
            iMaxPavouk = Min(iMax + dR, PočetŘádků - 1)
            jMinPavouk = Max(jMax - dC, 2)
            jMaxPavouk = Min(jMax + dC, PočetSloupcůX - 1)
            kMinPavouk = Max(kMax - dV, 2)
            kMaxPavouk = Min(kMax + dV, PočetSloupcůZ - 1)

            For i = iMinPavouk To iMaxPavouk
                For j = jMinPavouk To jMaxPavouk
                    For k = kMinPavouk To kMaxPavouk
                        ' Counting happens before the material test, so skipped cells also use up
                        ' the visit budget.
                        nKrokůPavoukZač = nKrokůPavoukZač + 1
                        FkMaterial = Bunka(i, j, k).FkMaterial
                        Select Case FkMaterial
                            ' Anchors and the inner and outer fixed cells are skipped without flux
                            ' bookkeeping. Material 27 is relaxed like an ordinary cell.
                            Case 6, 13, 25, 26, 35, 36
                                Continue For
                            Case Else
                                dif = Bunka(i, j, k).TlakPáry
                                ' The update and the sorption rules match the full sweep,
                                ' including the RevizeTlakuPary call. No moisture gain is recorded
                                ' here.
                                If bJeSorpcni_Bunka(i, j, k) And bSorpce = True Then
                                    If bJeSorpcni_Bunka(i, j + 1, k) Then
                                        Bunka(i, j, k).TlakPáry = (Bunka(i, j, k).DifVodivostZevnitř * Bunka(i + 1, j, k).TlakPáry + Bunka(i, j, k).DifVodivostZvenku * Bunka(i - 1, j, k).TlakPáry) _
                                           / (Bunka(i, j, k).DifVodivostZevnitř + Bunka(i, j, k).DifVodivostZvenku)
                                    Else
                                        Bunka(i, j, k).TlakPáry = (Bunka(i, j, k).DifVodivostZprava * Bunka(i, j + 1, k).TlakPáry + Bunka(i, j, k).DifVodivostZevnitř * Bunka(i + 1, j, k).TlakPáry + Bunka(i, j, k).DifVodivostZvenku * Bunka(i - 1, j, k).TlakPáry) _
                                           / (Bunka(i, j, k).DifVodivostZprava + Bunka(i, j, k).DifVodivostZevnitř + Bunka(i, j, k).DifVodivostZvenku)
                                    End If

                                Else
                                    Bunka(i, j, k).TlakPáry = (Bunka(i, j, k).DifVodivostZleva * Bunka(i, j - 1, k).TlakPáry _
                                                               + Bunka(i, j, k).DifVodivostZprava * Bunka(i, j + 1, k).TlakPáry _
                                                               + Bunka(i, j, k).DifVodivostZevnitř * Bunka(i + 1, j, k).TlakPáry _
                                                               + Bunka(i, j, k).DifVodivostZvenku * Bunka(i - 1, j, k).TlakPáry _
                                                               + Bunka(i, j, k).DifVodivostShora * Bunka(i, j, k - 1).TlakPáry _
                                                               + Bunka(i, j, k).DifVodivostZdola * Bunka(i, j, k + 1).TlakPáry) / _
                                                              (Bunka(i, j, k).DifVodivostZleva + Bunka(i, j, k).DifVodivostZprava _
                                                               + Bunka(i, j, k).DifVodivostZevnitř + Bunka(i, j, k).DifVodivostZvenku _
                                                               + Bunka(i, j, k).DifVodivostShora + Bunka(i, j, k).DifVodivostZdola)
                                End If
                                RevizeTlakuPary(i, j, k, bSorpce, bVlhkostZMinula)
                                dif = Abs(dif - Bunka(i, j, k).TlakPáry)

                                If dif > maxDif Then
                                    maxDif = dif
                                    iMax = i
                                    jMax = j
                                    kMax = k
                                End If

                        End Select

                    Next
                Next
            Next
            ' When the box has settled below testMaxDif, the centre jumps to a random interior
            ' cell. NextDouble·(N-3) lies in [0, N-3), and CInt rounds it to 0..N-3, so adding 2
            ' gives 2..N-1. For N = 20 that is 2..19.
            If maxDif < testMaxDif Then

                iMax = CInt(MyMath.Rnd.NextDouble * (PočetŘádků - 3)) + 2
                jMax = CInt(MyMath.Rnd.NextDouble * (PočetSloupcůX - 3)) + 2
                kMax = CInt(MyMath.Rnd.NextDouble * (PočetSloupcůZ - 3)) + 2
            End If

            ' The loop ends once the visits exceed five times the count of cells between the outer
            ' j and k layers, so the cost is about five full sweeps. Only then is the count added
            ' to nKrokůPavouk.
            If nKrokůPavoukZač > 5 * PočetŘádků * (PočetSloupcůX - 2) * (PočetSloupcůZ - 2) Then

                nKrokůPavouk = nKrokůPavouk + nKrokůPavoukZač
                Exit While
            End If

        End While
    End Sub

    ''' <summary>
    ''' The temperature counterpart of the local vapour refinement. Here maxDif is also ByVal, so
    ''' neither the largest change nor the final box position reaches the caller; only nKrokůPavouk
    ''' does.
    ''' </summary>
    Private Sub BilanceTeplaPavouk(ByRef nKrokůPavouk As Long, ByVal maxDif As Double, ByVal testMaxDif As Double, ByVal iMax As Integer, ByVal jMax As Integer, ByVal kMax As Integer)
        Dim i, j, k As Integer
        Dim dif As Double
        Dim dif_teplota As Double
        Dim nKrokůPavoukZač As Long = 0
        Dim dR, dC, dV As Integer
        dR = CInt(PočetŘádků / 10)
        dC = CInt(PočetSloupcůX / 10)
        dV = CInt(PočetSloupcůZ / 5)
        Dim iMinPavouk, iMaxPavouk, jMinPavouk, jMaxPavouk, kMinPavouk, kMaxPavouk As Integer

        While True
            ' The maximum is reset each pass so that the box follows the worst cell in the current
            ' box only.
            maxDif = -100000000
            iMinPavouk = Max(iMax - dR, 2)
            iMaxPavouk = Min(iMax + dR, PočetŘádků - 1)
            jMinPavouk = Max(jMax - dC, 2)
            jMaxPavouk = Min(jMax + dC, PočetSloupcůX - 1)
            kMinPavouk = Max(kMax - dV, 2)
            kMaxPavouk = Min(kMax + dV, PočetSloupcůZ - 1)

            For i = iMinPavouk To iMaxPavouk
                For j = jMinPavouk To jMaxPavouk
                    For k = kMinPavouk To kMaxPavouk
                        nKrokůPavoukZač = nKrokůPavoukZač + 1
                        FkMaterial = Bunka(i, j, k).FkMaterial
                        Select Case FkMaterial
                            ' Skips anchors and materials 25, 26 and 27. Materials 35 and 36 fall
                            ' to Case Else and are relaxed with the six-neighbour mean.
                            Case 6, 13, 25, 26, 27
                                Continue For
                            Case Else
                                dif_teplota = Bunka(i, j, k).Teplota
                                ' The update is the same weighted mean as in BilanceTepla, applied
                                ' in place in i, j, k loop order.
                                Bunka(i, j, k).Teplota = (Bunka(i, j, k).VodivostZleva * Bunka(i, j - 1, k).Teplota _
                                                          + Bunka(i, j, k).VodivostZprava * Bunka(i, j + 1, k).Teplota _
                                                          + Bunka(i, j, k).VodivostZevnitř * Bunka(i + 1, j, k).Teplota _
                                                          + Bunka(i, j, k).VodivostZvenku * Bunka(i - 1, j, k).Teplota _
                                                          + Bunka(i, j, k).VodivostShora * Bunka(i, j, k - 1).Teplota _
                                                          + Bunka(i, j, k).VodivostZdola * Bunka(i, j, k + 1).Teplota) / _
                                                         (Bunka(i, j, k).VodivostZleva + Bunka(i, j, k).VodivostZprava _
                                                          + Bunka(i, j, k).VodivostZevnitř + Bunka(i, j, k).VodivostZvenku _
                                                          + Bunka(i, j, k).VodivostShora + Bunka(i, j, k).VodivostZdola)
                                dif = Abs(dif_teplota - Bunka(i, j, k).Teplota)

                                If dif > maxDif Then
                                    maxDif = dif
                                    iMax = i
                                    jMax = j
                                    kMax = k
                                End If
                        End Select
                    Next
                Next
            Next
            If maxDif < testMaxDif Then
                ' Settled boxes jump to a random interior centre in the range 2..N-1, computed the
                ' same way as in the vapour routine.
                iMax = CInt(MyMath.Rnd.NextDouble * (PočetŘádků - 3)) + 2
                jMax = CInt(MyMath.Rnd.NextDouble * (PočetSloupcůX - 3)) + 2
                kMax = CInt(MyMath.Rnd.NextDouble * (PočetSloupcůZ - 3)) + 2
            End If

            ' The same budget of about five full interior sweeps ends the loop, and the visits are
            ' added to nKrokůPavouk.
            If nKrokůPavoukZač > 5 * PočetŘádků * (PočetSloupcůX - 2) * (PočetSloupcůZ - 2) Then
                nKrokůPavouk = nKrokůPavouk + nKrokůPavoukZač
                Exit While
            End If
        End While
    End Sub
End Class
