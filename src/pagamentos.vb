Imports System.IO
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces
Public Class pagamentos
    Dim fcon As FirebaseConfig = New FirebaseConfig With {.AuthSecret = "YOUR_FIREBASE_SECRET", .BasePath = My.Settings.BasePath}
    Dim client As IFirebaseClient
    ''' <summary>
    ''' Appended to "dados/cliente_" to build the database key that is read on load and on every
    ''' timer tick.
    ''' </summary>
    Public nome_cliente = "belteto"
    ''' <summary>
    ''' Default amount, which Picpay displays; a successful database read on load replaces it with
    ''' the record's divida.
    ''' </summary>
    Public valor_pix = 70
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        pix.ShowDialog()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        MsgBox("esse metodo está desativado")
    End Sub

    Private Sub pagamentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Deleting first and then opening in append mode leaves only the current
            ' ProductVersion in data\versao.txt; if the write fails, the file is removed.
            File.Delete("data\versao.txt")
            Dim escritor1 As IO.StreamWriter
            escritor1 = My.Computer.FileSystem.OpenTextFileWriter("data\versao.txt", True)
            escritor1.Write(Application.ProductVersion)
            escritor1.Close()
        Catch ex As Exception
            File.Delete("data\versao.txt")
        End Try


        Try


            client = New FireSharp.FirebaseClient(fcon)

            ' Fetches this client's record; any failure here or below goes to the catch block,
            ' which decides from the cached status.txt instead.
            Dim get1 = client.Get("dados/cliente_" + nome_cliente)
            Dim do1 As New dados
            do1 = get1.ResultAs(Of dados)

            ' Both branches write the same values. The first branch deletes the old files before
            ' appending, while the else branch appends to whatever status.txt and pix.txt already
            ' contain.
            If (System.IO.File.Exists("status.txt") And System.IO.File.Exists("pix.txt")) And do1.ativado <> "" Then
                File.Delete("status.txt")
                File.Delete("pix.txt")
                Dim escritor As IO.StreamWriter
                escritor = My.Computer.FileSystem.OpenTextFileWriter("status.txt", True)
                escritor.Write(do1.ativado)
                escritor.Close()
                valor_pix = do1.divida

                escritor = My.Computer.FileSystem.OpenTextFileWriter("pix.txt", True)
                escritor.Write(do1.divida)
                escritor.Close()
            Else
                Dim escritor As IO.StreamWriter
                escritor = My.Computer.FileSystem.OpenTextFileWriter("status.txt", True)
                escritor.Write(do1.ativado)
                escritor.Close()
                valor_pix = do1.divida
                escritor = My.Computer.FileSystem.OpenTextFileWriter("pix.txt", True)
                escritor.Write(do1.divida)
                escritor.Close()
            End If


            ' "nao" or "n" keeps this payment form open, as does any other value; "sim" or "s"
            ' opens Form1 and closes this form.
            If do1.ativado = "nao" Or do1.ativado = "n" Then


            ElseIf do1.ativado = "sim" Or do1.ativado = "s" Then
                Form1.Show()
                Me.Close()
            End If
        Catch ex As Exception
            ' Offline path: status.txt is created empty if it is missing, and its cached text then
            ' chooses the outcome.
            Dim status As String
            If System.IO.File.Exists("status.txt") = False Then
                Dim escritor As IO.StreamWriter
                escritor = My.Computer.FileSystem.OpenTextFileWriter("status.txt", True)
                escritor.Write("")
                escritor.Close()
            End If

            status = My.Computer.FileSystem.ReadAllText("status.txt")


            ' With "nao", the whole application exits if Form1 is already open, otherwise only
            ' this form closes; "n" does nothing and keeps this form open.
            If status = "nao" Then
                If Application.OpenForms.OfType(Of Form1)().Any Then Application.Exit()
                Me.Close()
            ElseIf status = "n" Then

            ElseIf status = "sim" Or status = "s" Then
                Form1.Show()
                Me.Close()
            Else
                ' An empty or unrecognised status, such as the empty file just created above, ends
                ' the application.
                MsgBox("conecte a internet para abrir o programa pela primeira vez")
                Application.Exit()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Polls the record while this form is open, creating a new client on each tick; errors are
    ''' ignored, so the next tick simply tries again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try


            client = New FireSharp.FirebaseClient(fcon)

            Dim get1 = client.Get("dados/cliente_" + nome_cliente)
            Dim do1 As New dados
            do1 = get1.ResultAs(Of dados)
            ' Confirmation opens Form1 and closes this form; any other value keeps the timer
            ' polling.
            If do1.ativado = "s" Or do1.ativado = "sim" Then
                MsgBox("Obrigado! o Pagamento foi confirmado")
                Timer1.Stop()
                Form1.Show()

                Me.Close()
            End If
        Catch ex As Exception

        End Try


    End Sub
End Class
