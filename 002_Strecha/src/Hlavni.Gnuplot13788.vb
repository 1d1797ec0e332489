' Appends a gnuplot script section to the project's text file in dataDir and writes the .dat files
' that script plots: twelve monthly moisture cross-sections, a colour-coded material schema of the
' section, and a bar chart of accumulated moisture. Everything comes from class state of Hlavni
' (grids X and Y, RoVlhkosti13788, Bunka, material, akumulovanaVlhkost13788 and display flags),
' and every data file goes through DataWrite. Gnuplot settings persist between plots, so each
' block resets the ranges, palette, labels and view it depends on before its "set out" and plot
' commands. Any exception is passed to SVC.gShowError instead of reaching the caller.
Imports System.Data.OleDb
Imports System.Text
Imports System.IO
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Microsoft.Win32


Partial Class Hlavni

    ''' <summary>
    ''' Builds the whole 13788 section in one pass over the shared grids; the caller decides where
    ''' in the script it lands, because the writer appends.
    ''' </summary>
    Private Sub gnuplot13788()

        Try

            ' The three range strings are built once and reused by every moisture plot and by both
            ' schema plots, so all of them share the same axes.
            Dim rMaxZ As String
            Dim rMaxX As String
            Dim rMinY As String
            Dim rMaxOsa As String
            Dim i, j As Integer
            Dim mesic As Integer
            Dim vystup As String
            Dim zakrok As Integer
            Dim VlhkostRez(,) As Double
            Dim bJeVlhkost As Boolean
            Dim u As Integer
            Dim VymeraSchema(,) As Double
            ' Holds the material ids in order of first appearance, and 0 marks a free slot;
            ' MaterialyPosledniSloupec is indexed by material id and stores that 1-based order, so
            ' ids must stay below 201.
            Dim Materialy(50) As Integer
            Dim MaterialyPosledniSloupec(200) As Integer
            Dim index As Integer
            Dim bJeTam As Boolean

            ' Coordinates are multiplied by 1000 to match the mm axis labels; Replace turns a
            ' culture comma into the dot gnuplot needs. Example: Y value -0.25 gives -250 - 11 =
            ' -261.
            rMinY = CStr(1000 * Y(Y.Length - 2, 0) - 11).Replace(",", ".")
            rMaxX = CStr(Math.Round(1000 * MyMath.MaxPole(X, Double.PositiveInfinity))).Replace(",", ".")
            ' The larger of the y extent and the largest x, used for square axes when realMeasure
            ' is set. Example: Y -0.25 and max X 0.3 give max(239, 300) = 300, so both axes run
            ' from -300 to 300.
            rMaxOsa = CStr(Math.Max(Math.Abs(1000 * Y(Y.Length - 2, 0) + 11), Math.Abs(1000 * MyMath.MaxPole(X, Double.PositiveInfinity)))).Replace(",", ".")

            ' Opened in append mode with ISO-8859-2 so Czech characters in the titles and labels
            ' are encoded consistently with the rest of the script.
            Dim objWrite As New System.IO.StreamWriter(dataDir & "\" & projektNameBezDiak & ".txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))
            objWrite.WriteLine()
            objWrite.WriteLine()
            objWrite.WriteLine("# Vlhkost dle EN ISO 13788")
            objWrite.WriteLine("set format x '%g    '")
            objWrite.WriteLine("set format y '%g    '")
            ' 4095 sets all twelve border bits, so every edge of the 3D box is drawn.
            objWrite.WriteLine("set border 4095")
            objWrite.WriteLine("set ticslevel 0")
            objWrite.WriteLine("set view 50,310")
            objWrite.WriteLine("unset surface")
            objWrite.WriteLine("set style line 100 lt 6 lw 0.5")

            objWrite.WriteLine("set xlabel 'x (mm)'")
            objWrite.WriteLine("set ylabel 'y (mm)'")
            objWrite.WriteLine("set zlabel 'vlhkost (kg/m3)'")
            objWrite.WriteLine("unset pm3d")
            objWrite.WriteLine("set label 1 'Projekt: " & projektName & "'")
            ' "3D" draws a coloured pm3d surface with a colour box, and "contour" draws
            ' pocetIzocar isolines on the base. With any other value, neither block nor the later
            ' splot is written.
            Select Case graph
                Case "3D"
                    objWrite.WriteLine("set colorbox")
                    objWrite.WriteLine("set pm3d solid hidden3d 100")
                Case "contour"
                    objWrite.WriteLine("unset colorbox")
                    objWrite.WriteLine("set contour base")
                    objWrite.WriteLine("set cntrparam bspline")
                    objWrite.WriteLine("set cntrparam levels auto " & pocetIzocar)
                    objWrite.WriteLine("show contour")
            End Select
            ' One z and colour scale is shared by all twelve months, with a floor of 10. Example:
            ' a peak of 4.2 gives 10, and a peak of 23.5 gives 23.51.
            rMaxZ = CStr(Math.Max(10, MyMath.MaxPole(MaxVlhkost, Double.PositiveInfinity) + 0.01)).Replace(",", ".")
            objWrite.WriteLine("set zrange [0:" & rMaxZ & "]")
            objWrite.WriteLine("set cbrange [0:" & rMaxZ & "]")

            ' Each month gets its own data file, title, palette and PNG, numbered by mesic.
            For mesic = 1 To 12

                Dim DataDoSouboru As String = "#sloupce: x-vzdalenost od osy krokve | y-vzdalenost od horniho povrchu konstrukce | vlhkost v rezu " & _
                    "  konstrukci (kg/m3)"
                bJeVlhkost = False
                ' ReDim zeroes the grid every month, so cells that fail the threshold below stay
                ' 0. The grid is indexed (column, row), while RoVlhkosti13788 is indexed (row,
                ' column, month).
                ReDim VlhkostRez(PočetSloupcůX, PočetŘádků)
                ' Only interior rows and columns are read from the moisture array. Rows 0, 1 and
                ' PočetŘádků stay zero, and the edge columns are filled separately below.
                For j = 2 To PočetŘádků - 1
                    For i = 2 To PočetSloupcůX - 1
                        ' Values at or below 0.01 kg/m3 are treated as dry. bJeVlhkost records
                        ' whether any cell of this month passed.
                        If RoVlhkosti13788(j, i, mesic) > 0.01 Then
                            VlhkostRez(i, j) = RoVlhkosti13788(j, i, mesic)
                            bJeVlhkost = True
                        End If
                    Next
                    ' Edge columns 1 and PočetSloupcůX copy their neighbouring interior column
                    ' without the threshold, so the plotted surface reaches the outer x
                    ' coordinates.
                    VlhkostRez(1, j) = RoVlhkosti13788(j, 2, mesic)
                    VlhkostRez(PočetSloupcůX, j) = RoVlhkosti13788(j, PočetSloupcůX - 1, mesic)
                Next

                DataWrite(DataDoSouboru, X, Y, VlhkostRez, dataDir & "\VlhkostRez" & mesic & ".dat", True)
                objWrite.WriteLine()

                ' The month one before prvniMesicKondenzace13788 in the 12-month cycle gets the
                ' special title. Example, with Modulo as a plain remainder: a first month of 4
                ' gives 15 mod 12 = 3.
                If mesic = MyMath.Modulo(prvniMesicKondenzace13788 + 11, 12) Then
                    objWrite.WriteLine("set title " + Strecha.Mess.Messages.msg(268))    '  "  kondenzace  ")
                Else
                    ' The line ends with an apostrophe, so the message text is expected to open
                    ' the quoted title that the month name completes.
                    objWrite.WriteLine("set title " + Strecha.Mess.Messages.msg(269) & MyMath.MesicName(mesic, 2) & "'")    '  "  Vlhkost :  ")
                End If


                ' A month with no moisture gets a flat yellow palette, so the empty section shows
                ' one colour instead of the bottom of the gradient.
                If bJeVlhkost Then
                    objWrite.WriteLine("set palette rgbformulae -30,-31,-32")
                Else
                    objWrite.WriteLine("set palette defined ( 0 'yellow',100 'yellow')")
                End If

                ' With realMeasure, both axes use the same symmetric span so the section keeps its
                ' proportions. Otherwise x is symmetric to rMaxX and y runs from rMinY up to 10.
                If realMeasure Then
                    objWrite.WriteLine("set xrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
                    objWrite.WriteLine("set yrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
                Else
                    objWrite.WriteLine("set xrange [-" & rMaxX & ":" & rMaxX & "]")
                    objWrite.WriteLine("set yrange [" & rMinY & ":10]")
                End If

                ' The script refers to the PNG and .dat files by bare name while they are written
                ' into dataDir, so gnuplot has to run with dataDir as its working directory.
                vystup = "VlhkostRez" & mesic & ".png"

                objWrite.WriteLine("set out '" & vystup & "'")
                Select Case graph
                    Case "3D"
                        objWrite.WriteLine("splot 'VlhkostRez" & mesic & ".dat'")
                    Case "contour"
                        objWrite.WriteLine("splot 'VlhkostRez" & mesic & ".dat' with line palette lw 3")
                End Select

            Next

            ' Contour mode stays on otherwise and would also be applied to the schema plots below.
            objWrite.WriteLine("unset contour")
            'vniřní strana konstrukce pro vykresleni schema
            ReDim VymeraSchema(PočetSloupcůX, PočetŘádků)
            Dim DataDoSouboruSchema As String = "#data pro schema vnitrního povrchu"
            index = 0
            Array.Clear(Materialy, 0, Materialy.Length)
            ' Material numbering follows first appearance while rows are scanned from the last to
            ' the first, at the Z layer PočetSloupcůZ - 1. Example: ids met in order 7, 41, 7, 12
            ' give Materialy = {7, 41, 12, 0, ...}, orders 1, 2, 3, and index = 3.
            For j = PočetŘádků To 1 Step -1
                For i = 2 To PočetSloupcůX - 1
                    ' Fills the id-to-name table lazily from the cell, so legend text is available
                    ' for every material that appears.
                    If material(Bunka(j, i, PočetSloupcůZ - 1).FkMaterial) = "" Then
                        material(Bunka(j, i, PočetSloupcůZ - 1).FkMaterial) = Bunka(j, i, PočetSloupcůZ - 1).Materiál
                    End If
                    bJeTam = False
                    ' This is a linear search of all 51 slots, and free slots hold 0.
                    For u = 0 To Materialy.Length - 1
                        If Bunka(j, i, PočetSloupcůZ - 1).FkMaterial = Materialy(u) Then bJeTam = True
                    Next
                    If Not bJeTam Then
                        ' index counts the distinct materials. The new id goes into the first free
                        ' slot, so its slot position plus 1 equals its recorded order.
                        index = index + 1
                        MaterialyPosledniSloupec(Bunka(j, i, PočetSloupcůZ - 1).FkMaterial) = index
                        Materialy(Array.IndexOf(Materialy, 0)) = Bunka(j, i, PočetSloupcůZ - 1).FkMaterial
                    End If
                    If Bunka(j, i, PočetSloupcůZ - 1).FkMaterial = 15 Then
                        'zasitkovano, nen smysl, ty barvy
                        VymeraSchema(i, j) = ((Array.IndexOf(Materialy, Bunka(j, i, PočetSloupcůZ - 1).FkMaterial)) + 1)
                    Else
                        ' The schema value is the material's 1-based order, so with the example
                        ' above, material 41 is stored as 2; the palette built later colours each
                        ' integer value separately.
                        VymeraSchema(i, j) = ((Array.IndexOf(Materialy, Bunka(j, i, PočetSloupcůZ - 1).FkMaterial)) + 1)
                    End If
                Next
                ' Edge columns repeat their neighbouring interior column, as in the moisture
                ' grids.
                VymeraSchema(1, j) = ((Array.IndexOf(Materialy, Bunka(j, 2, PočetSloupcůZ - 1).FkMaterial)) + 1)
                VymeraSchema(PočetSloupcůX, j) = ((Array.IndexOf(Materialy, Bunka(j, PočetSloupcůX - 1, PočetSloupcůZ - 1).FkMaterial)) + 1)
            Next
            DataWrite(DataDoSouboruSchema, X, Y, VymeraSchema, dataDir & "\RezSchema.dat", False)

            'schema vnitrniho povrchu
            objWrite.WriteLine()
            objWrite.WriteLine()
            objWrite.WriteLine("# schéma řezu konstrukcí")
            ' Autoscaled z and colour ranges replace the fixed moisture scale, so the colour range
            ' follows the material orders actually present.
            objWrite.WriteLine("set pm3d solid hidden3d 100")
            objWrite.WriteLine("set zrange [0:*]")
            objWrite.WriteLine("set cbrange [*:*]")
            ' Labels 2 and 3 are positioned at the top left. With bJsouKrokve they get two texts;
            ' otherwise only label 2 gets text and label 3 keeps just its position.
            objWrite.WriteLine("set label 2 at screen 0.02, 0.89")
            objWrite.WriteLine("set label 3 at screen 0.02, 0.86")
            If bJsouKrokve Then
                objWrite.WriteLine("set label 2 " + Strecha.Mess.Messages.msg(270))   '   " konstr. mimo detail")
                objWrite.WriteLine("set label 3 " + Strecha.Mess.Messages.msg(271))   '  " Legenda:")
            Else
                objWrite.WriteLine("set label 2 " + Strecha.Mess.Messages.msg(271))   '  " Legenda:")
            End If

            ' Each material k (0-based) adds two palette points, k+0.1 and k+1, in the same
            ' colour, so the schema value k+1 lands in a solid band. Example: k = 1 adds "1.1
            ' 'navy',2 'navy',".
            DataDoSouboruSchema = "set palette defined (  "
            For i = 0 To index - 1
                ' The colour is chosen by material id group, and ids not listed fall to pink. Id 0
                ' adds no palette points and no legend entry.
                Select Case Materialy(i)
                    Case 26, 35
                        ' skyblue
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'skyblue'," & _
                        (i + 1).ToString & " 'skyblue',"
                        ' The legend label number is index + 4 - order, and its height is 0.82 -
                        ' 0.03 × (index - order). Example with index 3: order 3 becomes label 4 at
                        ' 0.82, and order 1 becomes label 6 at 0.76, just below labels 2 and 3.
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        ' This second command sets the text of the same label number: a message
                        ' prefix, the material name, and a closing apostrophe.
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(272) & material(Materialy(i)) & "'")
                    Case 25, 36
                        ' BM_podklad
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'navy'," & _
                        (i + 1).ToString & " 'navy',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(273) & material(Materialy(i)) & "'")
                    Case 3, 4, 5, 7, 14, 17, 30, 31, 32, 77
                        ' BM
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'yellow'," & _
                        (i + 1).ToString & " 'yellow',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(274) & material(Materialy(i)) & "'")
                    Case 11, 12, 18, 19, 20, 21, 22, 23, 24, 51
                        ' Fóliový hydroizolační pás
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'dark-blue'," & _
                        (i + 1).ToString & " 'dark-blue',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(275) & material(Materialy(i)) & "'")
                    Case 2, 6, 10, 13, 33
                        ' Folie, Pap, Papir
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'light-blue'," & _
                        (i + 1).ToString & " 'light-blue',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(276) & material(Materialy(i)) & "'")
                    Case 15, 16, 29, 75
                        ' Cihelne
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'dark-yellow'," & _
                        (i + 1).ToString & " 'dark-yellow',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(277) & material(Materialy(i)) & "'")
                    Case 41, 61, 62, 63, 64, 65
                        ' Vzduchove vrstvy
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'light-goldenrod'," & _
                        (i + 1).ToString & " 'light-goldenrod',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(278) & material(Materialy(i)) & "'")
                    Case 1
                        ' nebylo materialy - WHITE
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'white'," & _
                        (i + 1).ToString & " 'white',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(279) & material(Materialy(i)) & "'")
                    Case 40, 42, 49, 50, 56, 57, 60
                        ' OCELOVÝ PLECH, z vnějšku
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'grey'," & _
                        (i + 1).ToString & " 'grey',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(280) & material(Materialy(i)) & "'")
                    Case 58, 59
                        ' NƠMECKAY BENITOVÝ PRODUKT
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'beige'," & _
                        (i + 1).ToString & " 'beige',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(281) & material(Materialy(i)) & "'")
                    Case 66, 67, 73
                        ' Orange - SIN, mineral
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'orange'," & _
                        (i + 1).ToString & " 'orange',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(282) & material(Materialy(i)) & "'")
                    Case 68, 69, 70, 71
                        ' GREEN - dreviny
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'green'," & _
                        (i + 1).ToString & " 'green',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(283) & material(Materialy(i)) & "'")
                    Case 47
                        ' brown - pazdi
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'brown'," & _
                        (i + 1).ToString & " 'brown',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(284) & material(Materialy(i)) & "'")
                    Case 72
                        ' magenta asfaltovy pas
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'magenta'," & _
                        (i + 1).ToString & " 'magenta',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(285) & material(Materialy(i)) & "'")
                    Case 74
                        ' Mass betonova
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'salmon'," & _
                        (i + 1).ToString & " 'salmon',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(286) & material(Materialy(i)) & "'")
                    Case 76
                        ' Cyan - Cihelne3a4_BM
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'cyan'," & _
                        (i + 1).ToString & " 'cyan',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        ' Unlike the other groups, this text is written literally instead of
                        ' coming from the message table.
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " 'cyan -         " & material(Materialy(i)) & "'")
                    Case 79
                        ' red - PEPrS907_Ploch
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'red'," & _
                        (i + 1).ToString & " 'red',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(287) & material(Materialy(i)) & "'")
                    Case 0
                        ' default
                    Case Else
                        ' all others - pink
                        DataDoSouboruSchema = DataDoSouboruSchema & CStr(i + 0.1).Replace(",", ".") & " 'pink'," & _
                        (i + 1).ToString & " 'pink',"
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & " at screen 0.02, " & _
                        CStr(0.82 - 0.03 * (index - MaterialyPosledniSloupec(Materialy(i)))).Replace(",", "."))
                        objWrite.WriteLine("set label " & index + 4 - MaterialyPosledniSloupec(Materialy(i)) & Strecha.Mess.Messages.msg(288) & material(Materialy(i)) & "'")
                End Select
            Next
            ' The trailing comma is removed before the list is closed. With no materials, the
            ' result is an empty "set palette defined (  )".
            DataDoSouboruSchema = DataDoSouboruSchema.TrimEnd(CType(",", Char))
            DataDoSouboruSchema = DataDoSouboruSchema & ")"
            objWrite.WriteLine(DataDoSouboruSchema)
            objWrite.WriteLine("set title " + Strecha.Mess.Messages.msg(289))  '  "  schéma konstrukce ")
            objWrite.WriteLine("unset colorbox")
            objWrite.WriteLine("unset zlabel")
            ' A z scale of 0.3 flattens the box, and "pm3d at b" paints the colour map on the
            ' base, so the schema reads as a flat coloured section.
            objWrite.WriteLine("set view , , 1, 0.3")
            objWrite.WriteLine("set format z '    '")
            objWrite.WriteLine("unset ztics ")
            objWrite.WriteLine("set border")
            objWrite.WriteLine("set pm3d at b")
            If realMeasure Then
                objWrite.WriteLine("set xrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
                objWrite.WriteLine("set yrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
            Else
                objWrite.WriteLine("set xrange [-" & rMaxX & ":" & rMaxX & "]")
                objWrite.WriteLine("set yrange [" & rMinY & ":10]")
            End If
            ' The first image keeps the hidden3d mesh drawn by pm3d; the second, after nohidden3d,
            ' is the same plot without the grid.
            objWrite.WriteLine("set out 'RezSchemaSit.png'")
            objWrite.WriteLine("splot 'RezSchema.dat'")
            objWrite.WriteLine("   ")
            objWrite.WriteLine("set title " + Strecha.Mess.Messages.msg(290))  '  "  schéma konstrukce ")
            objWrite.WriteLine("set pm3d nohidden3d  # odstraní zobrazení sítě")
            If realMeasure Then
                objWrite.WriteLine("set xrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
                objWrite.WriteLine("set yrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
            Else
                objWrite.WriteLine("set xrange [-" & rMaxX & ":" & rMaxX & "]")
                objWrite.WriteLine("set yrange [" & rMinY & ":10]")
            End If
            objWrite.WriteLine("set out 'RezSchema.png'")
            objWrite.WriteLine("splot 'RezSchema.dat'")

            ' Removes labels 2 and 3 and legend labels 4 through index + 3, so they do not appear
            ' on the accumulated-moisture chart. Label 1 is kept and rewritten below.
            For zakrok = 2 To index + 3
                objWrite.WriteLine("unset label " & zakrok)
            Next

            'akumulovana vlhkost
            DataWrite("# akumulovaná vlhkost:  mesic  / akumul. vlhkost (cislovani mesicu je prubezne od zacatku vypoctu)", 0, akumulovanaVlhkost13788, dataDir & "\AkumulVlhkost13788.dat")

            objWrite.WriteLine()
            objWrite.WriteLine()
            objWrite.WriteLine("# Akumulovaná vlhkost 13788")
            objWrite.WriteLine("set xlabel " + Strecha.Mess.Messages.msg(291))  '  "  čas [měsíce] ")
            ' Autoscale clears the fixed x and y ranges left by the schema plots before new ranges
            ' are set.
            objWrite.WriteLine("set autoscale")
            objWrite.WriteLine("set label 1 " + Strecha.Mess.Messages.msg(239) & projektName & "'")    '  "  Projekt:  ")

            ' The y label and title are chosen by the two sorption flags; both must be true for
            ' the first pair.
            If bSorpce And bJeNecoSorpcniho Then
                objWrite.WriteLine("set ylabel " + Strecha.Mess.Messages.msg(292))   '  "  vlhkost [kg/m2] ")
                objWrite.WriteLine("set title " + Strecha.Mess.Messages.msg(293))    '  "  Vlhkost v nesorpčním materiálu po dobu ")
            Else
                objWrite.WriteLine("set ylabel " + Strecha.Mess.Messages.msg(294))  ' "  vlhkost [kg/m2] ")
                objWrite.WriteLine("set title " + Strecha.Mess.Messages.msg(295))    '  "  Akumulovaná vlhkost v konstrukci po dobu")
            End If

            objWrite.WriteLine("set key off")
            objWrite.WriteLine("set out 'AkumulVlhkost13788.png'")
            objWrite.WriteLine("set xrange [0:*]")

            ' The y range has 10 % headroom and a floor of 0.1. Example: a peak of 0.5 gives 0.55,
            ' and an all-zero series gives 0.1, so the range is never empty.
            Dim yMax As String = CStr(Math.Max((MyMath.MaxPole(akumulovanaVlhkost13788, Double.PositiveInfinity) * 1.1), 0.1))

            objWrite.WriteLine("set yrange [0:" & yMax.Replace(",", ".") & "]")

            vystup = "set xtics ("

            ' Longer cycles get sparser ticks. Example: 1 year labels every 2nd month, 2 years
            ' every 3rd, 3 years every 6th, and more years every 12th.
            Select Case pocetRokuCyklu
                Case 1
                    zakrok = 2
                Case 2
                    zakrok = 3
                Case 3
                    zakrok = 6
                Case Else
                    zakrok = 12
            End Select

            ' Point i is named after the calendar month prvniMesicKondenzace13788 + i - 1.
            ' Example, with first month 4 and step 2: i = 1, 3, 5 give months 4, 6, 8.
            For i = 1 To akumulovanaVlhkost13788.Length Step zakrok
                mesic = CInt(MyMath.Modulo(prvniMesicKondenzace13788 + i - 1, 12))
                vystup = vystup & "'" & MyMath.MesicName(mesic, 1) & "'" & i & ","
            Next
            ' Removes the comma after the last tick before closing the xtics list.
            vystup = vystup.TrimEnd(CType(",", Char)) & ")"
            objWrite.WriteLine(vystup)

            objWrite.WriteLine("set boxwidth 0.5 ")
            objWrite.WriteLine("plot 'AkumulVlhkost13788.dat' with boxes fs solid 0.25")
            ' Leaves label 2 holding blank text for anything plotted after this section in the
            ' same script.
            objWrite.WriteLine("set label 2 '  '")

            ' Closing flushes the appended section; the .dat files were already written by
            ' DataWrite.
            objWrite.Close()

        Catch ex As Exception
            ' Errors are reported here and not rethrown, so the script and data files may be only
            ' partly written.
            SVC.gShowError(ex, "gnuplotHlavickaTaT")
        End Try

    End Sub


End Class
