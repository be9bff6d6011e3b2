' Stand-in for the FireSharp client library, which is not served here. It keeps only the members
' that pagamentos and intro call, and does the real work: Firebase's REST calls over HTTP
' (GET and PUT of <BasePath><path>.json?auth=<AuthSecret>), with JSON through Newtonsoft.Json.
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Namespace Config
    Public Class FirebaseConfig
        Public Property AuthSecret As String
        Public Property BasePath As String
    End Class
End Namespace

Namespace Response
    Public Class FirebaseResponse
        Public Sub New(body As String)
            Me.Body = body
        End Sub

        Public ReadOnly Property Body As String

        Public Function ResultAs(Of T)() As T
            Return JsonConvert.DeserializeObject(Of T)(Body)
        End Function
    End Class
End Namespace

Namespace Interfaces
    Public Interface IFirebaseClient
        Function [Get](path As String) As Response.FirebaseResponse
        Function [Set](Of T)(path As String, data As T) As Response.FirebaseResponse
    End Interface
End Namespace

Public Class FirebaseClient
    Implements Interfaces.IFirebaseClient

    Private ReadOnly config As Config.FirebaseConfig

    Public Sub New(config As Config.FirebaseConfig)
        Me.config = config
    End Sub

    ''' <summary>Reads the JSON at the path; a server that doesn't answer throws WebException.</summary>
    Public Function [Get](path As String) As Response.FirebaseResponse Implements Interfaces.IFirebaseClient.Get
        Using web As New WebClient With {.Encoding = Encoding.UTF8}
            Return New Response.FirebaseResponse(web.DownloadString(Endereco(path)))
        End Using
    End Function

    ''' <summary>Writes data as JSON at the path, replacing what was there.</summary>
    Public Function [Set](Of T)(path As String, data As T) As Response.FirebaseResponse Implements Interfaces.IFirebaseClient.Set
        Using web As New WebClient With {.Encoding = Encoding.UTF8}
            Return New Response.FirebaseResponse(web.UploadString(Endereco(path), "PUT", JsonConvert.SerializeObject(data)))
        End Using
    End Function

    Private Function Endereco(path As String) As String
        Return config.BasePath & path & ".json?auth=" & Uri.EscapeDataString(config.AuthSecret)
    End Function
End Class
