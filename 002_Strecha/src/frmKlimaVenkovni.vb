' Collects the inputs for an outdoor climate calculation in a modal dialog and checks them before
' the caller receives DialogResult.OK. The temperature in txtTeplotaVenkovni is recomputed by Te_n
' whenever txtm_n_m or cboOblast changes, when the form loads and when the field is entered. Te_n
' takes its figures from the public CollOblasti table. The cboExterier choice decides which soil
' and slab fields are shown, and cboTypZemina fills preset soil values into them. Validate_frm
' gates the OK button and the Enter key, and the Closing handler turns every other exit into
' Cancel.
#Region "Imports"
Imports System.Threading
#End Region 'Imports

Public Class frmKlimaVenkovni

#Region "WinFORM"

#Region "Promenne"
    Private FillCollLokalityThread As Thread
    Private CollLokality As Collection
#End Region 'Promenne

    ''' <summary>
    ''' The combo entries are message texts, so the Select Case blocks below compare
    ''' cboExterier.Text and cboTypZemina.Text against these same msg numbers. Changing a number
    ''' here means changing the matching Case as well.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        cboExterier.Items.Clear()
        cboExterier.Items.AddRange(New Object() {Mess.Messages.msg(319), Mess.Messages.msg(320), Mess.Messages.msg(321), Mess.Messages.msg(322), Mess.Messages.msg(323), Mess.Messages.msg(324), Mess.Messages.msg(325), Mess.Messages.msg(327), Mess.Messages.msg(328), Mess.Messages.msg(329)})

        cboTypZemina.Items.Clear()
        cboTypZemina.Items.AddRange(New Object() {Mess.Messages.msg(338), Mess.Messages.msg(339), Mess.Messages.msg(340)})
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbLokalita.Enter

    End Sub

    ''' <summary>
    ''' Starts with all soil and slab fields hidden, the same state as the Case Else branch of
    ''' cboExterier_SelectedIndexChanged, because no exterior type is selected yet.
    ''' </summary>
    Private Sub frmKlimaDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If frmOptions.MySettings.Language <> "Cesky" Then
            INIAccess.Translate(Me)
        End If

        txtTeplotaVenkovni.Text = Te_n() 'vypočítat
        txtLambdaZemina.Visible = False
        lblSoucTepVod.Visible = False
        txtcRoZemina.Visible = False
        lblcRoZemina.Visible = False
        lblTypZemina.Visible = False
        cboTypZemina.Visible = False
        txtObvodKce.Visible = False
        txtPlochaKce.Visible = False
        lblObvodKce.Visible = False
        lblPlochaKce.Visible = False
        lblCelkW.Visible = False
        txtCelkW.Visible = False

    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, so the dialog stays open while validation
    ''' fails.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Validate_frm() Then
            Me.DialogResult = DialogResult.OK
        End If

    End Sub

    ''' <summary>
    ''' Anything other than an accepted OK (close box, Esc) becomes Cancel, so callers only need to
    ''' test for OK.
    ''' </summary>
    Private Sub frmKlimaVenkovni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.DialogResult <> DialogResult.OK Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub


    ''' <summary>
    ''' Scans CollOblasti for the String() whose element 0 equals cboOblast.Text and reads a base
    ''' value from element 1 and a slope from element 2. The result is Floor(base +
    ''' slope*(txtm_n_m-100)/100). For example, base -12, slope -0.5 and 300 in txtm_n_m give -12 +
    ''' -0.5*200/100 = -13. If no row matches, both values stay 0 and the result is "0".
    ''' </summary>
    Private Function Te_n() As String
        Try
            Dim m As Double
            Dim q_n As Double
            ' If conversion fails, the catch leaves this empty string as the return value, so
            ' callers see "" rather than a stale number.
            Te_n = ""

            If Me.txtm_n_m.Text <> "" And Me.cboOblast.Text <> "" Then
                For Each item As String() In CollOblasti
                    If item(0) = cboOblast.Text Then
                        q_n = MyMath.CarkaToDot(item(1))
                        m = MyMath.CarkaToDot(item(2))
                    End If
                Next
                ' txtm_n_m.Text - 100 relies on implicit String-to-Double conversion. Non-numeric
                ' text throws here and lands in the Catch.
                Te_n = CInt(Math.Floor(q_n + m * (Me.txtm_n_m.Text - 100) / 100))
            Else
                Te_n = ""
            End If

        Catch ex As Exception
            SVC.mboxEx(Mess.Messages.msg(138))
        End Try

    End Function

    ''' <summary>
    ''' The form only reads this collection. Each element must be a String() with at least three
    ''' items.
    ''' </summary>
    Public CollOblasti As New Collection


    ''' <summary>
    ''' Entering the field replaces whatever the user typed with the computed value.
    ''' </summary>
    Private Sub txtTeplotaVenkovni_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTeplotaVenkovni.Enter
        txtTeplotaVenkovni.Text = Te_n()
    End Sub

    ''' <summary>
    ''' Shows the tooltip of the control under the mouse in the status bar.
    ''' </summary>
    Private Sub cboOblast_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseEnter, Label2.MouseEnter, Label5.MouseEnter, Label4.MouseEnter, Label3.MouseEnter, txtTextPrum.MouseEnter, txtm_n_m.MouseEnter, cboOblast.MouseEnter, txtPlochaKce.MouseEnter, txtObvodKce.MouseEnter, txtDelkaOtopObd.MouseEnter, txtCelkW.MouseEnter, txtTeplotaVenkovni.MouseEnter, txtLambdaZemina.MouseEnter, txtcRoZemina.MouseEnter, cboExterier.MouseEnter
        StatusBarPanel1.Text = ToolTip1.GetToolTip(sender)
    End Sub

    Private Sub cboOblast_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseLeave, Label2.MouseLeave, Label5.MouseLeave, Label4.MouseLeave, Label3.MouseLeave, txtTextPrum.MouseLeave, txtm_n_m.MouseLeave, cboOblast.MouseLeave, txtDelkaOtopObd.MouseLeave, txtTeplotaVenkovni.MouseLeave, txtLambdaZemina.MouseLeave, txtcRoZemina.MouseLeave, cboExterier.MouseLeave
        StatusBarPanel1.Text = ""
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows its message and returns False, so the
    ''' user sees one problem at a time.
    ''' </summary>
    Private Function Validate_frm() As Boolean
        Try

            If Me.txtm_n_m.Text = "" Then
                SVC.mbox(Mess.Messages.msg(313))
                Return False
            End If

            ' An empty temperature gets one more chance to be computed before it is reported as
            ' missing.
            If Me.txtTeplotaVenkovni.Text = "" Then
                Me.txtTeplotaVenkovni.Text = Te_n()
                If Me.txtTeplotaVenkovni.Text = "" Then
                    SVC.mbox(Mess.Messages.msg(314))
                    Return False
                End If
            End If

            If Me.txtTextPrum.Text = "" Then
                SVC.mbox(Mess.Messages.msg(315))
                Return False
            End If

            If Me.txtDelkaOtopObd.Text = "" Then
                SVC.mbox(Mess.Messages.msg(318))
                Return False
            End If

            If cboExterier.SelectedItem Is Nothing Then
                SVC.mbox(Mess.Messages.msg(307) & vbCrLf & Mess.Messages.msg(308))
                Return False
            Else

                ' Only exterior msg(325) needs the extra fields. The area must be at least 10 and
                ' the perimeter at least 1, so "9.5" is rejected. The String-to-number comparison
                ' throws on empty or non-numeric text, and each inner Catch reports that with the
                ' same message as the range error.
                Select Case cboExterier.Text
                    Case Mess.Messages.msg(325)
                        Try
                            If Me.txtPlochaKce.Text < 10 Then
                                SVC.mbox(Mess.Messages.msg(343))
                                Return False
                            End If
                        Catch ex As Exception
                            SVC.mbox(Mess.Messages.msg(343))
                            Return False
                        End Try
                        Try
                            If Me.txtObvodKce.Text < 1 Then
                                SVC.mbox(Mess.Messages.msg(344))
                                Return False
                            End If
                        Catch ex As Exception
                            SVC.mbox(Mess.Messages.msg(344))
                            Return False
                        End Try
                End Select
            End If


            Return True

        Catch ex As Exception
            SVC.mboxEx(Mess.Messages.msg(138))
            Return False
        End Try


    End Function

    Private Sub frmKlimaVenkovni_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, txtm_n_m.KeyDown, txtTeplotaVenkovni.KeyDown, txtcRoZemina.KeyDown, txtLambdaZemina.KeyDown, txtCelkW.KeyDown, txtObvodKce.KeyDown, txtPlochaKce.KeyDown, cboOblast.KeyDown, cboExterier.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Calls the OK handler directly, so Enter follows exactly the same validation path as
            ' clicking OK.
            Me.btnOK_Click(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub btnMapa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapa.Click
        ' TrimEnd with a character array removes any trailing run of '\', 'b', 'i', 'n', so
        ' "C:\App\bin" becomes "C:\App". The image is then loaded from
        ' lang\<Language>\MapaOblasti.png with backslashes turned into forward slashes.
        frmMapa.pbMapa.Image = System.Drawing.Image.FromFile((Application.StartupPath.TrimEnd("\bin".ToCharArray) & "\lang\" & frmOptions.MySettings.Language & "\MapaOblasti" & ".png").Replace("\", "/"))
        frmMapa.pbMapa.Visible = True
        frmMapa.ShowDialog()
    End Sub

    Private Sub txtm_n_m_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtm_n_m.TextChanged
        txtTeplotaVenkovni.Text = Te_n() 'vypočítat
    End Sub

    Private Sub cboOblast_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOblast.SelectedIndexChanged
        txtTeplotaVenkovni.Text = Te_n() 'vypočítat
    End Sub


    Private Sub cboExterier_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboExterier.SelectedIndexChanged


        ' There are three layouts: msg(325) shows the soil fields plus area, perimeter and
        ' txtCelkW; msg(327)–msg(329) show only the soil fields; any other choice hides
        ' everything.
        Select Case cboExterier.Text
            Case Mess.Messages.msg(325)
                txtLambdaZemina.Visible = True
                lblSoucTepVod.Visible = True
                txtcRoZemina.Visible = True
                lblcRoZemina.Visible = True
                lblTypZemina.Visible = True
                cboTypZemina.Visible = True
                txtObvodKce.Visible = True
                txtPlochaKce.Visible = True
                lblObvodKce.Visible = True
                lblPlochaKce.Visible = True
                lblCelkW.Visible = True
                txtCelkW.Visible = True
            Case Mess.Messages.msg(327), Mess.Messages.msg(328), Mess.Messages.msg(329)
                txtLambdaZemina.Visible = True
                lblSoucTepVod.Visible = True
                txtcRoZemina.Visible = True
                lblcRoZemina.Visible = True
                lblTypZemina.Visible = True
                cboTypZemina.Visible = True
                txtObvodKce.Visible = False
                txtPlochaKce.Visible = False
                lblObvodKce.Visible = False
                lblPlochaKce.Visible = False
                lblCelkW.Visible = False
                txtCelkW.Visible = False

            Case Else
                txtLambdaZemina.Visible = False
                lblSoucTepVod.Visible = False
                txtcRoZemina.Visible = False
                lblcRoZemina.Visible = False
                lblTypZemina.Visible = False
                cboTypZemina.Visible = False
                txtObvodKce.Visible = False
                txtPlochaKce.Visible = False
                lblObvodKce.Visible = False
                lblPlochaKce.Visible = False
                lblCelkW.Visible = False
                txtCelkW.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Fills preset values for the selected soil type. They stay editable afterwards, and assigning
    ''' them fires the numeric check in txtcRoZemina_TextChanged.
    ''' </summary>
    Private Sub cboTypZemina_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTypZemina.SelectedIndexChanged
        Select Case cboTypZemina.Text
            Case Mess.Messages.msg(338)
                Me.txtLambdaZemina.Text = 1.5
                Me.txtcRoZemina.Text = 3000000
            Case Mess.Messages.msg(339)
                Me.txtLambdaZemina.Text = 2
                Me.txtcRoZemina.Text = 2000000
            Case Mess.Messages.msg(340)
                Me.txtLambdaZemina.Text = 3.5
                Me.txtcRoZemina.Text = 2000000
        End Select
    End Sub

    ''' <summary>
    ''' Assigning to a Double is done only to force a conversion. The value is discarded, and the
    ''' point is to warn as soon as a field holds non-numeric text such as "12a". Empty text is
    ''' skipped, so clearing a field gives no warning.
    ''' </summary>
    Private Sub txtcRoZemina_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcRoZemina.TextChanged, txtPlochaKce.TextChanged, txtTextPrum.TextChanged, txtTeplotaVenkovni.TextChanged, txtDelkaOtopObd.TextChanged, txtObvodKce.TextChanged, txtCelkW.TextChanged, txtLambdaZemina.TextChanged, txtm_n_m.TextChanged
        If sender.text <> "" Then
            Try
                Dim hodnota As Double = sender.text
            Catch ex As Exception
                SVC.mboxEx(Mess.Messages.msg(138))
            End Try
        End If
    End Sub


    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCelkW.Click, lblObvodKce.Click
    End Sub

#End Region 'WinFORM

End Class
