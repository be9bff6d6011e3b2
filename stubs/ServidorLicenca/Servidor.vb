' Stand-in for the licence server, the Firebase database that pagamentos and intro ask. It serves
' Firebase's REST JSON tree on 127.0.0.1 only, from dados.json beside it: a PUT stores what it
' sends, a GET answers what is stored at the path (null where nothing is). As a licence server's
' stand-in it always refuses: "ativado" is always answered "nao", whatever was stored.
' Start: mono ServidorLicenca.exe [port], 8710 by default (the port of the shipped setting).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Module Servidor
    Sub Main(args() As String)
        Dim porta = If(args.Length > 0, CInt(args(0)), 8710)
        Iniciar(porta)
        Console.WriteLine("Servidor de licença em http://127.0.0.1:" & porta & "/")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts serving on the port; the requests are answered on a background thread.</summary>
    Public Function Iniciar(porta As Integer) As HttpListener
        Dim pasta = Path.GetDirectoryName(GetType(Servidor).Assembly.Location)
        ' The tree hangs under one key, so that every path, the root's too, has a parent.
        Dim banco As New JObject(New JProperty("raiz", JToken.Parse(File.ReadAllText(Path.Combine(pasta, "dados.json")))))
        Dim ouvinte As New HttpListener
        ouvinte.Prefixes.Add("http://127.0.0.1:" & porta & "/")
        ouvinte.Start()
        Dim atendente As New Thread(Sub() Atender(ouvinte, banco)) With {.IsBackground = True}
        atendente.Start()
        Return ouvinte
    End Function

    Private Sub Atender(ouvinte As HttpListener, banco As JObject)
        While ouvinte.IsListening
            Dim contexto As HttpListenerContext
            Try
                contexto = ouvinte.GetContext()
            Catch ex As HttpListenerException
                Return
            Catch ex As ObjectDisposedException
                Return
            End Try
            Dim caminho = contexto.Request.Url.AbsolutePath
            If caminho.EndsWith(".json") Then caminho = caminho.Substring(0, caminho.Length - 5)
            Dim chaves = {"raiz"}.Concat(caminho.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)).ToArray()
            Dim resposta As JToken
            If contexto.Request.HttpMethod = "PUT" Then
                Using leitor As New StreamReader(contexto.Request.InputStream, Encoding.UTF8)
                    resposta = JToken.Parse(leitor.ReadToEnd())
                End Using
                Gravar(banco, chaves, resposta)
                resposta = resposta.DeepClone()
            Else
                resposta = Ler(banco, chaves)
            End If
            Dim corpo = Encoding.UTF8.GetBytes(Recusar(resposta, chaves.Last).ToString(Formatting.None))
            contexto.Response.ContentType = "application/json"
            contexto.Response.OutputStream.Write(corpo, 0, corpo.Length)
            contexto.Response.Close()
        End While
    End Sub

    Private Function Ler(banco As JObject, chaves() As String) As JToken
        Dim no As JToken = banco
        For Each chave In chaves
            no = If(TypeOf no Is JObject, no(chave), Nothing)
            If no Is Nothing Then Return JValue.CreateNull()
        Next
        Return no.DeepClone()
    End Function

    Private Sub Gravar(banco As JObject, chaves() As String, valor As JToken)
        Dim pai = banco
        For Each chave In chaves.Take(chaves.Length - 1)
            If TypeOf pai(chave) IsNot JObject Then pai(chave) = New JObject
            pai = pai(chave)
        Next
        If valor.Type = JTokenType.Null Then pai.Remove(chaves.Last) Else pai(chaves.Last) = valor
    End Sub

    ''' <summary>Answers "nao" for every "ativado" in the answer, and for the path of one.</summary>
    Private Function Recusar(resposta As JToken, ultimaChave As String) As JToken
        If ultimaChave = "ativado" AndAlso resposta.Type <> JTokenType.Null Then Return New JValue("nao")
        For Each ativado In resposta.SelectTokens("$..ativado").ToList()
            ativado.Replace(New JValue("nao"))
        Next
        Return resposta
    End Function
End Module
