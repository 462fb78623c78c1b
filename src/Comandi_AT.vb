Public Class Comandi_AT
    Public Sub New(node As Byte)
    End Sub
End Class
