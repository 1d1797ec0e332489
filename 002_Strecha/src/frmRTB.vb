Public Class frmRTB

    ' The project description editor. frmProject places it in the tab "Informace o projektu"
    ' (TopLevel = False) and copies rtbDoc.Rtf into the hidden txtProjektInfo (field Info) on
    ' every ControlValueChanged, so the description is saved with the project.
    Public Event ControlValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ' Raised for typed text and for text set by code alike; while a project loads, the caller
    ' passes its justLoading flag on to SetUpdate.
    Private Sub rtbDoc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDoc.TextChanged
        RaiseEvent ControlValueChanged(Me, e)
    End Sub

    ''' <summary>
    ''' RichTextBox whose Rtf keeps Czech letters. Mono's own Rtf writes them as wrong
    ''' code-page escapes and reads \u escapes as "?", so the description is kept as plain
    ''' text in RTF: \uN? for every letter above 127, \par for line ends. Reading takes the
    ''' text of any RTF, also one written on Windows (\'xx in its \ansicpg code page);
    ''' formatting is not kept.
    ''' </summary>
    Public Class RtfTextBox
        Inherits System.Windows.Forms.RichTextBox

        Public Shadows Property Rtf() As String
            Get
                Dim sb As New System.Text.StringBuilder("{\rtf1\ansi\ansicpg1250\deff0{\fonttbl{\f0\fnil\fcharset238 Microsoft Sans Serif;}}\f0\fs20 ")
                For Each c As Char In Me.Text
                    Select Case c
                        Case "\"c, "{"c, "}"c
                            sb.Append("\"c).Append(c)
                        Case ControlChars.Lf
                            sb.Append("\par ")
                        Case ControlChars.Cr
                        Case ControlChars.Tab
                            sb.Append("\tab ")
                        Case Else
                            If AscW(c) > 127 Then
                                sb.Append("\u").Append(CShort(AscW(c) - If(AscW(c) > 32767, 65536, 0))).Append("?"c)
                            Else
                                sb.Append(c)
                            End If
                    End Select
                Next
                Return sb.Append("}").ToString
            End Get
            Set(ByVal value As String)
                If value Is Nothing OrElse Not value.StartsWith("{\rtf") Then
                    Me.Text = value
                Else
                    Me.Text = RtfNaText(value)
                End If
            End Set
        End Property

        ' The text of an RTF document: groups of fonts, colours, styles, info, pictures and
        ' \* destinations are skipped; \uN is followed by \ucN (default 1) substitute characters.
        Private Shared Function RtfNaText(ByVal rtf As String) As String
            Dim sb As New System.Text.StringBuilder
            Dim kodovani As System.Text.Encoding = System.Text.Encoding.GetEncoding(1250)
            Dim skupiny As New Stack(Of Boolean)
            Dim preskocit As Boolean = False
            Dim ucZnaku As Integer = 1, zbyva As Integer = 0
            Dim i As Integer = 0
            While i < rtf.Length
                Dim c As Char = rtf(i)
                If c = "{"c Then
                    skupiny.Push(preskocit)
                    i += 1
                ElseIf c = "}"c Then
                    If skupiny.Count > 0 Then preskocit = skupiny.Pop()
                    i += 1
                ElseIf c = ControlChars.Cr OrElse c = ControlChars.Lf Then
                    i += 1
                ElseIf c = "\"c AndAlso i + 1 < rtf.Length Then
                    Dim n As Char = rtf(i + 1)
                    If n = "'"c AndAlso i + 3 < rtf.Length Then
                        Dim b As Byte = Convert.ToByte(rtf.Substring(i + 2, 2), 16)
                        If zbyva > 0 Then
                            zbyva -= 1
                        ElseIf Not preskocit Then
                            sb.Append(kodovani.GetString(New Byte() {b}))
                        End If
                        i += 4
                    ElseIf n = "*"c Then
                        preskocit = True
                        i += 2
                    ElseIf Char.IsLetter(n) Then
                        Dim j As Integer = i + 1
                        While j < rtf.Length AndAlso Char.IsLetter(rtf(j))
                            j += 1
                        End While
                        Dim slovo As String = rtf.Substring(i + 1, j - i - 1)
                        Dim k As Integer = j
                        If k < rtf.Length AndAlso rtf(k) = "-"c Then k += 1
                        While k < rtf.Length AndAlso Char.IsDigit(rtf(k))
                            k += 1
                        End While
                        Dim param As Integer = 0
                        Dim maParam As Boolean = k > j AndAlso Integer.TryParse(rtf.Substring(j, k - j), param)
                        If k < rtf.Length AndAlso rtf(k) = " "c Then k += 1
                        i = k
                        Select Case slovo
                            Case "par", "line"
                                If Not preskocit Then sb.Append(ControlChars.Lf)
                            Case "tab"
                                If Not preskocit Then sb.Append(ControlChars.Tab)
                            Case "u"
                                If maParam AndAlso Not preskocit Then sb.Append(ChrW(If(param < 0, param + 65536, param)))
                                zbyva = ucZnaku
                            Case "uc"
                                If maParam Then ucZnaku = param
                            Case "ansicpg"
                                Try
                                    If maParam Then kodovani = System.Text.Encoding.GetEncoding(param)
                                Catch ex As Exception
                                End Try
                            Case "fonttbl", "colortbl", "stylesheet", "info", "pict", "header", "footer"
                                preskocit = True
                        End Select
                    Else
                        ' \\ \{ \} are the characters themselves; other control symbols are dropped.
                        If (n = "\"c OrElse n = "{"c OrElse n = "}"c) AndAlso Not preskocit Then
                            If zbyva > 0 Then zbyva -= 1 Else sb.Append(n)
                        End If
                        i += 2
                    End If
                Else
                    If zbyva > 0 Then
                        zbyva -= 1
                    ElseIf Not preskocit Then
                        sb.Append(c)
                    End If
                    i += 1
                End If
            End While
            Return sb.ToString
        End Function
    End Class
End Class
