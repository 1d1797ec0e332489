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
    ''' <summary>Until then nothing is answered, as while the user reads a message.</summary>
    Public Shared HoldAnswersUntil As Date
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

    ''' <summary>The main window, started, over the whole screen as its maximized state asks (Xvfb has no window manager to do it).</summary>
    Public Function Main() As frmMain
        MyProject.Forms.frmMain.Show()
        MyProject.Forms.frmMain.Bounds = Screen.PrimaryScreen.Bounds
        Application.DoEvents()
        Return MyProject.Forms.frmMain
    End Function

    ''' <summary>The project window the main window opened last.</summary>
    Public Function Project() As frmProject
        Dim children = Main().MdiChildren
        Return CType(children(children.Length - 1), frmProject)
    End Function

    ''' <summary>Does act to the first shown form that matches, once the next step opens it (modally).</summary>
    Public Shared Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Windows.Forms.Application.OpenForms
                                   If f.Visible AndAlso match(f) Then
                                       t.Dispose()
                                       act(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Picks the project of that name in the next project list; rows, if given, gets the list's visible texts.</summary>
    Public Shared Sub ChooseProject(ByVal name As String, Optional ByVal rows As List(Of String) = Nothing)
        WhenShown(Function(f) TypeOf f Is frmProjectSelect,
                  Sub(f)
                      Dim grid As DataGridView = CType(f, frmProjectSelect).UltraGrid1
                      For Each r As DataGridViewRow In grid.Rows
                          If rows IsNot Nothing Then rows.Add(String.Join(" | ", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.Visible).Select(Function(c) c.FormattedValue.ToString())))
                          If r.Cells("Nazev_projektu").Value.ToString() = name Then
                              grid.CurrentCell = r.Cells("Nazev_projektu")
                              r.Selected = True
                          End If
                      Next
                      CType(f, frmProjectSelect).btnOpen.PerformClick()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Adds a layer as the user does: a click on the grid's add-row in the material column, the
    ''' material picked from the cell's list, then the thickness and conductivity cells; without
    ''' lambda the thickness is entered in its cell's list and the rest is left to the material.
    ''' </summary>
    Public Shared Sub AddLayer(ByVal f As frmProject, ByVal material As String, ByVal tloustka As String, Optional ByVal lambda As String = Nothing)
        Dim grd = f.grd
        grd.Refresh()
        Dim x As Integer = grd.GetColumnDisplayRectangle(grd.Columns("Fk_Material").Index, False).Left + 5
        Dim y As Integer = grd.ColumnHeadersHeight + grd.RowTemplate.Height \ 2
        If grd.Rows.Count > 0 Then y = grd.GetRowDisplayRectangle(grd.Rows.Count - 1, False).Bottom + grd.RowTemplate.Height \ 2
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
        Dim list = CType(grd.EditingControl, ComboBox)
        list.DroppedDown = True
        list.SelectedIndex = list.FindStringExact(material)
        list.DroppedDown = False
        If lambda Is Nothing Then
            PickThickness(f, tloustka)
            Return
        End If
        grd.ActiveRow.Cells("Tloustka_Vrstvy").Value = tloustka
        grd.ActiveRow.Cells("Souc_Tepelne_Vodivosti").Value = lambda
    End Sub

    ''' <summary>The active layer's thickness picked from its cell's list.</summary>
    Public Shared Sub PickThickness(ByVal f As frmProject, ByVal tloustka As String)
        Dim grd = f.grd
        grd.CurrentCell = grd.CurrentRow.Cells("Tloustka_Vrstvy")
        grd.BeginEdit(False)
        Dim list = CType(grd.EditingControl, ComboBox)
        list.DroppedDown = True
        list.Text = tloustka
        list.DroppedDown = False
    End Sub

    ''' <summary>
    ''' The boundary conditions from the wizard, once the project window has read its locality list:
    ''' the locality, the outdoor exterior, 20 °C and 50 % inside with radiators.
    ''' </summary>
    Public Shared Sub Climate(ByVal f As frmProject, ByVal lokalita As String)
        Dim until = Date.Now.AddSeconds(20)
        Do Until (f.frmKlimaLokalita1.Enabled AndAlso f.frmKlimaLokalita1.cboLokalita.Items.Count > 0) OrElse Date.Now > until
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        WhenShown(Function(x) TypeOf x Is frmKlimaLokalita,
                  Sub(x)
                      f.frmKlimaLokalita1.cboLokalita.SelectedItem = lokalita
                      f.frmKlimaLokalita1.btnOK.PerformClick()
                  End Sub)
        WhenShown(Function(x) TypeOf x Is frmKlimaVenkovni,
                  Sub(x)
                      f.frmKlimaVenkovni1.cboExterier.SelectedItem = Mess.Messages.msg(319)
                      f.frmKlimaVenkovni1.btnOK.PerformClick()
                  End Sub)
        WhenShown(Function(x) TypeOf x Is frmKlimaVnitrni,
                  Sub(x)
                      f.frmKlimaVnitrni1.txtTeplotaVnitrni.Text = "20"
                      f.frmKlimaVnitrni1.txtVlhkostVnitrni.Text = "50"
                      f.frmKlimaVnitrni1.cboZpusobVytapeni.SelectedItem = "Radiátory"
                      f.frmKlimaVnitrni1.btnOK.PerformClick()
                  End Sub)
        f.TabMain.SelectedTab = f.tabKlima
        f.btnKlimaPruvodce.PerformClick()
    End Sub

    Private Shared Sub watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watch.Tick
        If Date.Now < HoldAnswersUntil Then Exit Sub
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

''' <summary>SQL for the tests' checks on the user's database.</summary>
Public Module Db
    ''' <summary>The first value of query, whose ? marks take values in order, as text.</summary>
    Public Function Sql(ByVal query As String, ByVal ParamArray values() As Object) As String
        Using cmd As New Odbc.OdbcCommand(query, CType(ClassShared.ADO.Connection(), Odbc.OdbcConnection))
            For Each value In values
                cmd.Parameters.AddWithValue("p", value)
            Next
            Return Convert.ToString(cmd.ExecuteScalar())
        End Using
    End Function
End Module
