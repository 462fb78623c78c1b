' Manages the form's side of connecting to a device: loading status icons, listing CAN channels,
' keeping the WAC IP history, choosing a CAN node, toggling the connection, reading device
' identity and selecting a parameter slot by UID. PictureBoxConnect_Click drives the sequence. It
' opens the channel for Gestione_device.commMode, runs initHandlerConnection and the node picker
' on non-USB links, and calls the matching Connessione. It then runs readInfo, sets xConnected,
' calls autoSelectLEF with the UID readInfo stored in iECURequestedLEFID, and starts the timer.
' stop_connection undoes this when the same button is clicked while connected. The TCicloSistema
' tick turns the trx and ttx countdowns into RX/TX indicator lights and blinks the alarm icon.
Imports System.IO
Imports System.Management
Imports System.Security.Cryptography
Imports System.Drawing.Color
Imports TALRATIX.Language
Imports TALRATIX.Gestione_device
Imports TALRATIX.TALRATIX_CAN_COMM
Imports TALRATIX.Comandi_AT
Imports TALRATIX.CAN_BUS
Imports TALRATIX.WAC
Imports TALRATIX.Canopen
Imports CURTIS1311_CANOPEN

Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

#Region "GESTIONE IMMAGINI"
    ''' <summary>
    ''' Loads optional images from the Icons folder under the startup path. Each image is read only
    ''' if its file exists, so a missing file leaves the matching field unchanged. Any exception is
    ''' logged through AggiornaLog and not rethrown.
    ''' </summary>
    Sub loadImages()
        Try
            ' Built with the system separator: Image.FromFile hands the path to the native image loader,
            ' which Mono's MONO_IOMAP does not map, so a "\" path fails there.
            Dim imagesFolder As String = System.IO.Path.Combine(Application.StartupPath, "Icons")
            ' Creating the folder on first run gives a place to drop icon files; until then every
            ' existence check below just finds nothing.
            If Not System.IO.Directory.Exists(imagesFolder) Then
                System.IO.Directory.CreateDirectory(imagesFolder)
            End If
            ' The separator is appended once so each file name can be concatenated directly onto
            ' the folder path.
            imagesFolder = imagesFolder & System.IO.Path.DirectorySeparatorChar
            If System.IO.File.Exists(imagesFolder & "CONNESSO") Then
                imageconnesso = Image.FromFile(imagesFolder & "CONNESSO")
            End If
            If System.IO.File.Exists(imagesFolder & "DISCONNESSO") Then
                imageDisconnesso = Image.FromFile(imagesFolder & "DISCONNESSO")
            End If
            If System.IO.File.Exists(imagesFolder & "LOGOALDERIO") Then
                imageLogo = Image.FromFile(imagesFolder & "LOGOALDERIO")
            End If

            ' The picture box is replaced only when the image loaded, so a missing file keeps
            ' whatever image the control already had.
            If Not IsNothing(imageDisconnesso) Then
                PictureBoxConnect.BackgroundImage = imageDisconnesso
            End If

            If Not IsNothing(imageLogo) Then
                PictureBoxLogo.BackgroundImage = imageLogo
            End If

            ' A pending customLogo2 replaces customLogo by delete-then-move, because File.Move
            ' throws when the target exists. The move happens before customLogo is opened, since
            ' Image.FromFile keeps its file locked while the image is alive.
            If System.IO.File.Exists(imagesFolder & "customLogo2") Then
                If System.IO.File.Exists(imagesFolder & "customLogo") Then
                    My.Computer.FileSystem.DeleteFile(imagesFolder & "customLogo")
                End If
                System.IO.File.Move(imagesFolder & "customLogo2", imagesFolder & "customLogo")
            Else
            End If

            If System.IO.File.Exists(imagesFolder & "customLogo") Then
                customLogoImg = Image.FromFile(imagesFolder & "customLogo")
            End If

            ' The custom logo overrides the standard one only when the setting is on and the file
            ' actually loaded.
            If My.Settings.customLogo Then
                If Not IsNothing(customLogoImg) Then
                    PictureBoxLogo.BackgroundImage = customLogoImg
                End If
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub
#End Region
#Region "Gestione Porta Seriale dispositivo USB"


    ''' <summary>
    ''' The handles are stored in Gestione_device.handlez and the combo items are added in the same
    ''' order, so combo index i names handlez(i).
    ''' </summary>
    Private Sub ButtonRefreshPCAN_Click(sender As Object, e As EventArgs) Handles ButtonRefreshPCAN.Click
        Gestione_device.handlez = CAN_BUS.getAvailableCanChannels
        ComboBoxPCANChannels.Items.Clear()
        For Each canCh As UShort In Gestione_device.handlez
            ComboBoxPCANChannels.Items.Add(CAN_BUS.FormatChannelName(canCh, False))
        Next
        If ComboBoxPCANChannels.Items.Count > 0 Then ComboBoxPCANChannels.SelectedIndex = 0
    End Sub

#End Region

    ''' <summary>
    ''' trx and ttx are countdowns in timer ticks. For example, trx = 3 shows green on three ticks
    ''' (3→2→1→0) and black from the fourth tick on.
    ''' </summary>
    Private Sub TCicloSistema_Tick(sender As Object, e As EventArgs) Handles TCicloSistema.Tick
        If trx > 0 Then
            PicRX.BackgroundImage = My.Resources.pallina_verde
            trx -= 1
        Else
            ' Forcing zero also clamps a negative value, so the light never stays in an odd state.
            trx = 0
            PicRX.BackgroundImage = My.Resources.pallina_nera
        End If

        If ttx > 0 Then
            PicTX.BackgroundImage = My.Resources.pallina_rossa
            ttx -= 1
        Else
            ttx = 0
            PicTX.BackgroundImage = My.Resources.pallina_nera
        End If

        ' The alarm icon toggles between the caution image and no image at most once per 500 ms of
        ' alarmSw. Because the check runs only on ticks, the real blink period is rounded up to
        ' the timer interval.
        If PanelAlarmActive.Visible = True Then
            If alarmSw.ElapsedMilliseconds >= 500 Then
                PictureBoxAlarm.BackgroundImage = IIf(PictureBoxAlarm.BackgroundImage Is Nothing, My.Resources.if_caution_1055096, Nothing)
                alarmSw.Restart()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disconnects in a fixed order: stop the timer and the connection stopwatch, release the
    ''' device, then reset the UI. Clearing bMngAlarmAlertOnce lets the alarm alert fire again on
    ''' the next connection.
    ''' </summary>
    Public Sub stop_connection()
        stopTimer()
        connsw.Stop()
        LabelTimer.Text = mui.Get_String_From_Tag("TAG163", "Disconnesso")

        Gestione_device.DisconnessioneDispositivo(Me)

        LabelClickToConn.Visible = True
        PanelAlarmActive.Visible = False

        ImportaConfigurazioneDaFileToolStripMenuItem.Enabled = False
        SalvaConfigurazioneSuFileToolStripMenuItem.Enabled = False

        reset_rinfo_data()
        bMngAlarmAlertOnce = False
    End Sub
