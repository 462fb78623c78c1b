Module Language
    Public mui As GR_muidbinterface.Interfaccia_dbTraduzioni
End Module
