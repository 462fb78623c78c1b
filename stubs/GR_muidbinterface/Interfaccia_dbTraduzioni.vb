Namespace GR_muidbinterface
    Public Class Interfaccia_dbTraduzioni
    End Class
End Namespace
