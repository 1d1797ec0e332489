' Lists every project from the Projekt table, sorted by name, in a grid that allows one selected
' row, and lets the user pick one. The Open button, the Enter key and a double-click all run the
' same handler. That handler copies the active row's key and name into PK and ProjectName and
' closes the form. Cancel just closes. The caller reads PK and ProjectName after the form has
' closed.
Partial Public Class frmProjectSelect

    Private m_PK As String = ""
    Private m_ProjectName As String = ""

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf frmProjectSelect_Load
    End Sub

    Private Sub frmProjectSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dt As DataTable
        ' The column names in this query must match the ones the layout handler and btnOpen_Click
        ' use by name.
        ClassShared.ADO.GetDataTable("SELECT PK_Projekt, Nazev_projektu, Datum_Vytvoreni FROM Projekt ORDER BY Nazev_projektu", dt)
        Me.UltraGrid1.DataSource = dt
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click

        ' With no selected row, PK and ProjectName keep their current values (empty unless set
        ' beforehand) and the form still closes.
        If Me.UltraGrid1.Selected.Rows.Count > 0 Then
            PK = ClassUF.nlTXT(ClassUF.GetActiveRow(Me.UltraGrid1).Item("PK_Projekt"))
            ProjectName = ClassUF.nlTXT(ClassUF.GetActiveRow(Me.UltraGrid1).Item("Nazev_projektu"))

        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing here leaves PK and ProjectName untouched, so an empty PK tells the caller that
        ' nothing was chosen.
        Me.Close()
    End Sub

    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        e.Layout.Bands(0).Columns("PK_Projekt").Hidden = True
        e.Layout.Bands(0).Columns("Nazev_projektu").Header.Caption = Mess.Messages.msg(305)
        e.Layout.Bands(0).Columns("Datum_Vytvoreni").Header.Caption = Mess.Messages.msg(306)
        ' A cell click selects the whole row, and the single-row select type below stops more than
        ' one project from being selected.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.AutoFitColumns = True
        Me.UltraGrid1.DisplayLayout.Bands(0).Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
    End Sub


    Public Property ProjectName() As String
        Get
            Return m_ProjectName
        End Get
        Set(ByVal Value As String)
            m_ProjectName = Value
        End Set
    End Property

    Public Property PK() As String
        Get
            Return m_PK
        End Get
        Set(ByVal Value As String)
            m_PK = Value
        End Set
    End Property

    Private Sub UltraGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid1.Click

    End Sub

    Private Sub UltraGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraGrid1.KeyDown
        ' Enter in the grid behaves exactly like pressing Open.
        If e.KeyCode = Keys.Enter Then btnOpen_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub UltraGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid1.DoubleClick
        btnOpen_Click(Me, EventArgs.Empty)
    End Sub


    Private Sub frmProjectSelect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then btnOpen_Click(Me, EventArgs.Empty)
    End Sub
End Class
