Namespace Peak.Can.Basic
    Public Structure TPCANMsg
        Public ID As UInteger
    End Structure
End Namespace
