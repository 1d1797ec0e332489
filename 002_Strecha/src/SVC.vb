''' <summary>
''' Collects shared helpers for the Windows Forms screens: converting between control values and
''' database values (DBNull in both directions), keystroke filters for text and combo boxes, INI
''' file access through the kernel32 profile functions, and message boxes titled with company,
''' product and version. The version is computed from the executable's last write time and is used
''' both by the message titles and by gShowError. gShowError builds an error report, shows it in
''' frmError and appends it to ErrorReport.eml in the working directory. ThreadExceptionHandler
''' routes unhandled UI thread exceptions to it. Company name, e-mail and working directory are read
''' from frmOptions.MySettings at each call.
''' </summary>
Module SVC
#Region " Windows API section "

    ''' <summary>
    ''' Buffer length in characters passed to GetPrivateProfileString; longer values come back
    ''' truncated to 254 characters, since the API keeps one place for the terminating null.
    ''' </summary>
    Private Const BuffSize = 255
    Public Const errV As String = "Chybně zadaná hodnota !!!"

    ' Retrieves all keys and values of a section in an initialization file.
    Private Declare Function GetPrivateProfileSection Lib "kernel32" _
    Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, _
    ByVal lpReturnedString As String, ByVal nSize As Integer, _
    ByVal lpFileName As String) As Integer

    ' Retrieves the names of all sections in an initialization file.
    Private Declare Function GetPrivateProfileSectionNames Lib "kernel32" _
    Alias "GetPrivateProfileSectionNamesA" (ByVal lpReturnedString As String, _
    ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ' Retrieves a string from the specified section in an initialization file.
    Private Declare Function GetPrivateProfileString Lib "kernel32" _
    Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, ByVal lpDefault As String, _
    ByVal lpReturnedString As String, ByVal nSize As Integer, _
    ByVal lpFileName As String) As Integer

    ' Retrieves an integer value of a key in the specified section of an initialization file
    Private Declare Function GetPrivateProfileInt Lib "kernel32" _
    Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, ByVal nDefault As Integer, _
    ByVal lpFileName As String) As Integer

    ' Replaces the keys and values of a section in an initialization file.
    Private Declare Function WritePrivateProfileSection Lib "kernel32" _
    Alias "WritePrivateProfileSectionA" (ByVal lpAppName As String, _
    ByVal lpString As String, ByVal lpFileName As String) As Integer

    ' If the function succeeds, the return value is a nonzero value
    Private Declare Function WritePrivateProfileString Lib "kernel32" _
    Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, ByVal lpString As String, _
    ByVal lpFileName As String) As Integer

    ' Writes a structure of data to the specified key in the specified section of an initialization file.
    Private Declare Function WritePrivateProfileStruct Lib "kernel32" _
    Alias "WritePrivateProfileStructA" (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, ByVal lpStruct As String, _
    ByVal nSize As Integer, ByVal lpFileName As String) As Integer

