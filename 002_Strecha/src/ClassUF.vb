' Helpers that load embedded resources, read the active grid row and turn database values into
' text, numbers and booleans, with DBNull mapped to a default.
Imports System.IO

Public Class ClassUF ''''''############################ User Functions ################################

    Public Shared Function GetEmbeddedImage _
       (ByVal Filename As String) As Bitmap
        Dim t As Type = GetType(ClassUF)
        Dim s As Stream = t.Module.Assembly.GetManifestResourceStream(t, Filename)
        Dim src As New Bitmap(s)
        ' Copying frees the image from the stream, which GDI+ needs open for the first bitmap's
        ' lifetime, so both can be released here.
        Dim img As New Bitmap(src)
        src.Dispose()
        s.Close()
        Return img
    End Function
    Public Shared Function GetEmbeddedStream _
    (ByVal Filename As String) As Stream

        Dim assem As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
        GetEmbeddedStream = assem.GetManifestResourceStream(Filename)
    End Function
    Public Shared Function GetActiveRow(ByVal grd_ As Infragistics.Win.UltraWinGrid.UltraGrid) As Data.DataRow
        If IsNothing(grd_.ActiveRow) Then Return Nothing
        Dim drv As System.Data.DataRowView = grd_.ActiveRow.ListObject
        If IsNothing(drv) Then Return Nothing
        Return drv.Row
    End Function
    Public Shared Function nlTXT(ByRef val_ As Object) As String
        If IsDBNull(val_) Then Return ""
        Return val_

    End Function
    Public Shared Function nlNUM(ByRef val_ As Object) As Double
        If IsDBNull(val_) Then Return 0
        ' Text that is not numeric gives 0: "abc" becomes 0, while "12" becomes 12.
        If Not IsNumeric(val_) Then Return 0

        Return val_

    End Function
    Public Shared Function nlBOOL(ByVal val_ As Object) As Boolean
        If IsDBNull(val_) Then Return False
        ' Only "True" or "1" count as true: a Boolean True or the integer 1 qualify, but "yes"
        ' gives False.
        If val_.ToString = "True" Or val_.ToString = "1" Then Return True

        Return False
    End Function

End Class
