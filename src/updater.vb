Module updater
End Module
