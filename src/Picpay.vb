''' <summary>
''' On load, Label3 shows pagamentos.valor_pix followed by " R$"; clicking the picture opens the
''' picpayhowto dialog.
''' </summary>
Public Class Picpay
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        picpayhowto.ShowDialog()
    End Sub

    Private Sub Picpay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Label3.Text = pagamentos.valor_pix & " R$"
        Catch ex As Exception

        End Try


    End Sub
End Class
