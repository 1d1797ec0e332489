' Declares the designer-managed controls and the private state of a Windows Forms project window,
' as one part of a partial class whose other parts share every field here. The controls include a
' classic MainMenu with menu items, a TabControl, two group boxes, picture and label controls, and
' a set of DBEClassTextBox inputs. The data fields pair ODBC adapters with DataTables, and further
' DataTables feed chart and price data. Imports System.Threading brings Thread and
' ManualResetEvent into scope for the worker fields near the end.
Imports System.Threading

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

    Private mesic As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in any part of this class attach to these controls through Handles
    ''' clauses, and Friend opens them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuProjekt As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents btnUP As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents grbKrokve As System.Windows.Forms.GroupBox
    Friend WithEvents grbLate As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtKrSirkaJedne As DBEClassTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKrRoztec As DBEClassTextBox
    Friend WithEvents txtProjektInfo As DBEClassTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents UltraDropDown1 As Infragistics.Win.UltraWinGrid.UltraDropDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtKrMDreva As DBEClassTextBox
    Friend WithEvents txtKrMIzolace As DBEClassTextBox
    Friend WithEvents txtLatMDreva As DBEClassTextBox
    Friend WithEvents txtLatMIzolace As DBEClassTextBox
    Friend WithEvents txtLatHustotaDreva As DBEClassTextBox
    Friend WithEvents txtLatVlhkostDreva As DBEClassTextBox
    Friend WithEvents txtKrLDreva As DBEClassTextBox
    Friend WithEvents txtKrLIzolace As DBEClassTextBox
    Friend WithEvents txtLatLDreva As DBEClassTextBox
    Friend WithEvents txtLatLIzolace As DBEClassTextBox
    Friend WithEvents txtLatRoztecLati As DBEClassTextBox
    Friend WithEvents txtLatSirkaJedne As DBEClassTextBox
    Friend WithEvents mnuSmaz As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These labels are Private and not WithEvents, so Handles clauses cannot bind to their events
    ''' and code outside this class cannot reach them.
    ''' </summary>
    Private lblEko_Tem As System.Windows.Forms.Label
    Private lblEko_TypZemina As System.Windows.Forms.Label
    Private lblEko_LambdaZemina As System.Windows.Forms.Label
    Private lblEko_cRoZemina As System.Windows.Forms.Label
    Private lblEko_ObvodKce As System.Windows.Forms.Label
    Private lblEko_CelkW As System.Windows.Forms.Label
    Private lblEko_Lokalita As System.Windows.Forms.Label
    Private lblEko_Exterier As System.Windows.Forms.Label
    Private lblEko_T_Prum_Anual As System.Windows.Forms.Label
    Private lblEko_T_Amp_anual As System.Windows.Forms.Label
    Private lblEko_Oblast As System.Windows.Forms.Label
    Private lblEko_mnm As System.Windows.Forms.Label
    Private lblEko_RhTrida As System.Windows.Forms.Label
    Private lblEko_Vytapeni As System.Windows.Forms.Label
    Private lblEko_RhInt As System.Windows.Forms.Label
    Private lblEko_Ti_n As System.Windows.Forms.Label
    Private lblEko_Pozn As System.Windows.Forms.Label
    Friend WithEvents pbdape2 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' An OdbcDataAdapter's Fill loads query rows into a DataTable and its Update writes that
    ''' table's changed rows back, so each adapter is declared next to the table it would serve.
    ''' </summary>
    Dim daProjekt As System.Data.Odbc.OdbcDataAdapter
    Dim dtProjekt As System.Data.DataTable

    Dim daEKO As System.Data.Odbc.OdbcDataAdapter
    Dim dtEKO As System.Data.DataTable

    Private preCalc As Boolean

    Private m_STATE As DBE.rec_state

    Private dtGrafPovrchTeOplt As System.Data.DataTable
    Private grafRezy As String

    Private dtGrafVlhkost As System.Data.DataTable
    Private dtGrafVlhkostSchema As System.Data.DataTable
    Private dtGrafPovrchTeOpltSchema As System.Data.DataTable
    Private dtGrafEkonomika As System.Data.DataTable

    Private c_Vypocet As clsProject

    Private protokolPath As String

    Private SaveFileFilterIndex As String
    Private plot As String

    Public fm As frmOptions

    Private dataDir As String

    ''' <summary>
    ''' Set on a ManualResetEvent leaves it signaled until Reset is called, so every thread waiting
    ''' on it is released, not just one.
    ''' </summary>
    Private m_WorkerThread1 As Thread
    Private m_EventStopThread As ManualResetEvent
    Private m_EventThreadStopped As ManualResetEvent

    ''' <summary>
    ''' An Infragistics ValueList holds value and display-text pairs that a grid column can show as
    ''' a dropdown.
    ''' </summary>
    Dim valueListTloustka As Infragistics.Win.ValueList

    Dim dtCenik As System.Data.DataTable

    Dim dtMaterialFULL As System.Data.DataTable

    ''' <summary>
    ''' A Thread object can be started only once; calling Start again raises ThreadStateException,
    ''' so a new run needs a new Thread.
    ''' </summary>
    Dim FillCollLokalityThread As System.Threading.Thread

    Dim dtMaterial As System.Data.DataTable

    ''' <summary>
    ''' Single is a 32-bit float that keeps about seven significant digits.
    ''' </summary>
    Dim roztecLati As Single
    Dim sirkaLate As Single
    Dim roztecKrokvi As Single
    Dim sirkaKrokve As Single

    ''' <summary>
    ''' Subtracting one Date from another yields a TimeSpan; for example, a start of 10:00:00 and an
    ''' end of 10:00:05 give 00:00:05.
    ''' </summary>
    Dim timeElapsed As TimeSpan
    Dim timeStart As Date

    ''' <summary>
    ''' Image implements IDisposable and keeps GDI+ resources until Dispose is called.
    ''' </summary>
    Dim img As Image

    ''' <summary>
    ''' A VB Collection is indexed from 1 and accepts optional string keys; adding a key that is
    ''' already present raises ArgumentException.
    ''' </summary>
    Dim CollLokality As Microsoft.VisualBasic.Collection

End Class
