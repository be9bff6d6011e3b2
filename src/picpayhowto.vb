''' <summary>
''' The picpayhowto class declares no members of its own here.
''' </summary>
Public Class picpayhowto

End Class
