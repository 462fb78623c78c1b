' Holds the form's shared state as field initializers: access and visibility flags, the
' identifiers of the current selection, timing intervals, status colours and search bookkeeping.
' Field initializers run before the constructor body, so every value here is set before
' InitializeComponent builds the designer controls.
Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    Dim ServiceControlNotPresent As Boolean = False
    ''' <summary>
    ''' Starts at -1, a value outside the UIDs 1 and 2 listed in KIWI_LEF_UIDS.
    ''' </summary>
    Dim iECURequestedLEFID As Integer = -1
    Friend at As New Comandi_AT(CByte(119))
    Private xShowMasterControl As Boolean = False
    Private xShowServiceControl As Boolean = False
    Public OEM_SOFT As Integer = -1
    Dim iTabControlFlyOffPixelOffset As Integer = 20
    Dim skippaEventi As Boolean = False
    Dim sCurrentLEFName As String = ""
    ''' <summary>
    ''' Like iCurrentLEFType below, starts at -1 until a current entry is set.
    ''' </summary>
    Dim iCurrentLEFUID As Integer = -1
    Dim iCurrentLEFType As Integer = -1
    Dim iUiRefreshInterval As Integer = 100
    Dim iUiShowPreloaderMinWait As Integer = 300
    Dim iDropDownOffsetBeforeSlots As Integer = 0

    Friend StopLoad As Boolean = False

    'aggiornamento
    Dim tmpDownDir As String = System.Windows.Forms.Application.StartupPath + "\tmpdownload"

    Friend initing As Boolean = False
    Dim rebooting As Boolean = False
    Dim runTimer As Boolean = True

    Dim readIDs As New List(Of NetVariable)
    Dim valueUID As Integer = 0
    ''' <summary>
    ''' Declared as Long rather than Integer, so it can count far past the Integer limit.
    ''' </summary>
    Dim uiCounter As Long = 100
    Dim read_cycle As Integer = 0
    Dim current_vpar_slots As New List(Of String)
    Dim editEnabled As Boolean = False
    Dim alarmSw As New Stopwatch

    ' COLORI
    Dim editColor As Color = Color.FromArgb(211, 158, 0) 'giallo modificato
    Dim errorColor As Color = Color.FromArgb(189, 33, 48) 'rosso errore
    Dim successColor As Color = Color.FromArgb(30, 126, 52) 'verde successo
    Dim defaultColor As Color = Color.White 'bianco default
    Dim textColor As Color = Color.Black 'testo NERO
    Dim infoColor As Color = Color.WhiteSmoke
    Dim accentTextColor As Color = SystemColors.HighlightText
    ''' <summary>
    ''' Reading a name missing from this map through the indexer throws KeyNotFoundException.
    ''' </summary>
    Dim KIWI_LEF_UIDS As New Dictionary(Of String, Integer) From {{"KWSAFE", 1}, {"KWCA1", 2}}
    Dim HotkeyA As Boolean = False
    Dim HotkeyT As Boolean = False
    Friend allowMaster As Boolean = False
    Friend allowService As Boolean = False
    Friend allowMasterVerbose As Boolean = False
    Dim bMngAlarmAlertOnce As Boolean = False

    'begin search var
    Dim searchParCurrentIndex As Integer = 0
    Dim CanNavigateSearchResult = True
    Dim visibleNetVariables As Integer = 0
    Dim sw As Stopwatch = New Stopwatch

    'end search var

    Private latestInsertedModel As CollectionBox

    ''' <summary>
    ''' Maps each string key to its own list of strings.
    ''' </summary>
    Private modelliAssociati As New Dictionary(Of String, List(Of String))

    ''' <summary>
    ''' All field initializers above have already run when InitializeComponent starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
