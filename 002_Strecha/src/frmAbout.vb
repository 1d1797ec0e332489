' About dialog that shows the version and a credits label, animates a gradient title and opens the
' help file. OnLoad translates the form when the language is not Czech and starts the timer. Each
' tick draws the title directly on the form and shifts the gradient, while OnPaint stays empty.
' The help button falls back to a .doc file and reports through message-table entries when no file
' exists or opening fails.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If Not frmOptions.MySettings.CompanyName.ToLower = "ursa" Then
            Label3.Text &= ", ing. Karel Dvořák (SELNEZA)"
        End If

        txtVersion.Text = SVC.version.ToString()
   
    End Sub

    Const TEXT_TIMER_INTERVAL As Integer = 15
    Protected intCurrentGradientShift As Integer = 10
    Protected intGradiantStep As Integer = 5
    ''' <summary>
    ''' Parent folder of the startup directory plus \lang; for example, C:\prog\bin gives
    ''' C:\prog\lang.
    ''' </summary>
    Dim langDir As String = Application.StartupPath.Remove(Application.StartupPath.LastIndexOfAny("\/"), Application.StartupPath.Length - Application.StartupPath.LastIndexOfAny("\/")) & "\lang"

    ''' <summary>
    ''' Because MyBase.OnPaint is not called, handlers of the form's Paint event are not raised, and
    ''' the title is drawn by the timer instead.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    'Text Animation
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Graphics, font and brush are created on each 15 ms tick and disposed at its end.
        Dim grphx As Graphics = Me.CreateGraphics
        Dim ltrFont As Font
        ltrFont = New Font("Arial", 18, FontStyle.Italic, GraphicsUnit.Point)

        Dim strTextTitel As String
        If frmOptions.MySettings.CompanyName.ToUpper = "URSA" Then
            strTextTitel = "URSA CZ 2012"
        Else
            strTextTitel = "URSA SELNEZA 2006"
        End If

        Dim stringSize As New SizeF(grphx.MeasureString(strTextTitel, ltrFont))
        ' Centred horizontally and placed against the bottom edge of the client area.
        Dim stringPosition As New PointF((Me.ClientSize.Width - stringSize.Width) / 2, Me.ClientSize.Height - stringSize.Height)
        Dim brushStartPoint As New PointF(0, 0)
        ' The end point's x runs 10, 15, … up to 500, then steps by -5 down to -50 and back up.
        ' The equality checks are always hit because every value is 10 plus a multiple of 5.
        Dim brushEndPoint As New PointF(intCurrentGradientShift, 200)
        Dim brush As New LinearGradientBrush(brushStartPoint, brushEndPoint, Color.Blue, Me.BackColor)
        grphx.DrawString(strTextTitel, ltrFont, brush, stringPosition)

        grphx.Dispose()
        brush.Dispose()
        ltrFont.Dispose()

        intCurrentGradientShift += intGradiantStep
        If intCurrentGradientShift = 500 Then
            intGradiantStep = -5
        ElseIf intCurrentGradientShift = -50 Then
            intGradiantStep = 5
        End If

    End Sub


    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        If frmOptions.MySettings.Language <> "Cesky" Then
            Call INIAccess.Translate(Me)
        End If

        Timer1.Interval = TEXT_TIMER_INTERVAL
        Timer1.Start()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If IO.File.Exists(frmMain.helpfile) Then
                Help.ShowHelp(Me, frmMain.helpfile)
            Else
                ' The fallback document has the same path with only the extension changed to .doc;
                ' frmMain.helpfile itself is left as it is.
                Dim docFile As String = IO.Path.ChangeExtension(frmMain.helpfile, "doc")
                If IO.File.Exists(docFile) Then
                    Help.ShowHelp(Me, docFile)
                Else
                    ' The message is built from two table entries placed around the missing .doc
                    ' path.
                    mbox(Mess.Messages.msg(151) & docFile & Mess.Messages.msg(152))
                End If
            End If
        Catch ex As Exception
            mbox(Mess.Messages.msg(153))
        End Try

    End Sub
End Class
