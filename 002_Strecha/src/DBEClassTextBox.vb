' For numeric entry types, fixes decimal separators as the user types: each key press turns '.' or
' ',' into the current culture's separator, and every text change goes through MyMath.CarkaToDot.
Option Strict Off

Public Class DBEClassTextBox
    Inherits DBE.ClassTextBox

    Public Sub New()

    End Sub
    Private Sub txtChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        Select Case Me._EntryType
            Case enEntryType.Number, enEntryType.Numeric
                Dim converted As String = MyMath.CarkaToDot(sender.text)
                ' Writing back only when the text differs stops the write from raising TextChanged
                ' again forever; the caret is restored and clamped to the new length.
                If converted <> sender.text Then
                    Dim caretPos As Integer = sender.SelectionStart
                    sender.text = converted
                    sender.SelectionStart = Math.Min(caretPos, converted.Length)
                End If
        End Select
    End Sub
    Private Sub keyEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Me._EntryType
            Case enEntryType.Number, enEntryType.Numeric
                If e.KeyChar.ToString = "." Or e.KeyChar.ToString = "," Then
                    e.KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                End If
        End Select
    End Sub


End Class
