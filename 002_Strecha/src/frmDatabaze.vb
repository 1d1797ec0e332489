''' <summary>
''' Loads the Material table into the dataset when the form opens.
''' </summary>
Public Class frmDatabaze

    Private Sub frmDatabaze_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MaterialTableAdapter.Fill(Me.MaterialyDataSet.Material)

    End Sub
End Class
