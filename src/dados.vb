''' <summary>
''' Registro do cliente no banco de dados de pagamentos: ativado ("sim"/"s" pago, "nao"/"n" não)
''' e divida, o valor devido.
''' </summary>
Public Class dados
    Public Property ativado As String
    Public Property divida As String
End Class
