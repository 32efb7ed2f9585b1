''' <summary>
''' Shows how far a long task over the bidders has come, from 0 to the maximum it is made with.
''' </summary>
Public Class frmProgress

    Public Sub New(ByVal maximum As Integer)
        InitializeComponent()
        pbProgress.Maximum = maximum
    End Sub

    Public Sub UpdateProgress(ByVal value As Integer, ByVal text As String)
        pbProgress.Value = Math.Min(value, pbProgress.Maximum)
        lblProgress.Text = text
        Application.DoEvents()
    End Sub

End Class
