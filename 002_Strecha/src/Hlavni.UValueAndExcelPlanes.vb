' Two routines of the Hlavni form share its grid state: PočetŘádků, PočetSloupcůX/Z, the Bunka
' cells and the error flag chybaVZadavaniHodnot. Excel_RezyRovnobSPovrchem asks for a row index j
' and copies temperature, material and lambda for every (x, z) cell of that row into arrays, then
' writes each array as one block to a sheet named with j. It also fills three summary sheets:
' outer conductivity from the last row, tokIntm2 and PovrchTeplota. VypocetU picks 2D or 3D from
' the project's climate record, builds the construction and runs the climate cycle, stopping if
' either step sets the error flag. It then stores the U, R and correction results and calls
' Ekonomika.
Imports System.Math
Imports Infragistics.Win.UltraWinGrid

Partial Class Hlavni




    Private Sub Excel_RezyRovnobSPovrchem()
        Dim j, k As Integer
        Dim x, z As Integer
        Dim Rez(,) As Double
        Dim Rez2(,) As String
        Dim Rez3(,) As Double
        Dim Rez4(,) As Double
        Dim Rez5(,) As Double
        Dim Rez6(,) As Double
        Dim Rez7(,) As Double
        Dim Rez9(,) As Double


        Dim appExcel As Excel.Application
        Dim xlBook As Excel.Workbook
        ' Static keeps its value between calls: while False, a new Excel instance and workbook are
        ' created; otherwise the running instance's first workbook is reused.
        Static ExcelOn As Boolean

        If ExcelOn = False Then
            appExcel = CreateObject("Excel.Application")
            xlBook = appExcel.Workbooks.Add

        Else
            appExcel = GetObject(, "Excel.Application")
            xlBook = appExcel.Workbooks.Item(1)

        End If


        Dim oSheet(5) As Excel.Worksheet
        Dim xlSheet As Excel.Worksheet
        Dim xlSheet3 As Excel.Worksheet
        Dim xlSheet4 As Excel.Worksheet

        Dim xlSheet5(5) As Excel.Worksheet
        Dim xlSheet6(5) As Excel.Worksheet

        xlSheet4 = xlBook.Worksheets.Add()
        xlSheet4.Name = "Vodivostzvenku"

        xlSheet3 = xlBook.Worksheets.Add()
        xlSheet3.Name = "  tokIntm2"

        xlSheet = xlBook.Worksheets.Add()
        xlSheet.Name = "PovrchTeplota"

        xlBook.Application.Visible = True

        ' Bounds run from 0, so row 0 and column 0 keep their defaults and the written block is
        ' (X+1) by (Z+1); for example X=10, Z=8 fills A1 through I11, with x as the sheet row and
        ' z as the column.
        ReDim Rez(PočetSloupcůX, PočetSloupcůZ)
        ReDim Rez2(PočetSloupcůX, PočetSloupcůZ)
        ReDim Rez3(PočetSloupcůX, PočetSloupcůZ)
        ReDim Rez4(PočetSloupcůX, PočetSloupcůZ)
        ReDim Rez5(PočetSloupcůX, PočetSloupcůZ)
        ReDim Rez6(PočetSloupcůX, PočetSloupcůZ)

        ReDim Rez7(PočetSloupcůX, PočetSloupcůZ)

        ReDim Rez9(PočetSloupcůX, PočetSloupcůZ)

        k = 0
        ' The body runs once: k goes from 0 to 1 and the test k <= 0 then ends the loop.
        Do
            j = PočetŘádků - 1

            ' The answer is converted to Integer; a cancelled or non-numeric answer ends the export.
            ' The default offered is the last grid row, PočetŘádků - 1.
            Dim odpovedJ As String = InputBox("i? PočetŘádků=" & PočetŘádků, _
                         "Rez rovnoběžný s povrchem kce", PočetŘádků - 1)
            If Not Integer.TryParse(odpovedJ, j) Then Exit Sub

            oSheet(k) = xlBook.Worksheets.Add()
            oSheet(k).Name = "teplota" & j

            xlSheet5(k) = xlBook.Worksheets.Add()
            xlSheet5(k).Name = "Materiál" & j

            xlSheet6(k) = xlBook.Worksheets.Add()
            xlSheet6(k).Name = "lambda" & j



            For z = 1 To PočetSloupcůZ

                For x = 1 To PočetSloupcůX

                    Rez(x, z) = Bunka(j, x, z).TlakPáry

                    Rez3(x, z) = Bunka(j, x, z).TlakSytéPáry
                    ' Moisture density is read only for interior cells, so border entries stay 0.
                    If z > 1 And x > 1 And z < PočetSloupcůZ And x < PočetSloupcůX Then _
                        Rez4(x, z) = Bunka(j, x, z).RoVlhkosti
                    Rez5(x, z) = Bunka(j, x, z).Teplota
                    Rez2(x, z) = Bunka(j, x, z).Materiál
                    Rez6(x, z) = Bunka(j, x, z).Lambda
                    Rez7(x, z) = Bunka(j, x, z).SoučDifVodivosti

                    ' Taken from the last row, PočetŘádků, whatever j was chosen.
                    Rez9(x, z) = Bunka(PočetŘádků, x, z).VodivostZvenku

                Next
            Next

            xlBook.Worksheets("teplota" & j).Range(xlBook.Worksheets("teplota" & j).Cells(1, 1), xlBook.Worksheets("teplota" & j).Cells(PočetSloupcůX + 1, PočetSloupcůZ + 1)) = Rez5

            xlBook.Worksheets("Materiál" & j).Range(xlBook.Worksheets("Materiál" & j).Cells(1, 1), xlBook.Worksheets("Materiál" & j).Cells(PočetSloupcůX + 1, PočetSloupcůZ + 1)) = Rez2

            ' Excel matches sheet names without regard to case, so "Lambda" finds the sheet
            ' created as "lambda".
            xlBook.Worksheets("Lambda" & j).Range(xlBook.Worksheets("Lambda" & j).Cells(1, 1), xlBook.Worksheets("Lambda" & j).Cells(PočetSloupcůX + 1, PočetSloupcůZ + 1)) = Rez6


            k = k + 1
        Loop While k <= 0


        xlBook.Worksheets("Vodivostzvenku").Range(xlBook.Worksheets("Vodivostzvenku").Cells(1, 1), xlBook.Worksheets("Vodivostzvenku").Cells(PočetSloupcůX + 1, PočetSloupcůZ + 1)) = Rez9


        ' These two sheets take the form-level arrays directly rather than a slice built here.
        xlBook.Worksheets("  tokIntm2").Range(xlBook.Worksheets("  tokIntm2").Cells(1, 1), xlBook.Worksheets("  tokIntm2").Cells(PočetSloupcůX + 1, PočetSloupcůZ + 1)) = tokIntm2

        xlBook.Worksheets("PovrchTeplota").Range(xlBook.Worksheets("PovrchTeplota").Cells(1, 1), xlBook.Worksheets("PovrchTeplota").Cells(PočetSloupcůX + 1, PočetSloupcůZ + 1)) = PovrchTeplota

    End Sub

    Private Sub VypocetU()
        Dim čas2 As Long
        Dim čas3 As Long

        InfoMess = " "

        progressBar1Value = progressBar1Value + 10

        strDimenzeVypoctu = "2D"
        Dim drVysl() As DataRow
        drVysl = dtKlima_Vypocet.Select("Fk_projekt = " & PkProject)


        ' With no climate record the result is 2D; a record whose Dimenze3D flag is False also
        ' keeps the 2D set above.
        If drVysl.Length < 1 Then
            strDimenzeVypoctu = "2D"

        ElseIf drVysl(0)("Dimenze3D") Then
            strDimenzeVypoctu = "3D"
        End If


        SkladbaKonstrukce(False)

        ' SkladbaKonstrukce can raise the error flag, and the calculation must not continue on bad
        ' input.
        If chybaVZadavaniHodnot = True Then Exit Sub

        sitX = 5
        sitY = 4
        sitZ = 3

        čas2 = MyMath.time()
        KlimatickyCyklus(False, False, False, True, True, False, 1, 1)

        čas3 = MyMath.time()

        If chybaVZadavaniHodnot = True Then Exit Sub


        ' U comes from the climate cycle; R is its reciprocal.
        U6946 = U
        U6946Kor = U6946
        R = 1 / U
        pocetBunekSiteU = pocetBunekSite


        If pocetVrstevIzolace = 1 And R > 0 Then
            ' Applied only with a single insulation layer: RUrsaMZK=0.5 and R=2.5 give 0.01·0.2² =
            ' 0.0004 added to U.
            U6946Kor = U6946Kor + 0.01 * (RUrsaMZK / R) ^ 2
            ' R is recomputed from the uncorrected U, so the correction reaches only U6946Kor.
            R = 1 / U

        End If
        chybaU6946 = chybaU

        Ekonomika()

    End Sub

End Class
