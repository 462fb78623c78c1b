Module CAN_BUS
    Public Enum TPCANBaudrate
        PCAN_BAUD_500K
    End Enum
    Public TPBRates As TPCANBaudrate() = {TPCANBaudrate.PCAN_BAUD_500K}
End Module
