Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces
Imports System
Public Class intro
    ''' <summary>
    ''' Connection settings for the client that both buttons use; the database location comes from
    ''' application settings.
    ''' </summary>
    Dim fcon As FirebaseConfig = New FirebaseConfig With {.AuthSecret = "YOUR_FIREBASE_SECRET", .BasePath = My.Settings.BasePath}
    Dim client As IFirebaseClient
    Private Sub intro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The client is created only here, so both button handlers fail if this call threw.
            client = New FireSharp.FirebaseClient(fcon)
        Catch ex As Exception
            MsgBox(ex)
        End Try


    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Overwrites the record at dados/cliente_belteto with an object whose ativado is "nao".
        Dim data = New dados With {.ativado = "nao"}
        Dim set1 = client.Set(Of dados)("dados/cliente_belteto", data)

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim get1 = client.Get("dados/cliente_belteto")
        Dim do1 As New dados
        ' Reads the same record back and shows its ativado field, so clicking Button1 and then
        ' Button2 shows "nao".
        do1 = get1.ResultAs(Of dados)
        TextBox1.Text = do1.ativado

    End Sub

End Class
