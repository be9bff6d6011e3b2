''' <summary>
''' The resident copy's record in the payments database: ativado ("sim"/"s" paid, "nao"/"n" not)
''' and divida, the amount owed.
''' </summary>
Public Class dados
    Public Property ativado As String
    Public Property divida As String
End Class
