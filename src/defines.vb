Module defines
    Public Const SW_REVISION As String = ""
    Public versioneSoftware As String = Application.ProductVersion
    Public SW_VERSION As String = "LUC universal configurator v" & versioneSoftware
    Public Const EMP_CODE As String = """<EMP_CODE>"""
    Public Const EMVP_CODE As String = "<EMVP_CODE>"
    Public Const ESP_CODE As String = "<ESP_CODE>"
    Public Const rcvpcurl As String = ""
    Public baseOfflineFile As String = Application.StartupPath & "\Sett\offline_data.LUF"
    Public Const cryptKey As String = "<CRYPT_KEY>"
    Public Const leffilter As String = "LUConfigurator export file|*.LUC"
    Public Const loffilter As String = "LUConfigurator offline file|*.LUF"
    Public Const lefextension As String = ".LUC"
    Public Const lofextension As String = ".LUF"
    Public Const PAR_HELP_PATH As String = "\help\"
    Public Const VAR_HELP_PATH As String = "\schematics\"
    Public Const SC_SD_MANUAL As Integer = &H190
    Public Const parameterSize As Integer = 16
    Public crp As New FunzioniVarie.Simple3Des(cryptKey)
    Public saAlarmGroups As String() = {"Unknown", "Unknown", "Unknown", "Warning on HVC", "Warning on RADIO", "Warning on ECU", "Warning on PUMPS", "Warning on PUMP", "Warning on TRACTION", "Alarm on HVC", "Alarm on RADIO", "Alarm on ECU", "Alarm on PUMPS", "Alarm on PUMP", "Alarm on TRACTION"}
    Public exportPath As String = Application.StartupPath & "\export\"
    Public Const lexfilter As String = "Parameter file|*.lex;*.lexcan;*.lexcom|Parameter CAN file|*.lexcan|Parameter COM file|*.lexcom|Legacy parameter file|*.lex"
    Public Const lexextensionLegacy As String = ".lex"
    Public Const lexextensionCan As String = ".lexcan"
    Public Const lexextensionCom As String = ".lexcom"
End Module

''' <summary>The build that the licence check sets in OEM_SOFT (12: the " LTD" distributor build).</summary>
Public Enum OEM
    ELTATIX = 12
End Enum

''' <summary>The access level of a slot row (its "Nascosto" value, as parameterVisible reads it):
''' 0 is shown to everyone, 2 from service up, 1 from master up, 3 to Master Verbose only.</summary>
Public Enum ACCESS_LEVEL
    CLIENT_APPLICATION = 1
    CLIENT_SERVICE = 2
    CLIENT_FACTORY = 3
End Enum
