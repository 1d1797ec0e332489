' Wraps the Windows kernel32 private-profile API to read, write and delete INI entries, storing
' line breaks as a two-backslash marker. On top of that it translates forms. Translate walks a
' form, its controls down to five nesting levels and its menus. For each one, readWriteINI looks
' up the text and tooltip under the form's name in frmMain.INIPath. When
' frmOptions.MySettings.WriteLangINI is set, each resulting text is written back, quoted, to
' CurrLang.ini so untranslated entries can be collected; TranslateMsg does the same for
' Mess.Messages.msg under the "Messages" section.
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Module INIAccess

    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        Dim buffer As String
        Dim iLen As Integer
        ' Create string space to retrieve data.
        buffer = Space(1024)
        ' The API copies at most the 1024 buffer characters and returns how many it copied,
        ' falling back to DefaultValue when the key is missing.
        iLen = GetPrivateProfileString(SectionName, KeyName, DefaultValue, buffer, buffer.Length, INIPath) ' Preform API call to access INI file.
        ' A count of 0 covers both a key set to an empty value and a missing key with an empty
        ' default, so both give "".
        If iLen > 0 Then
            INIRead = buffer.Substring(0, iLen)
            INIRead = INIRead.Replace("\\", ControlChars.NewLine)
        Else
            INIRead = ""
        End If

    End Function

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String) As String
        INIRead = INIRead(INIPath, SectionName, KeyName, "")
    End Function

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String) As String
        ' Passing Nothing as the key makes the API return all key names of the section,
        ' null-separated; Nothing as the section in the next overload returns section names.
        INIRead = INIRead(INIPath, SectionName, Nothing, "")
    End Function

    Public Function INIRead(ByVal INIPath As String) As String
        INIRead = INIRead(INIPath, Nothing, Nothing, "")
    End Function

    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        ' Line breaks become the two-backslash marker so a multi-line value fits on one INI line;
        ' INIRead turns the marker back into line breaks.
        TheValue = TheValue.Replace(ControlChars.NewLine, "\\")
        WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath) ' Preform API call to access INI file.
    End Sub

    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
        ' A Nothing value makes the API delete the key; the overload below passes Nothing as the
        ' key and so deletes the whole section.
        WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath) 'value is set to null, thus removing KeyName
    End Sub

    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String)
        WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)
    End Sub


    ''' <summary>
    ''' Computed once, when the module is first used.
    ''' </summary>
    Private CurrLangPath As String = path()
    Private Function path() As String
        Dim startPath As String = Application.StartupPath
        ' A startup folder such as C:\App\bin is cut back to C:\App, giving
        ' C:\App\lang\CurrLang.ini.
        If startPath.EndsWith("\bin", StringComparison.OrdinalIgnoreCase) Then
            startPath = startPath.Substring(0, startPath.Length - 4)
        End If
        Dim langPath As String = startPath.TrimEnd("\"c) & "\lang\"
        path = langPath & "CurrLang.ini"
    End Function

    Public Sub Translate(ByVal Mee As Object)
        '   first translation of the form itself
        readWriteINI(Mee, Mee)

        '   second translation of controls on the first level
        For Each ctrl As Control In Mee.Controls
            ' Each loop level reaches only direct children, so controls nested more than five
            ' levels below the form are not translated.
            readWriteINI(Mee, ctrl)

            For Each subCtrl As Control In ctrl.Controls
                readWriteINI(Mee, subCtrl)

                For Each subSubCtrl As Control In subCtrl.Controls
                    readWriteINI(Mee, subSubCtrl)

                    For Each subSubSubCtrl As Control In subSubCtrl.Controls
                        readWriteINI(Mee, subSubSubCtrl)

                        For Each subSubSubSubCtrl As Control In subSubSubCtrl.Controls
                            readWriteINI(Mee, subSubSubSubCtrl)
                        Next subSubSubSubCtrl
                    Next subSubSubCtrl
                Next subSubCtrl
            Next subCtrl
        Next ctrl

        '   third translations of menus
        Try
            ' Mee.Menu is late-bound; a form without a main menu throws here and the empty Catch
            ' skips menu translation. Only two menu levels are visited.
            For Each menu As MenuItem In Mee.Menu.MenuItems
                readWriteINI(Mee, menu)
                Dim submenu As MenuItem
                For Each submenu In menu.MenuItems
                    readWriteINI(Mee, submenu)
                Next submenu
            Next menu
        Catch ex As Exception
        End Try
    End Sub


    '  Prints to ini translation of control arguments,
    '  in case the control arguments do not contain the translation, the original value is stored
    Public Sub TranslateMsg()
        For i As Integer = 0 To Mess.Messages.msg.Length - 1
            ' The current message is the default, so a missing translation keeps the existing
            ' text.
            Mess.Messages.msg(i) = INIRead(frmMain.INIPath, "Messages", "msg" & i, Mess.Messages.msg(i))
                '   in case there is no translation of text in .ini, the original text is stored automatically
                If frmOptions.MySettings.WriteLangINI Then
                    Try
                        If Mess.Messages.msg(i) <> "" Then
                            ' The API strips surrounding quotes when reading, so the quoted form
                            ' reads back as the plain text while keeping leading and trailing
                            ' spaces.
                            INIWrite(CurrLangPath, "Messages", "msg" & i, ControlChars.Quote + Mess.Messages.msg(i).Replace(ControlChars.NewLine, "\\") + ControlChars.Quote)
                        End If
                    Catch ex As Exception
                    End Try
                End If
        Next


    End Sub

    '   function reading from ini actual control text and writting back default control text
    Private Sub readWriteINI(ByVal Mee As Object, ByVal ctrl As Object)
        'Translating of the actual control text

        Dim combo As New DBE.ClassCombo
        ' Unnamed controls, such as menu items, get a generated key. It is the type's short name
        ' plus up to eight characters of their text after MyMath.Holic with the two character
        ' lists.
        If ctrl.name = "" Then
            Dim typeName As String = ctrl.GetType.ToString
            Dim startIndex As Integer = typeName.LastIndexOfAny(".".ToCharArray) + 1
            Dim name As String = typeName.Substring(startIndex)
            ctrl.name = name & MyMath.Holic(ctrl.text, "áäčďéěíĺžňóô öŕšťúů üýřžÁÄČĎÉĚÍĹźŇÓÔ ÖŔŠŤÚŮ ÜÝŘŽ!@#$%^&*()-=\_+|¤][(/)", "aacdeeilznoo_orstuu_uyrzAACDEEILLNOO_ORSTUU_UYRZ______________________", False).Substring(0, Math.Min(ctrl.text.length, 8))
        End If


        ' The key is the form name plus the control name, and the current text is the default, so
        ' untranslated controls keep their text.
        ctrl.Text = INIRead(frmMain.INIPath, Mee.Name, ctrl.Name, ctrl.Text).Replace("\\", ControlChars.NewLine)
        If frmOptions.MySettings.WriteLangINI Then
            If ctrl.Text <> "" Then
                ' A control named "rtb" is never written back to the language file.
                If ctrl.name <> "rtb" Then
                    INIWrite(CurrLangPath, Mee.name, ctrl.Name, ControlChars.Quote + ctrl.Text.Replace(ControlChars.NewLine, "\\") + ControlChars.Quote)
                End If
            End If
        End If

        '  start of the try for controls with tooltips

        Try


            'Translating of the actual control tooltip
            Mee.ToolTip1.SetToolTip(ctrl, INIRead(frmMain.INIPath, Mee.Name, "ToolTip" + ctrl.Name, Mee.ToolTip1.GetToolTip(ctrl)).Replace("\\", ControlChars.NewLine))

            ' Tooltips use the key "ToolTip" plus the control name. A form without ToolTip1 makes
            ' these late-bound calls throw, and the empty Catch then skips the tooltip for that
            ' control.
            If frmOptions.MySettings.WriteLangINI Then 'writting back
                If Mee.tooltip1.GetTooltip(ctrl) <> "" Then
                    INIWrite(CurrLangPath, Mee.name, "ToolTip" + ctrl.Name, ControlChars.Quote + Mee.ToolTip1.GetToolTip(ctrl).Replace(ControlChars.NewLine, "\\") + ControlChars.Quote)
                End If
            End If
            '  end of the try for controls with tooltips
        Catch ex As Exception
        End Try


    End Sub

End Module