#End Region

    Public BCADD As Color = Color.FromArgb(255, 209, 232)
    Public BCEDIT As Color = Color.White
    Public BCFIND As Color = Color.FromArgb(140, 249, 148)

    Public Enum rec
        ADD
        EDIT
        SAVED
        REMOVED
        NONE
        FIND
    End Enum

    ''' <summary>
    ''' Picks which empty value nl returns for DBNull: empty text, index -1, False or 0.
    ''' </summary>
    Public Enum enCTRL
        txt
        cbo
        chk
        num
    End Enum

    ''' <summary>
    ''' Late-bound, so it works on any object with a Checked property; it turns the state into 1 or
    ''' 0 for storing as a number.
    ''' </summary>
    Public Function chk(ByRef obj_ As Object) As Byte
        If obj_.checked = True Then
            chk = 1
        Else
            chk = 0
        End If
    End Function

    ''' <summary>
    ''' Returns the control's SelectedValue, or DBNull when nothing is selected, so an empty
    ''' selection is stored as a database null.
    ''' </summary>
    Public Function cb(ByRef obj_ As Object) As Object
        If Not IsNothing(obj_.selectedvalue) Then
            cb = obj_.selectedvalue
        Else
            cb = DBNull.Value
        End If
    End Function

    ''' <summary>
    ''' Converts a hexadecimal string to its decimal value, returned as a string. Characters are
    ''' read from the right, so i is the place (0 = units), and A to F are mapped to 10 to 15 before
    ''' CInt. Only the last four characters count, because higher places hit Continue For. Example:
    ''' "1F" gives 15 + 1*16 = 31, returned as "31"; "12345" reads only "2345".
    ''' </summary>
    Public Function ToHEXA(ByVal value_ As String) As String

        Dim hexa As String
        Dim vysl As Integer

        For i = 0 To Len(value_) - 1
            hexa = Mid(value_, Len(value_) - i, 1)
            If hexa = "A" Then hexa = "10"
            If hexa = "B" Then hexa = "11"
            If hexa = "C" Then hexa = "12"
            If hexa = "D" Then hexa = "13"
            If hexa = "E" Then hexa = "14"
            If hexa = "F" Then hexa = "15"
            Select Case i + 1
                Case 1
                    vysl = vysl + CInt(hexa)
                Case 2
                    vysl = vysl + (CInt(hexa) * 16)
                Case 3
                    vysl = vysl + (CInt(hexa) * 256)
                Case 4
                    vysl = vysl + (CInt(hexa) * 4096)
                Case Else
                    Continue For
            End Select
        Next
        ToHEXA = CStr(vysl)
    End Function

    ''' <summary>
    ''' Turns a database value into something a control can show. DBNull becomes the empty value for
    ''' that control kind. For chk, "1" or "TRUE" in any letter case gives True and anything else
    ''' gives False. Other kinds pass the value through unchanged.
    ''' </summary>
    Public Function nl(ByRef val_ As Object, Optional ByVal type_ As enCTRL = enCTRL.txt) As Object
        If IsDBNull(val_) Then
            Select Case type_
                Case enCTRL.txt
                    nl = ""
                Case enCTRL.cbo
                    nl = -1
                Case enCTRL.chk
                    nl = False
                Case enCTRL.num
                    nl = 0
            End Select
            Exit Function
        End If
        Select Case type_
            Case enCTRL.txt
                nl = val_
            Case enCTRL.cbo
                nl = val_
            Case enCTRL.chk
                If val_ = "1" Or UCase(val_) = "TRUE" Then
                    nl = True
                Else : nl = False
                End If
            Case enCTRL.num
                nl = val_
        End Select
    End Function

    ''' <summary>
    ''' Trims only for the test: whitespace-only text becomes DBNull, otherwise the original,
    ''' untrimmed string is returned.
    ''' </summary>
    Public Function tx(ByRef val_ As String) As Object
        If Trim(val_) = "" Then
            tx = DBNull.Value
        Else
            tx = val_
        End If
    End Function

    ''' <summary>
    ''' Blank or non-numeric input becomes DBNull; a numeric value is returned as given, not
    ''' converted to a number type.
    ''' </summary>
    Public Function num(ByRef val_ As Object) As Object
        If Trim(val_) = "" Or Not IsNumeric(val_) Then
            num = DBNull.Value
        Else
            num = val_
        End If
    End Function

    ''' <summary>
    ''' Maps both Nothing and DBNull to DBNull, and returns anything else unchanged.
    ''' </summary>
    Public Function vl(ByRef val_ As Object) As Object
        If IsNothing(val_) Or IsDBNull(val_) Then
            vl = DBNull.Value
        Else
            vl = val_
        End If
    End Function

    ''' <summary>
    ''' Combo box KeyPress handler that auto-completes. Enter is turned into Tab to move focus; any
    ''' other key makes the box jump to the first item starting with the typed prefix.
    ''' </summary>
    Public Sub cboFIND(ByRef obj As System.Windows.Forms.ComboBox, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            Dim I As Integer
            ' KeyPress fires before the key reaches the text, so the key is appended to the text
            ' before the caret for the search.
            Dim hledany As String = Left(obj.Text, obj.SelectionStart) & e.KeyChar
            I = obj.FindString(hledany)
            ' On a match the item is selected and everything after the typed prefix is
            ' highlighted, so the next key overwrites the suggestion. Handled stops the key from
            ' being inserted a second time. With no match the key is left for normal typing.
            If I <> -1 Then
                obj.SelectedIndex = I
                obj.Text = obj.Text
                obj.SelectionStart = Len(hledany)
                obj.SelectionLength = Len(obj.Text)
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control by sending Tab, and Handled keeps the Enter key from
    ''' reaching the control itself.
    ''' </summary>
    Public Sub EnterToTab(ByRef e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' KeyPress filter for digit-only text boxes holding at most Text_Length characters. Enter is
    ''' turned into Tab.
    ''' </summary>
    Public Function EBoxNumber(ByRef obj As Object, ByRef keyargs As System.Windows.Forms.KeyPressEventArgs, ByRef Text_Length As Integer) As Integer

        If keyargs.KeyChar = Chr(13) Then
            keyargs.Handled = True
            SendKeys.Send("{TAB}")
        End If

        ' Codes below 20, such as backspace (8) and Enter (13), skip the checks below, so editing
        ' keys still work; printable non-digits are blocked.
        If Asc(keyargs.KeyChar) >= 20 Then

            If IsNumeric(keyargs.KeyChar) = False Then
                keyargs.Handled = True
            End If

            ' The length limit applies only when no text is selected, because typed text then
            ' replaces the selection. Example: with Text_Length 4, "1234" blocks a fifth digit
            ' unless some text is selected.
            If CType(obj, TextBox).SelectionLength <= 0 AndAlso Len(CType(obj, TextBox).Text) >= Text_Length Then
                keyargs.Handled = True
            End If

        End If
    End Function


    ''' <summary>
    ''' Like EBoxNumber, but for prices. Comma and period are accepted while the text is shorter
    ''' than Text_Length, because the function exits before the digit check. At the limit they are
    ''' blocked like any other extra key.
    ''' </summary>
    Public Function EBoxPrice(ByRef obj As Object, ByRef keyargs As System.Windows.Forms.KeyPressEventArgs, ByRef Text_Length As Integer) As Integer

        If keyargs.KeyChar = Chr(13) Then
            keyargs.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If Asc(keyargs.KeyChar) >= 20 Then ' can't be for up, down, home, end, etc.
            If keyargs.KeyChar = Chr(8) Or keyargs.KeyChar = "," Or keyargs.KeyChar = "." Then ' Backspace
                If Len(CType(obj, TextBox).Text) < Text_Length Then Exit Function
                keyargs.Handled = True
            End If

            If IsNumeric(keyargs.KeyChar) = False Then
                keyargs.Handled = True
            End If
            If CType(obj, TextBox).SelectionLength <= 0 AndAlso Len(CType(obj, TextBox).Text) >= Text_Length Then
                keyargs.Handled = True
            End If

        End If
    End Function

    ''' <summary>
    ''' Same Enter and length handling as EBoxNumber, but any character is allowed.
    ''' </summary>
    Public Function EBoxText(ByRef obj As Object, ByRef keyargs As System.Windows.Forms.KeyPressEventArgs, ByRef Text_Length As Integer) As Integer

        If keyargs.KeyChar = Chr(13) Then
            keyargs.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If Asc(keyargs.KeyChar) >= 20 Then ' can't be for up, down, home, end, etc.
            If keyargs.KeyChar = Chr(8) Then
                Exit Function
            End If

            If CType(obj, TextBox).SelectionLength <= 0 AndAlso Len(CType(obj, TextBox).Text) >= Text_Length Then
                keyargs.Handled = True
            End If

        End If
    End Function
    ''' <summary>
    ''' Selects the whole text, so the next typed key replaces it.
    ''' </summary>
    Public Sub EBoxSelect(ByRef obj As System.Windows.Forms.TextBox)
        obj.SelectionStart = 0
        obj.SelectionLength = Len(obj.Text)
    End Sub

    ''' <summary>
    ''' Builds a report with the product, version, UI culture, currency decimal separator, OS, date,
    ''' time, message, source, the given procedure name and the stack trace, then shows it modally
    ''' in frmError. After the dialog closes, MySettings.Emajl is added as the first line and the
    ''' text is appended to ErrorReport.eml in the working directory. When the working copy is
    ''' missing, it is first copied from the startup folder; with neither file present nothing is
    ''' written. Every exception inside is swallowed, so reporting an error never raises another.
    ''' </summary>
    Sub gShowError(ByRef ex As System.Exception, Optional ByRef Procedure_Name_ As String = "")
        Try


            Dim chyba As String = System.Windows.Forms.Application.ProductName & "  " & version.ToString & vbCrLf & My.Computer.Info.InstalledUICulture.EnglishName & vbCrLf _
            & "decimal separator: " & My.Computer.Info.InstalledUICulture.NumberFormat.CurrencyDecimalSeparator & vbCrLf _
             & "OS:" & My.Computer.Info.OSFullName & vbCrLf & vbCrLf _
             & "Date: " & Microsoft.VisualBasic.Format(Today, "d MMM yyyy") & vbCrLf _
             & "Time:   " & Microsoft.VisualBasic.Format(TimeOfDay, "hh:mm:ss") _
             & vbCrLf & "-------------------------" & vbCrLf _
             & "Popis chyby: " & ex.Message & vbCrLf _
             & "Source: " & ex.Source & vbCrLf _
             & "Procedura: " & Procedure_Name_ & vbCrLf _
             & "StackTrace: " & vbCrLf & ex.StackTrace

            Dim frm As New frmError
            frm.txtPopisChyby.Text = chyba
            frm.ShowDialog()

            chyba = frmOptions.MySettings.Emajl & vbCrLf & chyba

            If Not System.IO.File.Exists(frmOptions.MySettings.WorkingDir & "\ErrorReport.eml") Then
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\ErrorReport.eml") Then
                    System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\ErrorReport.eml", frmOptions.MySettings.WorkingDir & "\ErrorReport.eml")
                End If
            End If
            If System.IO.File.Exists(frmOptions.MySettings.WorkingDir & "\ErrorReport.eml") Then
                ' Uses the fixed file number 1. If that number is already open elsewhere, the open
                ' fails and the Catch ignores it.
                FileOpen(1, frmOptions.MySettings.WorkingDir & "\ErrorReport.eml", OpenMode.Append)
                PrintLine(1, chyba)
                FileClose(1)
            End If

        Catch ex_ As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows an InputBox with the same title as the message boxes below, and returns the text the
    ''' user typed.
    ''' </summary>
    Function mboxIn(ByVal message_ As String, ByVal defaultResponse As String) As String
        mboxIn = InputBox(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, defaultResponse)
    End Function

    ''' <summary>
    ''' Every message helper uses the same title (company name from settings, product name and
    ''' computed version); they differ only in buttons, icon and default button.
    ''' </summary>
    Public Sub mbox(ByVal message_ As String)
        MessageBox.Show(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    Public Function mboxq(ByVal message_ As String) As DialogResult
        Return MessageBox.Show(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
    End Function

    Public Function mboxq(ByVal message_ As String, ByVal defButton As MessageBoxDefaultButton) As DialogResult
        Return MessageBox.Show(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, MessageBoxButtons.YesNo, MessageBoxIcon.Question, defButton)
    End Function

    Public Function mboxqs(ByVal message_ As String) As DialogResult
        Return MessageBox.Show(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
    End Function
    Public Function mboxqs(ByVal message_ As String, ByVal defButton As MessageBoxDefaultButton) As DialogResult
        Return MessageBox.Show(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, defButton)
    End Function
    Public Sub mboxEx(ByVal message_ As String)
        MessageBox.Show(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
    End Sub
    Public Function mboxQEx(ByVal message_ As String) As DialogResult
        Return MessageBox.Show(message_, frmOptions.MySettings.CompanyName & " " & System.Windows.Forms.Application.ProductName & " " & version.ToString, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
    End Function

    ''' <summary>
    ''' mouse symbol
    ''' </summary>
    ''' <param name="action">1 = waite, else default</param>
    ''' <remarks></remarks>
    Public Sub MouseP(ByRef action As Integer, ByVal gMDI As Form)
        If action = 1 Then
            'waite mouse
            Cursor.Current = Cursors.WaitCursor
        Else
            Cursor.Current = Cursors.Default ' normal

        End If
    End Sub


    ''' <summary>
    ''' Returns the key's integer value, or 0 when the key is missing, converted to String by the
    ''' declared return type.
    ''' </summary>
    Public Function GetINILong(ByRef Section_ As String, ByRef Key_ As String, ByRef INIFile As String) As String
        Return GetPrivateProfileInt(Section_, Key_, 0, INIFile)
    End Function

    ''' <summary>
    ''' True only for "TRUE" in any letter case; "1", "yes" or a missing key give False.
    ''' </summary>
    Public Function GetINIBool(ByRef Section_ As String, ByRef Key_ As String, IniFile As String) As Boolean
        Dim Bool_ As String = GetINIString(Section_, Key_, IniFile)
        If UCase(Bool_) = "TRUE" Then Return True
        Return False
    End Function

    Public Function GetINIString(ByRef Section_ As String, ByRef Key_ As String, ByRef INIFile As String) As String
        Const cNotFound As String = ""
        Dim RetStr As String
        Dim result As Integer
        ' Fills a buffer of 255 spaces for the API to write into. The API returns the number of
        ' characters copied, so Left cuts off the remaining padding.
        RetStr = Space(BuffSize)
        result = GetPrivateProfileString(Section_, Key_, cNotFound, RetStr, BuffSize, INIFile)
        GetINIString = Left(RetStr, result)
    End Function

    Public Sub SetINIString(ByRef Sekce As String, ByRef Klic As String, ByRef Hodnota As String, IniFile As String)
        ' Writes or replaces the key; the API creates the file and the section as needed.
        WritePrivateProfileString(Sekce, Klic, Hodnota, IniFile)
    End Sub

    ''' <summary>
    ''' DBNull becomes ""; any other value goes through VB's implicit conversion to String.
    ''' </summary>
    Public Function GetValue(ByRef val_ As Object) As String
        If IsDBNull(val_) Then GetValue = "" : Exit Function
        GetValue = val_
    End Function

    Public Function DownloadFile(ByVal remoteFilename As String, ByVal localFilename As String, show As Boolean) As Boolean
        Dim con As Boolean = My.Computer.Network.IsAvailable

        Try
            ' Uses a 100000 ms timeout and overwrites an existing local file. show controls the
            ' progress dialog, and a cancel there raises no exception.
            My.Computer.Network.DownloadFile(remoteFilename, localFilename, "", "", show, 100000, True, FileIO.UICancelOption.DoNothing)

            Return True
        Catch ex As Exception
            ' Any failure deletes the local file so no partial download remains, and the function
            ' returns False.
            System.IO.File.Delete(localFilename)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Derives the version from the executable's last write time. dif is the number of days since a
    ''' fixed base date; it is split into whole 30-day blocks for the build number and leftover days
    ''' for the revision. Example: dif 75 gives mn 2 and revision 15. The value is recomputed, with
    ''' a file read, on every access.
    ''' </summary>
    Public ReadOnly Property version() As version
        Get
            Dim dat1 As Date = System.IO.File.GetLastWriteTime(System.Windows.Forms.Application.ExecutablePath)
            Dim dat0 As Date = "9.3.2013"
            Dim dif As Integer = (dat1.Date - dat0.Date).TotalDays
            Dim mn As Integer = Math.Floor(dif / 30)
            Return New Version(2, 6, mn, dif - mn * 30)
        End Get
    End Property

End Module

Public Class ThreadExceptionHandler
    ''' <summary>
    ''' Handler for Application.ThreadException. The report normally goes through gShowError and the
    ''' application keeps running. Only if that call throws is a plain Stop message box shown, and
    ''' then the Finally exits the application even if that box fails.
    ''' </summary>
    Public Sub Application_ThreadException(ByVal sender As System.Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            SVC.gShowError(e.Exception)
        Catch
            Try
                MessageBox.Show(e.Exception.Message, "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                ' Exit the application
                Application.Exit()
            End Try
        End Try
    End Sub
End Class
