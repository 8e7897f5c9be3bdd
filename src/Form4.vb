''' <summary>
''' Help dialog for IIS / PosterJet, which Button1 simply closes.
''' </summary>
Public Class Form4

#Region "FORM4 - Button1"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
#End Region

End Class
