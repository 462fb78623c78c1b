Module TALRATIX_CAN_COMM
End Module