#Region "Parsing WAC IP"
    ''' <summary>
    ''' Keeps up to five unique IPs with the oldest at index 0. Pushing C onto A,B,C,D,E removes C,
    ''' needs no trim and appends, giving A,B,D,E,C. Pushing F onto A..E trims A and gives B..F.
    ''' This expects WACIPHistory to exist, which pullWACIPHistory ensures when it is Nothing.
    ''' </summary>
    Public Sub pushWACIPHistory(ip As String)
        If My.Settings.WACIPHistory.Contains(ip) Then My.Settings.WACIPHistory.Remove(ip)
        While My.Settings.WACIPHistory.Count >= 5
            My.Settings.WACIPHistory.RemoveAt(0)
        End While
        My.Settings.WACIPHistory.Add(ip)
        ' The history is saved to settings before the combo is refilled from it.
        My.Settings.Save()
        pullWACIPHistory()
    End Sub

    ''' <summary>
    ''' Fills the IP combo newest-first and selects the newest entry. A missing collection is only
    ''' created here, and the combo is left untouched.
    ''' </summary>
    Public Sub pullWACIPHistory()
        If My.Settings.WACIPHistory Is Nothing Then
            My.Settings.WACIPHistory = New System.Collections.Specialized.StringCollection
            Return
        End If

        ' With an empty collection the upper bound is -1, which gives a zero-length array, so
        ' nothing is added and no item is selected.
        Dim myArray(My.Settings.WACIPHistory.Count - 1) As String
        My.Settings.WACIPHistory.CopyTo(myArray, 0)
        ComboBoxWACIP.Items.Clear()
        ComboBoxWACIP.Items.AddRange(myArray.Reverse.ToArray())

        If ComboBoxWACIP.Items.Count > 0 Then ComboBoxWACIP.SelectedIndex = 0

    End Sub

#End Region
#Region "Ricerca TALRATIX LOCALE IN RETE CAN"
    ''' <summary>
    ''' Returns True with CAN_BUS.destCanNode set, or False if the user cancels. CANCOM scans LMPCx
    ''' nodes and adds 16 to the chosen id; other modes scan TALRATIX nodes with no offset.
    ''' selectedIndex means -1 = cancelled, 0 = enter manually, above 0 = an index into
    ''' availableNodes. Example: the scan finds 3 and 1; after sorting and inserting the 0 the list
    ''' is [0,1,3]. Choosing "3" at index 2 gives a destCanNode of 19.
    ''' </summary>
    Private Function talratixNodePicker() As Boolean
        Dim availableNodes As New List(Of Byte)
        Dim minCanNodeId As Integer = 0
        Dim selectedIndex = -1

        If Gestione_device.commMode = COMM_CHANNEL.CANCOM Then
            availableNodes = scanCanLMPCxNodes(5000)
            minCanNodeId = 16
        Else
            availableNodes = scanCanTALRATIXNodes(1000)
        End If

        availableNodes.Sort()

        ' With no node found, Yes sets index 0, which skips every dialog below and goes straight
        ' to manual entry.
        If availableNodes.Count = 0 Then
            If MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG326", "Nessun nodo rilevato. Inserire il nodo manualmente?"), mui.Get_String_From_Tag("TAG270", "Connessione"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                Return False
            End If
            selectedIndex = 0
        End If

        SingleChoiceInputBox.initVars()
        SingleChoiceInputBox.message = mui.Get_String_From_Tag("TAG41", "Selezionare il nodo a cui connettersi dalla lista qui sotto")
        ' Entry 0 is always the manual option. The list shows raw scanned ids, without the CANCOM
        ' offset.
        SingleChoiceInputBox.entryList = {mui.Get_String_From_Tag("TAG321", "Imposta manualmente")}
        SingleChoiceInputBox.entryList.AddRange(availableNodes.Select(Function(x) x.ToString).ToArray)
        ' Inserting 0 at the front keeps availableNodes aligned with entryList, so a dialog index
        ' points at the same node in both.
        availableNodes.Insert(0, 0)

        If selectedIndex <> 0 Then
            ' A count above 2 means two or more scanned nodes plus the inserted 0. The first entry
            ' flagged 1 in currentChoice wins; a cancelled dialog leaves -1.
            If availableNodes.Count > 2 Then
                If SingleChoiceInputBox.ShowDialog = DialogResult.OK Then
                    For i As Integer = 0 To SingleChoiceInputBox.currentChoice.Length - 1
                        If SingleChoiceInputBox.currentChoice(i) = 1 Then
                            selectedIndex = i
                            Exit For
                        End If
                    Next
                End If
            Else
                ' Exactly one node was found, so only a confirmation is asked. No falls back to
                ' manual entry instead of failing.
                selectedIndex = 1
                If Not MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG325", "Vuoi collegarti al nodo") & " " & availableNodes(selectedIndex) & "?", mui.Get_String_From_Tag("TAG270", "Connessione"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    selectedIndex = 0
                End If
            End If
        End If

        If selectedIndex < 0 Then
            Return False
        ElseIf selectedIndex = 0 Then
            Return canNodePicker()
        Else
            CAN_BUS.destCanNode = availableNodes(selectedIndex) + minCanNodeId
            Return True
        End If

    End Function

    ''' <summary>
    ''' Asks for a node number, with 0 as the default. Non-numeric or negative text returns False
    ''' without touching destCanNode.
    ''' </summary>
    Private Function canNodePicker() As Boolean
        Dim input = InputBox(mui.Get_String_From_Tag("TAG324", "Scegli il nodo CAN"), , 0)
        If Not IsNumeric(input) OrElse input < 0 Then Return False
        CAN_BUS.destCanNode = input
        ' The stored value is checked again; if it fails, the node is reset to 0 and the picker
        ' reports failure.
        If IsNumeric(CAN_BUS.destCanNode) AndAlso Not CAN_BUS.destCanNode < 0 Then Return True
        CAN_BUS.destCanNode = 0
        Return False
    End Function
