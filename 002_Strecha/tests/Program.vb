Imports System.Reflection
Imports Strecha.My

''' <summary>
''' Starts the program as its start command does, in the test runner's process: the main window's
''' default instance is shown, so its Load copies and connects the user's databases and opens the
''' first project window. Each fixture starts as a first start, with only the gnuplot path set. Every
''' message box and error report is recorded in Messages, and each message box is answered with the next entry of Answers (OK, or Yes
''' when none is left), so that a test runs on instead of waiting.
''' </summary>
Public Class Program
    Implements IDisposable

    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared ReadOnly Answers As New Queue(Of DialogResult)
    Private Shared WithEvents watch As New Timer With {.Interval = 50}

    Public Sub New()
        ' A first start: no settings, no user databases (the test command gives the run its own
        ' home folder).
        If Directory.Exists(Windows.Forms.Application.LocalUserAppDataPath) Then Directory.Delete(Windows.Forms.Application.LocalUserAppDataPath, True)
        frmOptions.MySettings.Reset()
        frmOptions.MySettings.gnuplotExeFilePath = "/usr/bin/gnuplot"
        Messages.Clear()
        Answers.Clear()
        watch.Start()
    End Sub

    ''' <summary>The main window, started.</summary>
    Public Function Main() As frmMain
        MyProject.Forms.frmMain.Show()
        Application.DoEvents()
        Return MyProject.Forms.frmMain
    End Function

    ''' <summary>The project window the main window opened last.</summary>
    Public Function Project() As frmProject
        Dim children = Main().MdiChildren
        Return CType(children(children.Length - 1), frmProject)
    End Function

    Private Shared Sub watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watch.Tick
        For Each f As Form In Windows.Forms.Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                Exit For
            End If
            If TypeOf f Is frmError Then
                Messages.Add(CType(f, frmError).txtPopisChyby.Text)
                f.Close()
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Windows.Forms.Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        watch.Stop()
        If ClassShared.ADO IsNot Nothing Then ClassShared.ADO.DisConnect()
    End Sub
End Class
