Imports System.Net
Imports System.Net.Sockets
Imports Gerenciador_de_agua.My.MyProject

''' <summary>
''' The payment gate against the licence-server stand-in, started on a free loopback port. The
''' stand-in always refuses, so Form1 never opens.
''' </summary>
Public Class LicencaTests
    Inherits Apoio

    ''' <summary>
    ''' Listener returned by Servidor.Iniciar for the current test; PararServidor closes it.
    ''' </summary>
    Private servidor As HttpListener

    Private Shared Function PortaLivre() As Integer
        Dim ouvinte As New TcpListener(IPAddress.Loopback, 0)
        ouvinte.Start()
        ' Port 0 lets the system pick a free loopback port. The listener is stopped at once so the
        ' server can bind that port.
        PortaLivre = CType(ouvinte.LocalEndpoint, IPEndPoint).Port
        ouvinte.Stop()
    End Function

    Private Shared Sub ApontarPara(porta As Integer)
        ' Changes the application's BasePath setting at run time, so pagamentos and intro send
        ' their requests to this test's server.
        Gerenciador_de_agua.My.MySettings.Default("BasePath") = "http://127.0.0.1:" & porta & "/"
    End Sub

    <SetUp>
    Public Sub IniciarServidor()
        Dim porta = PortaLivre()
        servidor = ServidorLicenca.Servidor.Iniciar(porta)
        ApontarPara(porta)
    End Sub

    <TearDown>
    Public Sub PararServidor()
        servidor.Close()
    End Sub

    Private Shared Function Form1Aberto() As Boolean
        Return Application.OpenForms.OfType(Of Gerenciador_de_agua.Form1)().Any()
    End Function

    <Test>
    Public Sub Servidor_recusa_e_a_escolha_de_pagamento_fica()
        Dim portao = Forms.pagamentos
        portao.Show()

        ' The server answers "nao" for every ativado, so the gate stays on the payment choice.
        Assert.That(portao.Visible And portao.Label1.Text = "Escolha o método de pagamento")
        ' Loading the gate writes the status, the amount and the version into files in the test's
        ' working folder.
        Assert.That(File.ReadAllText("status.txt"), Iz.EqualTo("nao"))
        Assert.That(File.ReadAllText("pix.txt"), Iz.EqualTo("85"))
        Assert.That(File.ReadAllText(Path.Combine("data", "versao.txt")), Iz.EqualTo("1.0.0.0"))
        ' A forced Timer1 tick must not open Form1 while the status is refused.
        Evento(portao.Timer1, "OnTick")
        Assert.That(portao.Visible And Not Form1Aberto())
    End Sub

    ''' <summary>
    ''' With no server, a first run (no status.txt) shows the connection message, while a stored
    ''' "nao" closes with no message at all. In both cases the gate ends disposed.
    ''' </summary>
    <TestCase("", "conecte a internet para abrir o programa pela primeira vez")>
    <TestCase("nao", Nothing)>
    Public Sub Sem_servidor_o_programa_fecha_sem_Form1(status As String, mensagem As String)
        ' Closing the listener leaves nothing on the port, so the client's request fails.
        servidor.Close()
        If status <> "" Then File.WriteAllText("status.txt", status)
        Dim portao = Forms.pagamentos
        Responder(Sub() portao.Show())

        Assert.That(Mensagens, Iz.EqualTo(If(mensagem Is Nothing, {}, {mensagem})))
        Assert.That(portao.IsDisposed And Not Form1Aberto())
    End Sub

    <Test>
    Public Sub PIX_mostra_a_divida_e_PicPay_esta_desativado()
        Dim portao = Forms.pagamentos
        portao.Show()
        Dim valor As String = Nothing
        ' PictureBox1 opens the pix form. The step reads its label and then closes it so that
        ' Responder can return.
        Responder(Sub() Evento(portao.PictureBox1, "OnClick"),
                  Em(Of Gerenciador_de_agua.pix)(Sub(pix)
                                                     valor = pix.Label3.Text
                                                     pix.Close()
                                                 End Sub))
        ' PictureBox2 only shows a message box, which Responder answers OK and records.
        Responder(Sub() Evento(portao.PictureBox2, "OnClick"))

        Assert.That(valor, Iz.EqualTo("85 R$"))
        Assert.That(Mensagens, Iz.EqualTo({"esse metodo está desativado"}))
    End Sub

    <Test>
    Public Sub Intro_grava_e_verifica_no_servidor()
        Dim tela = Forms.intro
        tela.Show()
        tela.Button1.PerformClick()
        ' Reads back what intro's Button1 wrote. The server replaces ativado with "nao", and
        ' divida comes back null.
        Dim cliente As New FireSharp.FirebaseClient(New FireSharp.Config.FirebaseConfig With {.BasePath = Gerenciador_de_agua.My.MySettings.Default.BasePath, .AuthSecret = ""})
        Assert.That(cliente.Get("dados/cliente_belteto").Body, Iz.EqualTo("{""ativado"":""nao"",""divida"":null}"))

        ' Button2 reads the stored status back into TextBox1.
        tela.Button2.PerformClick()
        Assert.That(tela.TextBox1.Text, Iz.EqualTo("nao"))
    End Sub
End Class