#End Region
    ''' <summary>
    ''' The same button both connects and disconnects. After the Try, a failed attempt is cleaned up
    ''' through DisconnessioneDispositivo, and the button is re-enabled on every path, including
    ''' caught exceptions.
    ''' </summary>
    Private Sub PictureBoxConnect_Click(sender As Object, e As EventArgs) Handles PictureBoxConnect.Click

        ' The outcome is tracked as "OK"/"KO"; every Exit Try taken while it is "KO" leads to the
        ' cleanup after the Try.
        Dim connesso As String = "KO"
        Dim disconnessioneEseguita As Boolean = False

        Dim talratixMode As Boolean = True

        Try

            PictureBoxConnect.Enabled = False 'evita che l’utente prema, nel caso in cui disconnette, di nuovo prima che l’operazione sia finita.

            ' In demo mode (OEM_SOFT 11, not offline) only the info panel is shown. connesso stays
            ' "KO", so the cleanup after the Try still runs.
            If OEM_SOFT = 11 And Not ModalitàOfflineToolStripMenuItem.Checked Then
                PanelECURinfo.Visible = True
                MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG640", "Il programma è in modalità dimostrativa, pertanto può essere usato soltanto per provare l’interfaccia"), mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Try
            End If

            If Gestione_device.xConnected = True Then 'pulsante connessione diventa bottone di disconnessione se l’utente è già connesso ad un apparecchio.
                disconnessioneEseguita = True
                stop_connection()
                Exit Try
            End If

            StopLoad = False

            ' A local TALRATIX file counts as connected without opening any channel. It also skips
            ' the node picker below.
            If TALRATIX_LOCAL_FILE.Length > 0 Then
                connesso = "OK"
            Else
                ' Only USB opens a port here; an exception while opening it is logged and leaves
                ' connesso at "KO".
                If Gestione_device.commMode = COMM_CHANNEL.USB Then
                    Try
                        At.LavoraCan = True

                        If At.SerialPortUart.IsOpen = False Then
                            At.SerialPortUart.Open()
                        End If
                        connesso = "OK"

                    Catch ex As Exception
                        AggiornaLog(ex)

                    End Try
                ElseIf Gestione_device.commMode = COMM_CHANNEL.PEAK Then
                ElseIf Gestione_device.commMode = COMM_CHANNEL.CANFLY Then
                    ' The IP is validated before it is written to the history, so invalid text
                    ' never enters the saved list.
                    If Not IsAddressValid(ComboBoxWACIP.Text) Then
                        MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG273", "Quello inserito non è un indirizzo IP valido!"), mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Try
                    End If

                    pushWACIPHistory(ComboBoxWACIP.Text)

                    ' If the WAC socket cannot be opened, the attempt ends here without reaching
                    ' initHandlerConnection.
                    If Not WAC.initializeWACSocket(ComboBoxWACIP.Text, "300") Then
                        connesso = "KO"
                        Exit Try
                    End If
                ElseIf Gestione_device.commMode = COMM_CHANNEL.CANCOM Then
                    ' CANCOM resets the target node to 0 and passes talratixMode False to
                    ' initHandlerConnection, so the picker scans LMPCx nodes.
                    At.LavoraRETE_CAN = True
                    CAN_BUS.destCanNode = 0
                    talratixMode = False
                    connesso = "OK"
                End If
            End If

            ' On non-USB links without a local file, a successful handler initialisation replaces
            ' connesso with the node picker's result. If initHandlerConnection returns False, the
            ' value set above stands.
            If TALRATIX_LOCAL_FILE.Length = 0 AndAlso Not Gestione_device.commMode = COMM_CHANNEL.USB AndAlso Gestione_device.initHandlerConnection(Me, talratixMode) Then
                connesso = IIf(talratixNodePicker(), "OK", "KO")
            End If

            If connesso = "KO" Then ' Se la connessione non va a buon fine esegue la disconnessione logica del dispositivo e avvisa l’utente 
                MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG42", "Device not connected"))
                Exit Try
            End If

            ' Non-USB links connect through Gestione_device and USB through At. Only the USB
            ' failure shows its own message here.
            If Not Gestione_device.commMode = COMM_CHANNEL.USB Then
                If Gestione_device.Connessione(Me) = "KO" Then ' verifichiamo cominciando dalla connessione USB cosa sia connesso al nostro PC
                    connesso = "KO"
                    Exit Try
                End If
            Else
                If At.Connessione(Me) = "KO" Then ' verifichiamo cominciando dalla connessione USB cosa sia connesso al nostro PC
                    connesso = "KO"
                    MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG42", "Device not connected"))
                    Exit Try
                End If
            End If

            If connesso = "OK" Then
                connsw.Reset()
                connsw.Start()
                ' readInfo is always called, being leftmost. Its -1 result aborts the connection
                ' only for OEM_SOFT 12 when offline mode is off.
                If (readInfo() = -1 AndAlso OEM_SOFT = 12) And Not ModalitàOfflineToolStripMenuItem.Checked Then
                    connesso = "KO"
                    Exit Try
                End If
                LabelClickToConn.Visible = False

                ImportaConfigurazioneDaFileToolStripMenuItem.Enabled = True
                SalvaConfigurazioneSuFileToolStripMenuItem.Enabled = (Not ModalitàOfflineToolStripMenuItem.Checked) Or (ModalitàOfflineToolStripMenuItem.Checked And allowMaster) 'archiviazione disabilitata su macchine senza accoppiamento, poiché non abbiamo disponibilità di lettura del firmware di XP e non possiamo riprodurre la parametrizzazione senza gli stessi dati.


                ' xConnected is set only after device info passes, so the next click takes the
                ' disconnect path.
                Gestione_device.xConnected = True

                ' The slot is auto-selected only for a positive UID; readInfo stores -1 when no
                ' UID could be read.
                If iECURequestedLEFID > 0 Then
                    autoSelectLEF(iECURequestedLEFID)

                End If

                startTimer()

            End If
            ' Reached only when the connection succeeded, since every failure exits the Try
            ' earlier.
            If At.CONN_DEV = Comandi_AT.GR_DEV.KIWISAFE Then
                AggiornaFirmwareLMPCxToolStripMenuItem.Visible = False
            Else
                AggiornaFirmwareLMPCxToolStripMenuItem.Visible = True
            End If
        Catch ex As Exception
            MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG43", "Connection problem"))
            AggiornaLog(ex)
        End Try

        ' A user-requested disconnect has already been handled by stop_connection, so only failed
        ' connection attempts are cleaned up here.
        If connesso = "KO" And Not disconnessioneEseguita Then
            Gestione_device.DisconnessioneDispositivo(Me)
        End If

        PictureBoxConnect.Enabled = True
        ' The MasterControl labels are written only after its handle exists, and show the UID
        ' readInfo left, which may be -1.
        If MasterControl.IsHandleCreated Then
            MasterControl.LabelRequestedLefValue.Text = iECURequestedLEFID
            MasterControl.TextBoxManualLefUnlock.Text = iECURequestedLEFID
        End If
    End Sub

#Region "FUNZIONI"
#Region "Lettura delle informazioni del dispositivo connesso"


    ''' <summary>
    ''' Lettura delle informazioni alla connessione del dispositivo
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Le informazioni da leggere sono: versione HW, Versione FW, Modello, Numero Serie</remarks>
    Public Function readInfo() As Integer
        ' Returns -1 only when OEM_SOFT is 12 and a read error, an exception or a disallowed
        ' serial occurs; every other path returns 1.
        Try
            Dim canDataErrors As Boolean = False

            Dim ver_hw, cat_fw, md, frmw_H_XX, frmw_L_XX, matricola_p1, matricola_p2 As Long
            Dim stringa_ver_hw, stringa_cat_fw, stringa_md, stringa_frmw_H_L, stringa_matricola As String
            stringa_ver_hw = ""
            stringa_cat_fw = ""
            stringa_md = ""
            stringa_frmw_H_L = ""
            stringa_matricola = ""

            ' The logbook tab is removed on every read; nothing here adds it back.
            TabControlMain.TabPages.Remove(MetroTabPageLogbook)

            Dim rx_Matricola As String

            If (commMode = COMM_CHANNEL.USB Or commMode = COMM_CHANNEL.CANCOM) Then
                ' The R00 reply is split on "|": field 0 is the hardware version, 1 the firmware
                ' category, 2 the serial. Missing fields become the error text. Split always
                ' returns at least one element, so reading field 0 below is always valid.
                Dim rxA As String() = At.RDW_Command("R00", "", "", False, False, "", 2000, -1).Split("|")
                If rxA.Length > 0 Then
                    stringa_ver_hw = rxA(0)
                Else
                    stringa_ver_hw = mui.Get_String_From_Tag("TAG134", "Errore")
                End If

                If rxA.Length > 1 Then
                    stringa_cat_fw = rxA(1)
                Else
                    stringa_cat_fw = mui.Get_String_From_Tag("TAG134", "Errore")
                End If

                If rxA.Length > 2 Then
                    rx_Matricola = rxA(2)
                Else
                    rx_Matricola = mui.Get_String_From_Tag("TAG134", "Errore")
                End If

                ' The LEF UID is looked up by the whole hardware-version field; a string not in
                ' the table gives -1.
                If KIWI_LEF_UIDS.ContainsKey(rxA(0)) Then
                    iECURequestedLEFID = KIWI_LEF_UIDS(rxA(0))
                Else
                    iECURequestedLEFID = -1
                End If
            Else
                ' Both tabs are removed first and added back only as the passwords allow.
                TabControlMain.TabPages.Remove(TabPage1)
                TabControlMain.TabPages.Remove(TabPage2)
                Dim rxPasswords As TALRATIX_MSG_RESULT
                'lettura password L0
                rxPasswords = TALRATIX_getVal(password_lv0.Address, Nothing, 5000)
                If rxPasswords.Errore Then canDataErrors = True
                Dim psw0 As String = rxPasswords.Valore

                'lettura password L1
                rxPasswords = TALRATIX_getVal(password_lv1.Address, Nothing, 5000)
                If rxPasswords.Errore Then canDataErrors = True
                Dim psw1 As String = rxPasswords.Valore

                ' With a local file, an unreadable password (-1) is treated as no password.
                If TALRATIX_LOCAL_FILE.Length > 0 Then
                    If psw0 = -1 Then psw0 = 0
                    If psw1 = -1 Then psw1 = 0
                End If
                If psw0 = 0 Or editEnabled Then TabControlMain.TabPages.Add(TabPage1)
                If psw1 = 0 Or editEnabled Then TabControlMain.TabPages.Add(TabPage2)
                ' When a password is set, the prompt decides access. Example with L0 = 1111 and L1
                ' = 2222: typing 2222 adds both tabs, typing 1111 adds TabPage1 only, and anything
                ' else adds nothing. Any earlier read error grants nothing from the prompt.
                If Not editEnabled AndAlso (psw0 > 0 Or psw1 > 0) Then
                    Dim pwd As String = InputBox(mui.Get_String_From_Tag("TAG173", "Inserire password"))

                    If pwd <> "" Then
                        If canDataErrors = False AndAlso (psw1 = 0 OrElse pwd = psw1) Then 'se la password per il livello L1 è vuota o pari all’inserito allora accediamo direttamente al THROTTLETUNE
                            If Not TabControlMain.TabPages.Contains(TabPage1) Then TabControlMain.TabPages.Add(TabPage1)
                            If Not TabControlMain.TabPages.Contains(TabPage2) Then TabControlMain.TabPages.Add(TabPage2)
                        ElseIf canDataErrors = False AndAlso (psw0 = 0 OrElse pwd = psw0) Then
                            If Not TabControlMain.TabPages.Contains(TabPage1) Then TabControlMain.TabPages.Add(TabPage1)
                        End If
                    End If

                End If

                TabControlMain.SelectedTab = TabPage2
                Dim rx = TALRATIX_getVal(hw_version.Address, Nothing, 5000)
                If rx.Errore Then canDataErrors = True
                ver_hw = rx.Valore
                ' The raw value indexes VERSIONI_HW only after a range check; an out-of-range
                ' value shows the error text and counts as a read error.
                If rx.Valore >= VERSIONI_HW.Length Or rx.Valore < 0 Then
                    stringa_ver_hw = mui.Get_String_From_Tag("TAG134", "Errore")
                    canDataErrors = True
                Else
                    stringa_ver_hw = VERSIONI_HW(ver_hw)
                End If

                rx = TALRATIX_getVal(firmware_H.Address, Nothing, 5000)
                If rx.Errore Then canDataErrors = True
                frmw_H_XX = rx.Valore
                rx = TALRATIX_getVal(firmware_L.Address, Nothing, 5000)
                If rx.Errore Then canDataErrors = True
                frmw_L_XX = rx.Valore

                stringa_frmw_H_L = ((frmw_H_XX >> 8) And &HFF) & "." & (frmw_H_XX And &HFF) & "." & ((frmw_L_XX >> 8) And &HFF) & "." & (frmw_L_XX And &HFF)

                rx = TALRATIX_getVal(categoria_fw.Address, Nothing, 5000)
                If rx.Errore Then canDataErrors = True
                cat_fw = rx.Valore
                If (rx.Valore >= CATEGORIE_FW.Length Or rx.Valore < 0) Then
                    stringa_cat_fw = mui.Get_String_From_Tag("TAG134", "Errore")
                    canDataErrors = True
                Else
                    stringa_cat_fw = CATEGORIE_FW(cat_fw)
                End If

                rx = TALRATIX_getVal(modello.Address, Nothing, 5000)
                If rx.Errore Then canDataErrors = True
                md = rx.Valore
                If rx.Valore >= MODELLI.Length Or rx.Valore < 0 Then
                    stringa_md = mui.Get_String_From_Tag("TAG134", "Errore")
                    canDataErrors = True
                Else
                    stringa_md = MODELLI(md)
                End If

                rx = TALRATIX_getVal(matricola_H.Address, Nothing, 5000) 'LEGGERE CON read_memory LEGGERE 2 REGISTRI
                If rx.Errore Then canDataErrors = True
                matricola_p1 = rx.Valore

                rx = TALRATIX_getVal(matricola_L.Address, Nothing, 5000)
                If rx.Errore Then canDataErrors = True
                matricola_p2 = rx.Valore

                ' The shift binds tighter than Or, so this is (p1 << 16) Or p2. For example, p1 =
                ' 1 and p2 = 2 give 65538, stored as decimal text.
                rx_Matricola = matricola_p1 << 16 Or matricola_p2

                ' A failed UID read only sets -1 and does not mark the info as faulty.
                rx = TALRATIX_getVal(lefUID.Address, Nothing, 5000)
                If rx.Errore Then
                    iECURequestedLEFID = -1
                Else
                    iECURequestedLEFID = rx.Valore
                End If
            End If
            ' Both read paths fill the same labels, using the register Names as captions. On the
            ' AT path the firmware string stays empty.
            LabelHWFwVersion.Text = hw_version.Name & ": " & stringa_ver_hw & "       " & firmware_H.Name & ": " & stringa_frmw_H_L & "      UID    " & iECURequestedLEFID
            LabelSeriesModel.Text = categoria_fw.Name & ": " & stringa_cat_fw & "       " & modello.Name & ": " & stringa_md
            LabelMatricola.Text = matricola_H.Name & ": " & rx_Matricola
            ' Online, the error is reported to the user; offline, the panel is shown instead. For
            ' OEM_SOFT 12 the method returns -1 before the serial check.
            If canDataErrors Then
                If Not ModalitàOfflineToolStripMenuItem.Checked Then
                    MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG132", "Errore durante la lettura delle informazioni ECU"), mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                If ModalitàOfflineToolStripMenuItem.Checked Then PanelECURinfo.Visible = True
                If OEM_SOFT = 12 Then Return -1
            Else

            End If
            PanelECURinfo.Visible = True

            ' The serial check applies only to OEM_SOFT 12 users with neither master nor service
            ' rights. AndAlso means serialNumberAllowed is called only when OEM_SOFT is 12.
            If Not allowMaster And Not allowService And (OEM_SOFT = 12 AndAlso Not sec.serialNumberAllowed(rx_Matricola)) Then
                MetroFramework.MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG269", "You are not allowed to connect to this machine"), "Stop", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -1
            End If

        Catch ex As Exception
            AggiornaLog(ex)
            ' For other OEM values an exception falls through to the success return.
            If OEM_SOFT = 12 Then Return -1
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Clears what readInfo displayed and hides the info and simulation panels; stop_connection
    ''' calls it after releasing the device.
    ''' </summary>
    Sub reset_rinfo_data()
        LabelHWFwVersion.Text = ""
        LabelSeriesModel.Text = ""
        LabelMatricola.Text = ""
        PanelECURinfo.Visible = False
        PanelSimBg.Visible = False
    End Sub

    ''' <summary>
    ''' Reports whether any memory-slot menu item carries the UID in its Tag. Items with Tag Nothing
    ''' fail the first test, so AndAlso skips comparing them. The Boolean comes back boxed as
    ''' Object.
    ''' </summary>
    Function cercaLef(uiUID) As Object
        Dim uidFound As Boolean = False
        For Each sl As ToolStripItem In SlotDiMemoriaToolStripMenuItem.DropDownItems
            If sl.Tag AndAlso sl.Tag = uiUID Then
                uidFound = True
                Return uidFound
            End If
        Next
        Return uidFound
    End Function

    ''' <summary>
    ''' Finds the memory-slot item whose Tag equals the UID and clicks it, which runs that item's
    ''' own Click handler. If no item matches, an error naming the LEF UID is shown and False is
    ''' returned.
    ''' </summary>
    Function autoSelectLEF(uiUID) As Object
        Dim uidFound As Boolean = False
        For Each sl As ToolStripItem In SlotDiMemoriaToolStripMenuItem.DropDownItems
            If sl.Tag AndAlso sl.Tag = uiUID Then
                sl.PerformClick()
                uidFound = True
                Return uidFound
            End If
        Next
        ' The translated text must contain "~", because trads(1) is read from the split.
        Dim trads = Language.mui.Get_String_From_Tag("TAG", "Definizioni parametri centralina connessa non trovate~Codice errore:").Split("~")
        ' The message is built as the first translated part, a line break, the second part, then "
        ' LEF " and the UID.
        MetroFramework.MetroMessageBox.Show(Me, trads(0) & vbCrLf & trads(1) & " LEF " & uiUID, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return uidFound
    End Function
#End Region
#End Region

End Class
