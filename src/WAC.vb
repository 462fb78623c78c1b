Module WAC
End Module
