' Derives surface results from the 3-D cell grid Bunka and exports a cross-section of that grid to
' Excel. PovrchTeplotaTlak calls TlakSytéPáry and then reads the outermost cell layer on the side
' chosen by typKce. It fills PovrchTeplota, tokIntm2 and PovrchRh, tracks the extreme surface
' temperatures and, when asked, finds the critical temperature tcr and stores the month's minimum.
' VypocetXYZ turns the cell widths dx, dy and dz into centre coordinates in the shared arrays X, Y
' and Z. Excel_RezyKolmoNaLatě writes the middle X slice of the grid and the monthly moisture
' totals to named worksheets, then saves the workbook.
Option Explicit On
Partial Class Hlavni

  ''' <summary>
  ''' When True, Excel_RezyKolmoNaLatě attaches to the running Excel instance and its first workbook
  ''' instead of starting a new one.
  ''' </summary>
  Private bExcelBezi As Boolean

  ''' <summary>
  ''' The three result arrays are reallocated on every call, so values from an earlier month are
  ''' discarded. Only the interior columns 2..PočetSloupcůX-1 and 2..PočetSloupcůZ-1 are computed,
  ''' and the border entries are filled only when bNavrhove is set.
  ''' </summary>
  Private Sub PovrchTeplotaTlak(mesic As Integer, vypocetDleEN_ISO13788 As Boolean, bNavrhove As Boolean)
    'vypočítá hodnoty teplot a tlaků na povrchu konstrukce
    'pokud je parametr vypocetDleEN_ISO13788 = true je navíc vypočítána minTeplotaPovrchu_13788() pro dané období
    'pokud je parametr bNavrhove = true je navíc vypočtena teplota Tcr
    ReDim PovrchTeplota(PočetSloupcůX, PočetSloupcůZ)
    ReDim tokIntm2(PočetSloupcůX, PočetSloupcůZ)
    ReDim PovrchRh(PočetSloupcůX, PočetSloupcůZ)
    Call TlakSytéPáry()
    ' The running extremes start far outside any realistic surface temperature, so the first
    ' computed surface value can replace them.
    minTeplotaPovrchu = 200
    maxTeplotaPovrchu = -200
    Dim imaxteplotyPovrchu As Integer
    Dim iminteplotyPovrchu As Integer
    Dim jmaxteplotyPovrchu As Integer
    Dim jminteplotyPovrchu As Integer
    Dim klemaxteplotyPovrchu As Integer
    Dim klemintteplotyPovrchu As Integer
    Dim p1 As Double
    Dim p0 As Double
    For j = 2 To PočetSloupcůZ - 1
      For i = 2 To PočetSloupcůX - 1
        Select Case typKce
          ' Types 1, 2 and 5 take the surface at the last row and its neighbour above; types 3 and
          ' 4 use rows 1 and 2 with the upper-side climate values.
          Case 1, 2, 5
            PovrchRh(i, j) = Bunka(PočetŘádků, i, j).TlakSytéPáry * RhDole
            tokIntm2(i, j) = Bunka(PočetŘádků, i, j).VodivostZvenku * (Bunka(PočetŘádků, i, j).Teplota - Bunka(PočetŘádků - 1, i, j).Teplota) / dx(i) / dz(j)
            PovrchTeplota(i, j) = Bunka(PočetŘádků, i, j).Teplota - tokIntm2(i, j) * RsDole
            ' The stored surface temperature is the interface temperature between the two cells,
            ' weighted by each cell's conductance lambda/dy. With equal lambda and dy, cells at 20
            ' and 10 give 15; halving the outer cell's dy pulls the result toward that cell's
            ' temperature.
            PovrchTeplota(i, j) = (Bunka(PočetŘádků, i, j).Teplota * dy(PočetŘádků - 1) * Bunka(PočetŘádků, i, j).Lambda + Bunka(PočetŘádků - 1, i, j).Teplota * dy(PočetŘádků) * Bunka(PočetŘádků - 1, i, j).Lambda) / (dy(PočetŘádků - 1) * Bunka(PočetŘádků, i, j).Lambda + dy(PočetŘádků) * Bunka(PočetŘádků - 1, i, j).Lambda)
            NajdiBunkuSMax_MinHodnotou(PovrchTeplota(i, j), maxTeplotaPovrchu, minTeplotaPovrchu, imaxteplotyPovrchu, iminteplotyPovrchu, jmaxteplotyPovrchu, jminteplotyPovrchu, klemaxteplotyPovrchu, klemintteplotyPovrchu, PočetŘádků, i, j)
          Case 3, 4
            PovrchRh(i, j) = Bunka(1, i, j).TlakSytéPáry * RhNahoře
            tokIntm2(i, j) = Bunka(1, i, j).VodivostZevnitř * (Bunka(1, i, j).Teplota - Bunka(2, i, j).Teplota) / dx(i) / dz(j)
            PovrchTeplota(i, j) = Bunka(1, i, j).Teplota - tokIntm2(i, j) * RsNahoře
            PovrchTeplota(i, j) = (Bunka(1, i, j).Teplota * dy(2) * Bunka(1, i, j).Lambda + Bunka(2, i, j).Teplota * dy(1) * Bunka(2, i, j).Lambda) / (dy(2) * Bunka(1, i, j).Lambda + dy(1) * Bunka(2, i, j).Lambda)
            NajdiBunkuSMax_MinHodnotou(PovrchTeplota(i, j), maxTeplotaPovrchu, minTeplotaPovrchu, imaxteplotyPovrchu, iminteplotyPovrchu, jmaxteplotyPovrchu, jminteplotyPovrchu, klemaxteplotyPovrchu, klemintteplotyPovrchu, 1, i, j)
        End Select
        ' Saturation pressure at the surface temperature in kelvin, using the water branch above 0
        ' °C and the ice branch otherwise; 20 °C gives about 2337.
        p1 = PovrchTeplota(i, j) + 273.15
        If p1 > 273.15 Then
          p0 = 10 ^ ((10.245 * p1 - 2140.96) / (p1 - 37.15))
        Else
          p0 = 10 ^ ((12.56 * p1 - 2670.22) / (p1))
        End If
        ' PovrchRh first held the cell's saturation pressure times the ambient humidity, which is
        ' a vapour pressure. It now becomes 100 times that pressure over the saturation pressure
        ' at the surface temperature.
        PovrchRh(i, j) = 100 * PovrchRh(i, j) / p0
      Next i
    Next j
    If bNavrhove Then
      Select Case typKce
        Case 1, 2, 5
          p1 = teplotaDole + 273.15
          If p1 > 273.15 Then
            p0 = 10 ^ ((10.245 * p1 - 2140.96) / (p1 - 37.15))
          Else
            p0 = 10 ^ ((12.56 * p1 - 2670.22) / (p1))
          End If
          ' pcr is the saturation pressure at which the ambient vapour pressure would give 0.8
          ' relative humidity. If RhDole is 0.5 at 20 °C, pcr is about 2337 × 0.5 / 0.8 ≈ 1460.
          pcr = p0 * RhDole / 0.8
        Case 3, 4
          p1 = teplotaNahoře + 273.15
          If p1 > 273.15 Then
            p0 = 10 ^ ((10.245 * p1 - 2140.96) / (p1 - 37.15))
          Else
            p0 = 10 ^ ((12.56 * p1 - 2670.22) / (p1))
          End If
          pcr = p0 * RhNahoře / 0.8
      End Select

      ' Steps down from the ambient temperature in 0.05 K steps until the saturation pressure
      ' drops to pcr, so tcr is about 12.6 °C in the example above. If 270 K is passed first, tcr
      ' keeps the last tested temperature, near −3.1 °C.
      For p1 = p1 To 270 Step -0.05
        If p1 > 273.15 Then
          p0 = 10 ^ ((10.245 * p1 - 2140.96) / (p1 - 37.15))
        Else
          p0 = 10 ^ ((12.56 * p1 - 2670.22) / (p1))
        End If
        tcr = p1 - 273.15
        If p0 <= pcr Then
          Exit For
        End If
      Next p1

      ' Edge entries copy their nearest interior neighbour, so the full array can be plotted
      ' without empty borders.
      For i = 2 To PočetSloupcůX - 1
        PovrchRh(i, 1) = PovrchRh(i, 2)
        PovrchRh(i, PočetSloupcůZ) = PovrchRh(i, PočetSloupcůZ - 1)
        PovrchTeplota(i, 1) = PovrchTeplota(i, 2)
        PovrchTeplota(i, PočetSloupcůZ) = PovrchTeplota(i, PočetSloupcůZ - 1)
      Next i
      For j = 2 To PočetSloupcůZ - 1
        PovrchRh(1, j) = PovrchRh(2, j)
        PovrchRh(PočetSloupcůX, j) = PovrchRh(PočetSloupcůX - 1, j)
        PovrchTeplota(1, j) = PovrchTeplota(2, j)
        PovrchTeplota(PočetSloupcůX, j) = PovrchTeplota(PočetSloupcůX - 1, j)
      Next j
      ' Corners take the diagonal interior value, because the edge loops above cover only indices
      ' 2..n-1.
      PovrchRh(1, 1) = PovrchRh(2, 2)
      PovrchRh(PočetSloupcůX, PočetSloupcůZ) = PovrchRh(PočetSloupcůX - 1, PočetSloupcůZ - 1)
      PovrchRh(1, PočetSloupcůZ) = PovrchRh(2, PočetSloupcůZ - 1)
      PovrchRh(PočetSloupcůX, 1) = PovrchRh(PočetSloupcůX - 1, 2)

      PovrchTeplota(1, 1) = PovrchTeplota(2, 2)
      PovrchTeplota(PočetSloupcůX, PočetSloupcůZ) = PovrchTeplota(PočetSloupcůX - 1, PočetSloupcůZ - 1)
      PovrchTeplota(1, PočetSloupcůZ) = PovrchTeplota(2, PočetSloupcůZ - 1)
      PovrchTeplota(PočetSloupcůX, 1) = PovrchTeplota(PočetSloupcůX - 1, 2)
    End If
    ' Records the minimum surface temperature of this month for the EN ISO 13788 evaluation.
    If vypocetDleEN_ISO13788 = True Then minTeplotaPovrchu_13788(mesic) = minTeplotaPovrchu
  End Sub
  Private Sub VýpisDoListů(vynulovat As Boolean, ladění As Boolean)

  End Sub

  ''' <summary>
  ''' Coordinates are cell centres measured from the first boundary. The first and last cells act as
  ''' zero-width edges, so only half of each neighbouring width is added there. For example,
  ''' dx(2)=0.1 and dx(3)=0.2 give X = 0, 0.05, 0.2.
  ''' </summary>
  Private Sub VypocetXYZ()
    ReDim X(0, PočetSloupcůX - 1)
    ReDim Y(PočetŘádků - 1, 0)
    ReDim Z(PočetSloupcůZ - 1, 0)
    For i = 1 To PočetSloupcůX
      Select Case i
        Case 1
          X(0, 0) = 0
        Case 2
          X(0, 1) = X(0, 0) + dx(2) / 2
        Case PočetSloupcůX
          X(0, i - 1) = X(0, i - 2) + dx(i - 1) / 2
        Case Else
          X(0, i - 1) = X(0, i - 2) + (dx(i - 1) + dx(i)) / 2
      End Select
    Next i
    For j = 1 To PočetŘádků
      Select Case j
        Case 1
          ' Y runs downward: the first row lies slightly above zero and every later row is lower
          ' than the previous one.
          Y(j - 1, 0) = (dy(j) / 2) / 100
        Case 2
          Y(j - 1, 0) = 0 - dy(j) / 2
        Case PočetŘádků
          Y(j - 1, 0) = Y(j - 2, 0) - (dy(j - 1) + dy(j) / 100) / 2
        Case Else
          Y(j - 1, 0) = Y(j - 2, 0) - (dy(j - 1) + dy(j)) / 2
      End Select
    Next j
    For i = 1 To PočetSloupcůZ
      Select Case i
        Case 1
          Z(0, 0) = 0
        Case 2
          Z(1, 0) = Z(0, 0) + dz(2) / 2
        Case PočetSloupcůZ
          Z(i - 1, 0) = Z(i - 2, 0) + dz(i - 1) / 2
        Case Else
          Z(i - 1, 0) = Z(i - 2, 0) + (dz(i - 1) + dz(i)) / 2
      End Select
    Next i
  End Sub
  ''' <summary>
  ''' Exports the slice at the middle X column across all rows and Z columns. Each quantity goes to
  ''' its own sheet, and the moisture sheet also holds the monthly summaries.
  ''' </summary>
  Private Sub Excel_RezyKolmoNaLatě(fileName As String)
    Dim a As Integer
    Dim imid As Integer
    Dim RoVlhkosti(,) As Double
    Dim Lambda(,) As Double

    Dim TlakSytéPáryArray(,) As Double
    Dim Materiál(,) As String
    Dim Teplota(,) As Double
    Dim TlakPáry(,) As Double

    Dim SoučDifVodivosti(,) As Double
    Dim ArPricPomVlhKzaM(,) As String
    Dim ArZmenaVlhkKrok(,) As String
    Dim ExcelApp As Excel.Application
    Dim WorkBook As Excel.Workbook

    If bExcelBezi = False Then
      ExcelApp = CreateObject("Excel.Application")
      WorkBook = ExcelApp.Workbooks.Add
    Else
      ExcelApp = GetObject(, "Excel.Application")
      WorkBook = ExcelApp.Workbooks.Item(1)
    End If

    ' The first sheet is renamed rather than added; each later Add inserts a new sheet with the
    ' name given to it.
    Dim grafy As Excel.Worksheet = WorkBook.Worksheets.Item(1)
    grafy.Name = "Vlhkost"
    WorkBook.Worksheets("Vlhkost").Cells.Clear()

    Dim Teploty As Excel.Worksheet
    Teploty = WorkBook.Worksheets.Add
    Teploty.Name = "teplota"

    Dim TlakSytéPár As Excel.Worksheet
    TlakSytéPár = WorkBook.Worksheets.Add
    TlakSytéPár.Name = "TlakSytéPáry"

    Dim TlakPár As Excel.Worksheet
    TlakPár = WorkBook.Worksheets.Add
    TlakPár.Name = "TlakPáry"

    Dim Tmateriálu As Excel.Worksheet
    Tmateriálu = WorkBook.Worksheets.Add
    Tmateriálu.Name = "Materiál"

    Dim Lmbda As Excel.Worksheet
    Lmbda = WorkBook.Worksheets.Add
    Lmbda.Name = "lambda"

    Dim SoučinitelDifVod As Excel.Worksheet
    SoučinitelDifVod = WorkBook.Worksheets.Add
    SoučinitelDifVod.Name = "SoučDifVodivosti"

    WorkBook.Application.Visible = True 'start excelu viditelne
    ArPricPomVlhKzaM = New String(14, 0) {}
    ArZmenaVlhkKrok = New String(14, 0) {}

    TlakPár.Cells.Clear()
    TlakSytéPár.Cells.Clear()
    Teploty.Cells.Clear()
    grafy.Cells.Clear()
    Tmateriálu.Cells.Clear()
    Lmbda.Cells.Clear()
    SoučinitelDifVod.Cells.Clear()
    ReDim RoVlhkosti(PočetŘádků, PočetSloupcůZ)
    ReDim TlakSytéPáryArray(PočetŘádků, PočetSloupcůZ)
    ReDim Materiál(PočetŘádků, PočetSloupcůZ)
    ReDim Teplota(PočetŘádků, PočetSloupcůZ)
    ReDim TlakPáry(PočetŘádků, PočetSloupcůZ)


    ReDim Lambda(PočetŘádků, PočetSloupcůZ)
    ReDim SoučDifVodivosti(PočetŘádků, PočetSloupcůZ)

    ' The result is rounded to Integer using banker's rounding. PočetSloupcůX = 11 gives 6, and 12
    ' gives 6.5, which also rounds to 6.
    imid = (2 + PočetSloupcůX - 1) / 2

    ' The arrays are filled from index 1, so row 0 and column 0 stay empty. On the sheets they
    ' become the first row and column, and cell (i+1, j+1) holds grid row i, column j.
    For i = 1 To PočetŘádků
      For j = 1 To PočetSloupcůZ
        TlakPáry(i, j) = Bunka(i, imid, j).TlakPáry
        TlakSytéPáryArray(i, j) = Bunka(i, imid, j).TlakSytéPáry
        ' Moisture density is taken only for interior cells; boundary entries remain zero.
        If i > 1 And j > 1 And i < PočetŘádků And j < PočetSloupcůZ Then
          RoVlhkosti(i, j) = Bunka(i, imid, j).RoVlhkosti
        End If


        Teplota(i, j) = Bunka(i, imid, j).Teplota
        Materiál(i, j) = Bunka(i, imid, j).Materiál
        Lambda(i, j) = Bunka(i, imid, j).Lambda
        SoučDifVodivosti(i, j) = Bunka(i, imid, j).SoučDifVodivosti

      Next j
    Next i

    ' Column A of the moisture sheet gets monthly increments in rows 2–13, the yearly total in row
    ' 14 and the unit in row 15. Monthly changes go in rows 17–28, with a sum formula over those
    ' rows in row 29.
    ArPricPomVlhKzaM(14, 0) = "(kg/m2)"
    ArZmenaVlhkKrok(1, 0) = "Vlhkost:"
    ArZmenaVlhkKrok(14, 0) = "=suma(a17:a28)"
    For a = 1 To 12
      ArPricPomVlhKzaM(a, 0) = CelkovyPrirustekVlhkostiZaMesic(a)
      ArZmenaVlhkKrok(1 + a, 0) = ZmenaVlhkostiZaMesic(a)
    Next a

    ArPricPomVlhKzaM(13, 0) = CelkovýNárůstVlhkostiZaRok

    WorkBook.Worksheets("TlakPáry").Range(WorkBook.Worksheets("TlakPáry").Cells(1, 1), WorkBook.Worksheets("TlakPáry").Cells(PočetŘádků + 1, PočetSloupcůZ + 1)) = TlakPáry
    WorkBook.Worksheets("TlakSytéPáry").Range(WorkBook.Worksheets("TlakSytéPáry").Cells(1, 1), WorkBook.Worksheets("TlakSytéPáry").Cells(PočetŘádků + 1, PočetSloupcůZ + 1)) = TlakSytéPáryArray
    WorkBook.Worksheets("Vlhkost").Range(WorkBook.Worksheets("Vlhkost").Cells(1, 1), WorkBook.Worksheets("Vlhkost").Cells(PočetŘádků + 1, PočetSloupcůZ + 1)) = RoVlhkosti
    WorkBook.Worksheets("Vlhkost").Range(WorkBook.Worksheets("Vlhkost").Cells(15, 1), WorkBook.Worksheets("Vlhkost").Cells(29, 1)) = ArZmenaVlhkKrok
    ' This range is written last, so row 15 ends with the unit text from ArPricPomVlhKzaM, not the
    ' empty first entry of ArZmenaVlhkKrok.
    WorkBook.Worksheets("Vlhkost").Range(WorkBook.Worksheets("Vlhkost").Cells(1, 1), WorkBook.Worksheets("Vlhkost").Cells(15, 1)) = ArPricPomVlhKzaM

    WorkBook.Worksheets("teplota").Range(WorkBook.Worksheets("teplota").Cells(1, 1), WorkBook.Worksheets("teplota").Cells(PočetŘádků + 1, PočetSloupcůZ + 1)) = Teplota
    WorkBook.Worksheets("Materiál").Range(WorkBook.Worksheets("Materiál").Cells(1, 1), WorkBook.Worksheets("Materiál").Cells(PočetŘádků + 1, PočetSloupcůZ + 1)) = Materiál
    WorkBook.Worksheets("Lambda").Range(WorkBook.Worksheets("Lambda").Cells(1, 1), WorkBook.Worksheets("Lambda").Cells(PočetŘádků + 1, PočetSloupcůZ + 1)) = Lambda
    WorkBook.Worksheets("SoučDifVodivosti").Range(WorkBook.Worksheets("SoučDifVodivosti").Cells(1, 1), WorkBook.Worksheets("SoučDifVodivosti").Cells(PočetŘádků + 1, PočetSloupcůZ + 1)) = SoučDifVodivosti
    WorkBook.SaveAs(fileName)
  End Sub

  Public Sub DetectExcel()    'Identify if Excel Response has taken long, this will help us to anticipate disruption of program execution

    Dim XLhWnd As Long

    ' XLMAIN is the window class of Excel's main window; a zero handle means no Excel window was
    ' found, so nothing is sent.
    XLhWnd = FindWindow("XLMAIN", 0)
    If XLhWnd = 0 Then
      Exit Sub
    End If

    ' Sends message &H412 to that window with both parameters zero.
    SendMessage(XLhWnd, &H412, 0, 0)

  End Sub

End Class
