' Startup half of the main form: Form1_Load runs the whole initialization in a fixed order. It
' sets flags that suppress events, restacks panels, tags controls, upgrades settings and checks
' the PCANBasic library, closing the form if the DLL is missing. Then it loads the language, saved
' data, license state, menus and network constants, with permissions decided before the menus that
' depend on them. The Extra and Alarm menus are rebuilt from ".xtr" text files: each line is split
' at its first "|" into menu text and a payload held by a per-line parser object whose
' clickHandler is wired to the item. The rest of the file lets a tab be dragged out of
' TabControlMain into a floating form.
Imports System.Reflection
Imports System.Threading
Imports KellermanSoftware.About
Imports TALRATIX.FtpWebClient
Imports MetroFramework
Imports MetroFramework.Controls
Imports Peak.Can.Basic
Imports PCANBasicExample
Imports System.Drawing.Drawing2D
Imports MetroFramework.Drawing
Imports System.Deployment.Application
Imports System.IO
Imports TALRATIX.SWDownload
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Peak.Can.Basic.BasicApi

Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' Shared, so it is computed once from the executable folder when the class is first used, not
    ''' per form instance.
    ''' </summary>
    Public Shared SupportLocalDir As String = Application.StartupPath & "\Support"

    ''' <summary>
    ''' Returns the first Form1 listed in Application.OpenForms; when none is open it falls back to
    ''' the Visual Basic default instance named by the class itself.
    ''' </summary>
    Public Shared Function getInstance() As Form1
        Dim instance = Application.OpenForms().OfType(Of Form1)()
        If instance.Count() > 0 Then
            Return instance.First()
        End If
        Return Form1
    End Function

    ''' <summary>
    ''' Pre-increments, so from a starting value of 0 the first call returns 1. Reaching 65535 shows
    ''' the error and returns 0, so 65535 itself is never handed out and later calls repeat earlier
    ''' IDs (65534 becomes 65535, message, return 0, next call 1).
    ''' </summary>
    Public Function getValueUID() As UInt16
        valueUID += 1
        If valueUID = UInt16.MaxValue Then
            MetroMessageBox.Show(Me, "Numero massimo di variabili di rete raggiunto", mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            valueUID = 0
        End If
        Return valueUID
    End Function

    ''' <summary>
    ''' Adds one PDF-icon entry per file in the "bollettini" folder, named after the file, all
    ''' sharing bollettino_click. When the folder is missing the menu is left as it was, not
    ''' cleared. Errors are logged rather than raised.
    ''' </summary>
    Sub prepareBollettiniMenu()
        Try
            If System.IO.Directory.Exists(Application.StartupPath & "\bollettini") = True Then
                Dim srcDir As New System.IO.DirectoryInfo(Application.StartupPath & "\bollettini")
                ' Cleared first so that calling this again does not duplicate the entries.
                BollettiniTecniciToolStripMenuItem.DropDownItems.Clear()
                For Each bollettino As System.IO.FileInfo In srcDir.GetFiles()
                    BollettiniTecniciToolStripMenuItem.DropDownItems.Add(bollettino.Name, My.Resources.pdf, AddressOf bollettino_click)
                Next
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    Private Sub mngMissingTags() 'Verifica i dati presenti in alcuni controlli che possono essere caricati da salvataggi esterni, in caso di campi required senza Tag (quindi non valorizzati nel designer) toglie la barra di errore 
        ' Only direct children of these four containers are handled here; deeper controls are
        ' reached by the recursive call below. Under Visual Basic string comparison a Tag of
        ' Nothing also equals "", so untagged controls are marked too.
        For Each ctrl As Control In FlowLayoutPanelVariabili.Controls
            If ctrl.Tag = "" Then
                ctrl.Tag = "DONTLOAD"
            End If
        Next

        For Each ctrl As Control In DataGridViewPar.Controls
            If ctrl.Tag = "" Then
                ctrl.Tag = "DONTLOAD"
            End If
        Next

        For Each ctrl As Control In MetroGridLogbook.Controls
            If ctrl.Tag = "" Then
                ctrl.Tag = "DONTLOAD"
            End If
        Next

        For Each ctrl As Control In DatagridviewPrototype.Controls
            If ctrl.Tag = "" Then
                ctrl.Tag = "DONTLOAD"
            End If
        Next

        recursiveSearchMetroFrameworkEmptyTags(Me) 'Entra in ogni causticino

    End Sub

    ''' <summary>
    ''' Expects sec.expire as "year-month-day", with "0" meaning no expiry. A value with fewer than
    ''' three dash-separated parts raises an exception that this method does not catch.
    ''' </summary>
    Private Sub mngExpireLicenseBanner()
        If sec.expire = "0" Then Exit Sub
        Dim dayToExpire As Integer = 0
        Dim strTempsecs As String() = sec.expire.ToString.Split("-")
        Dim yearToExpire As String = strTempsecs(0)
        Dim monthToExpire As String = strTempsecs(1)
        Dim dayToExpireString As String = strTempsecs(2)
        Dim currDate = Date.Now
        Dim yearNow As Integer = currDate.Year
        Dim monthNow As Integer = currDate.Month
        Dim dayNow As Integer = currDate.Day
        ' Approximate count using 365-day years and 30.5-day months. Example: same year, one month
        ' later, day 5 lower: 30.5 is stored into the Integer as 30 (round half to even), then 30
        ' - 5 = 25, which is under 30, so the warning shows. An already passed date gives a
        ' negative count and also shows it.
        dayToExpire += ((yearToExpire - yearNow) * 365)
        dayToExpire += ((monthToExpire - monthNow) * 30.5)
        dayToExpire += (dayToExpireString - dayNow)

        If dayToExpire < 30 Then
            MsgBox(mui.Get_String_From_Tag("TAG340", "Attenzione: ") & dayToExpire & mui.Get_String_From_Tag("TAG341", "giorni di licenza rimanenti . Contattare ") & mui.Get_String_From_Tag("TAG342", "l'amministratore"))
        End If
    End Sub

    ''' <summary>
    ''' Order matters: translations are loaded before any step that calls mui, Sec_Init runs after
    ''' the command-line password, and the menus are built only once permissions are known.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load 'Apertura Form1 (Main GUI)
        ' Both flags stay True while setup changes controls, so handlers fired meanwhile can tell
        ' they are part of initialization; initing is cleared only on the last line.
        initing = True
        skippaEventi = True
        connsw = New Stopwatch
        alarmChecksw = New Stopwatch
        reset_rinfo_data()
        io = Me
        WaitPanel.initPWP(PanelPWP)
        ' Restacked in the designer's order (the password panel, then the tab control, over the
        ' prototypes that appendVar clones): Mono draws the prototypes over the tab control until then.
        TabControlMain.BringToFront()
        PanelPassword.BringToFront()
        mngMissingTags() 'Verifica i dati presenti in alcuni controlli che possono essere caricati da salvataggi esterni, in caso di campi required senza Tag (quindi non valorizzati nel designer) toglie la barra di errore 
        ' Must run before the settings upgrade below, so it uses whatever value is loaded at this
        ' point.
        Timer.Interval = My.Settings.ParTimerInterval

        ' Upgrade copies values from the previous installation's settings; clearing and saving
        ' UpdateRequired makes this happen only once after each update.
        If My.Settings.UpdateRequired = True Then
            My.Settings.Upgrade()
            My.Settings.UpdateRequired = False
            My.Settings.Save()
        End If
        skippaEventi = False
        ' Called directly after skippaEventi is cleared so that the handler applies the menu
        ' item's current checked state; it must accept a Nothing sender.
        Me.WiFiViaWACToolStripMenuItem_CheckedChanged(Nothing, Nothing)

        ' The check returns False only when the DLL is reported missing; the form then closes and
        ' the rest of the load is skipped.
        If checkPCANBasicVersion() = False Then
            Me.Close()
            Exit Sub
        End If
        CAN_BUS.InitializeBasicComponents()
        ' The language must be read before loadMUI so that every later mui lookup, including the
        ' license messages in Sec_Init, uses it.
        lingua = readLocaleConfig()
        loadMUI(False, False)
        SlotUtils.checkSlotMigrationFromOldDB()
        loadSalvataggi()
        pullWACIPHistory()
        Me.Icon = My.Resources.icona_talratix
        Me.PictureBoxLogo.BackgroundImage = My.Resources.LUC_logo_transparent
        Me.PictureBoxConnect.BackgroundImage = My.Resources.play
        Me.ExtraToolStripMenuItem.DropDownItems.Clear()

        ' Style ends up as the numeric MetroStyle setting, or Lime when that setting is not
        ' numeric; the Teal assignment is always overwritten.
        MetroStyleManager.Style = MetroColorStyle.Teal
        MetroStyleManager.Theme = MetroThemeStyle.Light
        Me.TabControlMain.TabPages.Remove(Me.MetroTabPageLogbook)
        MetroStyleManager.Style = MetroColorStyle.Lime
        If IsNumeric(My.Settings.MetroStyle) Then MetroStyleManager.Style = CInt(My.Settings.MetroStyle)
        ' These menu items and panels start hidden at every launch.
        Me.RisparmioEnergeticoToolStripMenuItem.Visible = False
        Me.ExtraToolStripMenuItem.Visible = False
        Me.AlarmToolstripMenu.Visible = False
        Me.FileConfigLMPCxToolStripMenuItem.Visible = False
        Me.ModalitàOfflineToolStripMenuItem.Visible = False
        Me.BollettiniTecniciToolStripMenuItem.Visible = False
        Me.TeamViewerToolStripMenuItem.Visible = False
        Me.ManualeToolStripMenuItem.Visible = False
        Me.MetroPanel1.Visible = False 'ultimo
        Me.MetroPanelSearchBox.Visible = False 'penultimo
        Me.Label2.Visible = False
        ' Runs before Sec_Init because Sec_Init skips the license check when allowMasterVerbose is
        ' set.
        checkStartArguments()
        Sec_Init()
        ' Placed after Sec_Init, which prepares sec before sec.expire is read.
        mngExpireLicenseBanner()
        loadImages()
        Me.StyleManager = MetroStyleManager
        Me.Refresh()
        ' Invokes the click handler directly to fill the PCAN device list at startup.
        ButtonRefreshPCAN_Click(Nothing, Nothing)
        Me.ComboBoxPCANBAUD.Items.Clear()

        ' One entry per baud rate in TPBRates; selecting index 0 afterwards requires the list to
        ' be non-empty.
        For Each bd As CAN_BUS.TPCANBaudrate In TPBRates
            Me.ComboBoxPCANBAUD.Items.Add(bd.ToString)
        Next

        Me.ComboBoxPCANBAUD.SelectedIndex = 0
        ' The third argument is always False here.
        showEdit(allowMaster, allowService, False)
        ' Window title is SW_VERSION, followed by " - " and SW_REVISION only when the revision is
        ' non-empty.
        Me.Text = SW_VERSION
        If SW_REVISION.Length > 0 Then Me.Text &= " - " & SW_REVISION
        updater.doUpdateDownloadTask(False, False)
        ' After loadMUI, because the variable names are translated through mui.
        initNetConstants()
        alarmSw.Reset()
        alarmSw.Start()
        alarmChecksw.Reset()
        alarmChecksw.Start()
        ' Must follow checkStartArguments and Sec_Init, since loadExtraUI picks its files from
        ' allowMaster and allowService.
        loadExtraUI()
        prepareBollettiniMenu()
        Me.TabControlMain.SelectedIndex = 0
        initing = False
    End Sub

    ''' <summary>
    ''' Rebuilds the Alarm menu from settingsDir\alarms\&lt;lingua&gt;.xtr. A line "A|B" becomes an
    ''' item titled "A" whose parser holds "B"; lines without "|" are skipped, and a missing file
    ''' leaves the menu empty.
    ''' </summary>
    Public Sub loadAlarmUi()
        ' Items are copied to a list first because removing them while enumerating DropDownItems
        ' would break the enumeration.
        Dim listNodes As New List(Of ToolStripMenuItem)

        For Each item In AlarmToolstripMenu.DropDownItems
            listNodes.Add(item)
        Next

        For Each node In listNodes
            AlarmToolstripMenu.DropDownItems.Remove(node)
        Next

        'NB IMPORTANTE: se inserisco in ui.xtr degli item già presenti in serviceui.xtr, in tal caso append e update item, per cui trova il parent, controlla che non ci siano figli
        'con lo stesso nome e in caso appendi tale figlio al parent, importante gestirne tutta la struttura a ricorsione in un metodo del parent stesso
        Dim uis As New List(Of String)
        uis.Add(settingsDir & "\alarms\" & lingua & ".xtr")
        Try

            For Each ui In uis
                If File.Exists(ui) Then
                    Using xtrfile As New StreamReader(ui)
                        Do While Not xtrfile.EndOfStream
                            ' A new parser per line, so each menu item's handler is bound to its
                            ' own instance and its own dettagli.
                            Dim alarm As New AlarmParser With {.parent = Me}

                            Dim current_line = xtrfile.ReadLine()
                            If Not current_line.Contains("|") Then
                                Continue Do
                            End If

                            alarm.dettagli = current_line.Substring(current_line.IndexOf("|") + 1)
                            ' Removing "|" plus the details leaves only the text before the first
                            ' "|". For "X|Y|Z" the details are "Y|Z" and the title is "X".
                            Dim fullhierarchyname As String = current_line.Replace("|" & alarm.dettagli, "")
                            AlarmToolstripMenu.DropDownItems.Add(fullhierarchyname)
                            ' The item just added is the last in the collection, hence the Count -
                            ' 1 index.
                            AddHandler AlarmToolstripMenu.DropDownItems(AlarmToolstripMenu.DropDownItems.Count - 1).Click, AddressOf alarm.clickHandler
                        Loop
                    End Using
                End If
            Next
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same line format as loadAlarmUi, but the commands come from ui.xtr and serviceui.xtr, and
    ''' three fixed items survive the rebuild. Loaded items are appended after them, master file
    ''' entries before service ones.
    ''' </summary>
    Public Sub loadExtraUI()
        Dim listNodes As New List(Of ToolStripMenuItem)

        ' Every item except the three fixed ones is collected for removal, so repeated calls do
        ' not pile up entries from the files.
        For Each item In ExtraToolStripMenuItem.DropDownItems
            If item Is CalcoloSpeedFactorToolStripMenuItem Then
                'skip
            Else
                If item Is InserisciPasswordToolStripMenuItem Then
                    'skip
                Else
                    If item Is ToolStripMenuItemCalcoloAngoloDiSterzo Then
                        'skip
                    Else
                        listNodes.Add(item)
                    End If
                End If
            End If
        Next

        For Each node In listNodes
            ExtraToolStripMenuItem.DropDownItems.Remove(node)
        Next

        'NB IMPORTANTE: se inserisco in ui.xtr degli item già presenti in serviceui.xtr, in tal caso append e update item, per cui trova il parent, controlla che non ci siano figli
        'con lo stesso nome e in caso appendi tale figlio al parent, importante gestirne tutta la struttura a ricorsione in un metodo del parent stesso
        Dim uis As New List(Of String)
        ' With neither permission, no file is read and only the three fixed items remain; with
        ' both, both files are loaded.
        If allowMaster Then uis.Add(settingsDir & "\ui.xtr")
        If allowService Then uis.Add(settingsDir & "\serviceui.xtr")
        Try

            For Each ui In uis
                If File.Exists(ui) Then
                    Using xtrfile As New StreamReader(ui)
                        Do While Not xtrfile.EndOfStream
                            Dim extra_btn As New UIExtraButtonParser With {.parent = Me}

                            Dim current_line = xtrfile.ReadLine()
                            If Not current_line.Contains("|") Then
                                Continue Do
                            End If

                            extra_btn.comando = current_line.Substring(current_line.IndexOf("|") + 1)
                            Dim fullhierarchyname As String = current_line.Replace("|" & extra_btn.comando, "")
                            ExtraToolStripMenuItem.DropDownItems.Add(fullhierarchyname)
                            AddHandler ExtraToolStripMenuItem.DropDownItems(ExtraToolStripMenuItem.DropDownItems.Count - 1).Click, AddressOf extra_btn.clickHandler
                        Loop
                    End Using
                End If
            Next
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scans every argument, index 0 included. "-p" or "--password" takes the following argument as
    ''' the password, and the last occurrence wins. Any argument starting with "-v" or "--verbose"
    ''' turns verbose mode on. Example: "-p abc -v" gives password "abc" and verbose True.
    ''' </summary>
    Public Sub checkStartArguments() 'Abilita la modalità debug settando delle password con cui lavorare
        Dim debug_enable As Boolean = False
        Dim start_password As String = ""
        Dim verbose_mode As Boolean = False
        If System.Environment.GetCommandLineArgs.Count >= 2 Then
            For i = 0 To System.Environment.GetCommandLineArgs.Count - 1
                Dim my_parameter As String = System.Environment.GetCommandLineArgs(i)
                ' StartsWith matches prefixes, so "-pxyz" counts as the password flag too; the
                ' password value itself is also scanned, so one starting with "-v" sets verbose.
                If my_parameter.StartsWith("-p") Or my_parameter.StartsWith("--password") Then
                    If System.Environment.GetCommandLineArgs.Count > i + 1 Then
                        start_password = System.Environment.GetCommandLineArgs(i + 1)
                    End If
                End If
                If my_parameter.StartsWith("-v") Or my_parameter.StartsWith("--verbose") Then
                    verbose_mode = True
                End If
            Next
        End If
        ' Always called, with an empty string when no password was given.
        enableByPassword(start_password, True, True)
        ' The delay boxes are shown only in verbose mode and hidden otherwise.
        GroupBoxTXDelay.Visible = verbose_mode
        GroupBoxRXDelay.Visible = verbose_mode
        If verbose_mode = True Then Slot_manager.GroupBox6.Enabled = True
        If verbose_mode Then
            showHiddenColumns(allowMaster)
        End If
    End Sub

    Public Sub initNetConstants()
        ' Each variable gets a different third argument (2 to 13, 23 and 27), while the remaining
        ' arguments are identical across them.
        hw_version = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG119", "Versione hardware"), 2, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        categoria_fw = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG120", "Categoria"), 3, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        modello = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG121", "Modello"), 4, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        firmware_H = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG122", "Firmware"), 5, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        firmware_L = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG122", "Firmware"), 6, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        matricola_H = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG123", "Matricola"), 7, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        matricola_L = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG123", "Matricola"), 8, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        allarme_active = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG124", "Allarme"), 9, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        allarme_active2 = New NetVariable(0, Language.mui.Get_String_From_Tag("TAG641", "AllarmeEcu2"), 27, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))

        lefUID = New NetVariable(0, "", 23, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))

        password_lv0 = New NetVariable(0, "", 10, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        password_lv1 = New NetVariable(0, "", 11, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        ' These two exist only as locals and stay reachable after return solely through
        ' alarmMatrix entries 13 and 14.
        Dim alarmLCheck As New NetVariable(0, Language.ALLARMI_LCHECK, 12, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))
        Dim sensoristica As New NetVariable(0, Language.ALLARMI_SENSORISTICA, 13, Nothing, "", "1", "", "0", New KeyValuePair(Of String, String))


        'istanzio il pannello con 13 LED vuoti
        ReDim alarmMatrix(16)
        ' Entries 0–12, 15 and 16 (bits 15 and 14 of the second alarm word, see mng_alarm) are placeholder
        ' variables with empty names. Only entries 13 and 14 point to the variables created above.
        alarmMatrix(0) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(1) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(2) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(3) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(4) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(5) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(6) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(7) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(8) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(9) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(10) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(11) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(12) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        ' Entries 13 and 14 share these objects, so anything read through alarmMatrix at those
        ' indexes updates the same variables.
        alarmMatrix(13) = sensoristica 'e faccio il redirect al nuovo pannello luminoso 
        alarmMatrix(14) = alarmLCheck 'e faccio il redirect al nuovo pannello luminoso 
        alarmMatrix(15) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))
        alarmMatrix(16) = New NetVariable(0, "", 0, Nothing, "", "", "", "0", New KeyValuePair(Of String, String))

    End Sub

    ''' <summary>
    ''' conn_result starts at 10, so when allowMasterVerbose is set the license check is skipped and
    ''' treated as code 10. Codes 10 to 15 each set OEM_SOFT, and some also set a label or enable a
    ''' password level. Zero, negative or any other code ends in the license error and
    ''' Application.Exit.
    ''' </summary>
    Public Sub Sec_Init()
        Try
            Dim conn_result As Integer = 10
            If Not allowMasterVerbose Then conn_result = sec.sec_start()
            ' Codes -1 to -4 show a specific message first; code 0 shows none and passes an empty
            ' string instead of the stored ssecs value.
            If conn_result <= 0 Then

                Dim secs = My.Settings.ssecs
                Select Case conn_result
                    Case -1
                        MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG79", "Licenza d'uso corrotta"), "TALRATIX", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case -2
                        MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG80", "La licenza in uso è contraffatta, attivare una licenza valida"), "TALRATIX", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case -3
                        MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG81", "La licenza in uso è scaduta, richiedere un rinnovo o inserire una nuova licenza"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case -4
                        MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG115", "La licenza in uso è non è valida per questo prodotto"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select
                If conn_result = 0 Then secs = ""
                sec.registraNuovaLicenza(secs, True)
                ' The bare exception jumps to the Catch below, which shows the generic license
                ' error and calls Application.Exit. The method then returns normally, so
                ' Form1_Load continues with its next step.
                Throw New Exception
            End If
            If conn_result = 10 Then 'Pezzo x pezzo
                OEM_SOFT = 0
            ElseIf conn_result = 11 Then 'versione demo
                OEM_SOFT = 11
                LabelAllowedRoba.Text &= " DEMO"
            ElseIf conn_result = 12 Then 'versione distributori
                OEM_SOFT = 12
                LabelAllowedRoba.Text &= " LTD"
            ElseIf conn_result = 13 Then 'versione pass, bisogna settare product vers
                OEM_SOFT = 0
                ' Codes 13 to 15 each pass a fixed password string to enableByPassword with
                ' different flag combinations.
                enableByPassword("eltatixService123", False, False)
            ElseIf conn_result = 14 Then 'versione pass, bisogna settare product vers
                OEM_SOFT = 0
                enableByPassword(Chr(34) & "kiwilol!" & Chr(34), True, False)
            ElseIf conn_result = 15 Then 'versione pass, bisogna settare product vers
                OEM_SOFT = 0
                enableByPassword("ELTATIX@1245VERBOSE", True, False)
            Else
                Throw New Exception
            End If

        Catch
            MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG7", "Errore di licenza"))
            Application.Exit()
            Exit Sub
        End Try
    End Sub

    Private Sub TabControlMain_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TabControlMain.MouseDown
        ' Remembers where a left-button press started so that MouseMove can measure how far the
        ' tab is dragged.
        If e.Button = MouseButtons.Left Then pTabControlClickStartPosition = e.Location
    End Sub

    Private Sub TabControlMain_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TabControlMain.MouseMove
        If e.Button = MouseButtons.Left Then
            ' Start minus current, so only dragging left or up gives positive values. Example:
            ' start X 100, current X 80 gives 20, which starts the drag if that exceeds
            ' iTabControlFlyOffPixelOffset. Moving right or down never does.
            Dim iMoveX As Integer = pTabControlClickStartPosition.X - e.X
            Dim iMoveY As Integer = pTabControlClickStartPosition.Y - e.Y
            'Fly Off if beyond the mouseover pixel threshold.
            If (iMoveX > iTabControlFlyOffPixelOffset) Or (iMoveY > iTabControlFlyOffPixelOffset) Then
                Try
                    TabControlMain.DoDragDrop(TabControlMain.SelectedTab, DragDropEffects.Move)
                    ' Point is a structure, so Nothing resets it to (0, 0).
                    pTabControlClickStartPosition = Nothing
                Catch ex As Exception
                    MsgBox("error")
                End Try
            End If
        Else
            ' Without the button held, the stored start point is reset to (0, 0).
            pTabControlClickStartPosition = Nothing
        End If
    End Sub

    Private Sub TabControlMain_GiveFeedback(sender As System.Object, e As System.Windows.Forms.GiveFeedbackEventArgs) Handles TabControlMain.GiveFeedback
        ' Change mouse cursor to usable cursor while fly off. 
        e.UseDefaultCursors = False
    End Sub

    ''' <summary>
    ''' While the left button is held the drag goes on; on release the drag is cancelled and the
    ''' selected tab page moves into a new floating form at the mouse position.
    ''' </summary>
    Private Sub TabControlMain_QueryContinueDrag(sender As System.Object, e As System.Windows.Forms.QueryContinueDragEventArgs) Handles TabControlMain.QueryContinueDrag
        'Test if the mouse has return to the tabcontrol
        If Control.MouseButtons = System.Windows.Forms.MouseButtons.Left Then
            'is the drop occur on tabcontrol again
            e.Action = DragAction.Continue
        Else
            'Action drop
            e.Action = System.Windows.Forms.DragAction.Cancel
            ' The floating form shares this form's style manager so its colors match the main
            ' window.
            Dim frm As New MetroFramework.Forms.MetroForm
            frm.StyleManager = Me.MetroStyleManager
            frm.Size = New Size(800, 400)
            frm.StartPosition = FormStartPosition.Manual
            frm.Location = Control.MousePosition
            Dim tabControl As New MetroTabControl
            tabControl.StyleManager = Me.MetroStyleManager
            tabControl.Dock = DockStyle.Fill
            frm.Controls.Add(tabControl)
            ' bringBackTo is attached to the floating form's FormClosing event.
            AddHandler frm.FormClosing, AddressOf bringBackTo

            frm.Show()
            ' A control has one parent, so adding the selected page here takes it out of
            ' TabControlMain. The form is shown before the page is added.
            tabControl.TabPages.Add(Me.TabControlMain.SelectedTab)
            cloneFormStyle(frm)
        End If
    End Sub

    Function checkPCANBasicVersion() As Boolean
        Try
            Dim min_version() As Integer = {4, 0, 2, 65}
            Dim PCANBasic_dll_Version = CAN_BUS.getAPIversion()
            ' "MISSING" splits into a single element and is handled before the loop, so the loop
            ' only sees real version strings.
            Dim vers As String() = PCANBasic_dll_Version.Split(".")
            If PCANBasic_dll_Version.Equals("MISSING") Then
                MetroMessageBox.Show(Me, mui.Get_String_From_Tag("TAG39", "Il componente PCANBasic.dll è mancante, se il problema persiste reinstallare il prodotto"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            For i = 0 To vers.Length - 1
                If CInt(vers(i)) > min_version(i) Then
                    Exit For
                End If
                If CInt(vers(i)) = min_version(i) Then
                    Continue For
                End If
                If CInt(vers(i)) < min_version(i) Then
                    ' The translated text must contain "~" to split into two lines; without it
                    ' trads(1) throws, which is logged instead of showing the warning.
                    Dim trads() As String = mui.Get_String_From_Tag("TAG40", "Attenzione! Ho rilevato una versione di PCANBasic.dll obsoleta!~Potrebbero esserci dei malfunzionamenti se si lavora sulla rete CAN BUS!").Split("~")
                    MetroMessageBox.Show(Me, trads(0) & vbNewLine & trads(1), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit For
                End If
            Next

        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return True
    End Function

End Class
