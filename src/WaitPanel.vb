Module WaitPanel
    Public Class PleaseWaitPanel
    End Class
End Module
