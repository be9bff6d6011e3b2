''' <summary>
''' A form that shows the amount read from pix.txt, followed by R$, when it loads.
''' </summary>
Public Class pix
    Private Sub pix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Label3.Text = My.Computer.FileSystem.ReadAllText("pix.txt") & " R$"
        Catch ex As Exception

        End Try
    End Sub
End Class
