Imports System.Globalization

''' <summary>
''' Small numeric and text helpers of the calculation and the forms. It is a Module, so its members
''' are also reachable unqualified anywhere in namespace Strecha (Modulo, Holic, CarkaToDot).
''' </summary>
Public Module MyMath

    ''' <summary>
    ''' One generator for the whole program; callers use NextDouble (0 &lt;= x &lt; 1).
    ''' </summary>
    Public ReadOnly Rnd As New Random

    ''' <summary>
    ''' Seconds read from a steady clock; only differences are used, to time the phases of the
    ''' calculation.
    ''' </summary>
    Public Function time() As Long
        Return Stopwatch.GetTimestamp \ Stopwatch.Frequency
    End Function

    ''' <summary>
    ''' Month arithmetic: a is brought into 1..n, not 0..n-1. With n = 12: 21 gives 9, 12 gives 12,
    ''' 13 gives 1, 0 gives 12 and -1 gives 11.
    ''' </summary>
    Public Function Modulo(ByVal a As Double, ByVal n As Double) As Double
        Return ((a - 1) Mod n + n) Mod n + 1
    End Function

    ''' <summary>
    ''' Order of magnitude, Floor(Log10(|x|)), used only to compare two numbers. 0 gives -Infinity
    ''' and NaN gives NaN, so nothing throws.
    ''' </summary>
    Public Function Order(ByVal x As Double) As Double
        Return Math.Floor(Math.Log10(Math.Abs(x)))
    End Function

    ''' <summary>
    ''' Maximum of a 1-D or 2-D array over the values below mez; NaN is skipped. 0 when no value
    ''' qualifies.
    ''' </summary>
    Public Function MaxPole(ByVal pole As Array, ByVal mez As Double) As Double
        Dim max As Double = Double.NegativeInfinity
        For Each hodnota As Double In pole
            If hodnota < mez AndAlso hodnota > max Then max = hodnota
        Next
        If Double.IsNegativeInfinity(max) Then Return 0
        Return max
    End Function

    ''' <summary>
    ''' Minimum of a 1-D or 2-D array over the values above mez (the unused 0 entries of index 0
    ''' stay out); NaN is skipped. 0 when no value qualifies.
    ''' </summary>
    Public Function MinPole(ByVal pole As Array, ByVal mez As Double) As Double
        Dim min As Double = Double.PositiveInfinity
        For Each hodnota As Double In pole
            If hodnota > mez AndAlso hodnota < min Then min = hodnota
        Next
        If Double.IsPositiveInfinity(min) Then Return 0
        Return min
    End Function

    ''' <summary>
    ''' Days in month 1..12 of a common year, the length of a ČSN EN ISO 13788 step.
    ''' </summary>
    Public Function DnuVMesici(ByVal mesic As Integer) As Double
        Return DateTime.DaysInMonth(2001, mesic)
    End Function

    ''' <summary>
    ''' Name of month 1..12 from the message table: tvar 1 "Leden" (msg 354), tvar 2 "ledna"
    ''' (msg 355), and so on in pairs up to msg 377.
    ''' </summary>
    Public Function MesicName(ByVal mesic As Integer, ByVal tvar As Integer) As String
        If tvar = 2 Then Return Mess.Messages.msg(353 + 2 * mesic)
        Return Mess.Messages.msg(352 + 2 * mesic)
    End Function

    ''' <summary>
    ''' The value rounded to the given number of decimals, as text of the current culture.
    ''' </summary>
    Public Function RoundTXT(ByVal x As Double, ByVal mist As Integer) As String
        Return CStr(Math.Round(x, mist))
    End Function

    ''' <summary>
    ''' Čárka na tečku: a number typed or stored with either ',' or '.' gets the decimal separator of
    ''' the current culture, so CDbl/IsNumeric read it right ("0.04" and "0,04" both stay 0.04).
    ''' Text that is not such a number, and text already converted, comes back unchanged. DBNull
    ''' gives "".
    ''' </summary>
    Public Function CarkaToDot(ByVal hodnota As Object) As String
        If hodnota Is Nothing OrElse IsDBNull(hodnota) Then Return ""
        Dim s As String = CStr(hodnota)
        Dim oddelovac As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Dim t As String = s.Replace(",", oddelovac).Replace(".", oddelovac)
        If IsNumeric(t) Then Return t
        Return s
    End Function

    ''' <summary>
    ''' CarkaToDot for each item of a split line.
    ''' </summary>
    Public Function CarkaToDot(ByVal hodnoty() As String) As String()
        Dim vysledek(hodnoty.Length - 1) As String
        For i As Integer = 0 To hodnoty.Length - 1
            vysledek(i) = CarkaToDot(CObj(hodnoty(i)))
        Next
        Return vysledek
    End Function

    ''' <summary>
    ''' Holič: each character of text found in znaky is replaced by the character at the same position
    ''' of nahrady (diacritics, spaces and signs out of file and control names). The length does not
    ''' change. Every caller passes False as the last argument; it changes nothing.
    ''' </summary>
    Public Function Holic(ByVal text As String, ByVal znaky As String, ByVal nahrady As String, ByVal priznak As Boolean) As String
        Dim sb As New System.Text.StringBuilder(text)
        For i As Integer = 0 To sb.Length - 1
            Dim k As Integer = znaky.IndexOf(sb(i))
            If k >= 0 AndAlso k < nahrady.Length Then sb(i) = nahrady(k)
        Next
        Return sb.ToString
    End Function

End Module
