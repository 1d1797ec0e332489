' A dialog that collects indoor climate inputs: design indoor temperature, indoor humidity, a
' humidity class from 1 to 5 and a heating method. From these it derives the indoor air
' temperature by adding a fixed offset for each heating method to the indoor temperature. OK, or
' Enter in most inputs, runs Validate_frm, and the dialog returns OK only if every check passes;
' any other way of closing gives Cancel. myTiVzduchOdvozeno remembers the last derived air
' temperature, so validation can tell a value the form filled in from one the user typed.
Partial Public Class frmKlimaVnitrni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last text written to txtTiVzduch by TiVzduch; Validate_frm recomputes the field while it
    ''' still equals this value.
    ''' </summary>
    Private myTiVzduchOdvozeno As String = ""

    ''' <summary>
    ''' Pairs a class number with its description for binding; ShortName becomes the combo box
    ''' SelectedValue and LongName its displayed text.
    ''' </summary>
    Public Class VlhTrida
        Private myShortName As Integer
        Private myLongName As String
        Public Sub New(ByVal longName_ As String, ByVal shortName_ As Integer)
            myShortName = shortName_
            myLongName = longName_
        End Sub
        Public ReadOnly Property ShortName() As Integer
            Get
                Return myShortName
            End Get
        End Property
        Public ReadOnly Property LongName() As String
            Get
                Return myLongName
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return CStr(ShortName) & " - " & LongName
        End Function
    End Class

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Dim vtList As New System.Collections.ArrayList()
        vtList.Add(New VlhTrida("1 - Objekty bez zdrojů vlhkosti", 1))
        vtList.Add(New VlhTrida("2 - Kanceláře a obchody s nucenou výměnou vzduchu", 2))
        vtList.Add(New VlhTrida("3 - Obytné budovy s malým obsazením osobami", 3))
        vtList.Add(New VlhTrida("4 - Běžné obytné budovy, kuchyně, jídelny", 4))
        vtList.Add(New VlhTrida("5 - Budovy s vlhkým provozem", 5))
        Me.cboVlhkostniTrida.DataSource = vtList
        Me.cboVlhkostniTrida.DisplayMember = "LongName"
        Me.cboVlhkostniTrida.ValueMember = "ShortName"
        ' Index 3 is the fourth entry, so class 4 is preselected.
        Me.cboVlhkostniTrida.SelectedIndex = 3

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If Validate_frm() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' One shared handler copies the hovered control's tooltip into the status bar panel.
    ''' </summary>
    Private Sub cboVlhkostniTrida_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVlhkostniTrida.MouseEnter, txtTeplotaVnitrni.MouseEnter, txtVlhkostVnitrni.MouseEnter, txtTiVzduch.MouseEnter, btnOK.MouseEnter, cboZpusobVytapeni.MouseEnter
        StatusBarPanel3.Text = ToolTip1.GetToolTip(sender)
    End Sub

    Private Sub StatusBar1_PanelClick(ByVal sender As Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles StatusBar1.PanelClick

    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows a message and returns False without running
    ''' the later checks.
    ''' </summary>
    Private Function Validate_frm() As Boolean
        Try
            If Me.txtVlhkostVnitrni.Text = "" Then
                mbox("Není definována návrhová vnitřní vlhkost.")
                Return False
            End If
            If cboVlhkostniTrida.SelectedValue Is Nothing Then
                mbox("Není zadána vlhkostní třída vnitřního prostředí.")
                Return False
            End If

            ' A typed air temperature is kept as is; an empty field, or one still holding the
            ' derived value, is derived anew from the indoor temperature and heating method.
            If txtTiVzduch.Text = "" OrElse txtTiVzduch.Text = myTiVzduchOdvozeno Then
                If Me.txtTeplotaVnitrni.Text = "" Then
                    mbox("Nezadali jste návrhovou vnitřní teplotu.")
                    Return False
                End If
                If cboZpusobVytapeni.SelectedItem Is Nothing Then
                    mbox("Není udán způsob vytápění budovy.")
                    Return False
                End If
                txtTiVzduch.Text = TiVzduch()
                ' Recording the new value lets a later validation refresh it again after the
                ' temperature or heating method changes.
                myTiVzduchOdvozeno = txtTiVzduch.Text
                ' TiVzduch returns "" for an unrecognised heating method or a non-numeric
                ' temperature.
                If Me.txtTiVzduch.Text = "" Then
                    mbox("Není definována návrhová  teplota vnitřního vzduchu.")
                    Return False
                End If
            End If

            ' These CDbl calls act only as format checks; non-numeric humidity or air temperature
            ' throws, and the Catch returns False.
            Dim dVlhkVnitrVzduch As Double = CDbl(Me.txtVlhkostVnitrni.Text)
            dVlhkVnitrVzduch = CDbl(Me.txtTiVzduch.Text)
            Return True

        Catch ex As Exception
            mboxEx(Strecha.Mess.Messages.msg(138) + "kkkkk")
            Return False
        End Try
    End Function

    Private Sub frmKlimaVnitrni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A close without a successful OK is reported as Cancel.
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmKlimaVnitrni_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, txtTeplotaVnitrni.KeyDown, txtVlhkostVnitrni.KeyDown, cboVlhkostniTrida.KeyDown, cboZpusobVytapeni.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' txtTiVzduch is not in the handled list, so Enter there does not submit.
            Me.btnOK_Click(Me, System.EventArgs.Empty)
        End If
    End Sub


    Private Sub txtTiVzduch_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTiVzduch.Enter
        ' Entering the box replaces whatever it holds with a freshly derived value.
        Me.txtTiVzduch.Text = TiVzduch()
        myTiVzduchOdvozeno = Me.txtTiVzduch.Text

    End Sub

    ''' <summary>
    ''' Matches the heating method text exactly and adds its offset to the indoor temperature, e.g.
    ''' 20 with "Konvektory" gives 20 + 0.9 = 20.9, returned as a string.
    ''' </summary>
    Private Function TiVzduch() As String
        Try
            Select Case cboZpusobVytapeni.Text
                Case "Radiátory"
                    Return CDbl(txtTeplotaVnitrni.Text) + 0.6
                Case "Sálavý nízkoteplotní zdroj"
                    Return CDbl(txtTeplotaVnitrni.Text) + 0.3
                Case "Konvektory"
                    Return CDbl(txtTeplotaVnitrni.Text) + 0.9
                Case "Nízkoenergetické budovy"
                    Return CDbl(txtTeplotaVnitrni.Text) + 0.0
                Case Else
                    mbox("Není uveden způsob vytápění budovy nebo je v nesprávném formátu.")
                    Return ""
            End Select
        Catch ex As Exception
            mboxEx(Strecha.Mess.Messages.msg(138))
            Return ""
        End Try
    End Function


    Private Sub frmKlimaVnitrni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Control texts are translated only when the language setting is not "Cesky".
        If frmOptions.MySettings.Language <> "Cesky" Then
            Strecha.INIAccess.Translate(Me)
        End If

    End Sub
End Class
