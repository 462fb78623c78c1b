Imports System.IO
Imports GR_muidbinterface

''' <summary>
''' The program's languages. Italian is the code's own text; each other language is a file
''' Sett\lang\&lt;code&gt;.txt of "TAGnnn=text" lines, which the translation interface reads. The
''' chosen language is kept in Sett\locale.cfg for the next start.
''' </summary>
Module Language
    Public Const LINGUA_BASE As String = "it"
    Public lingua As String = readLocaleConfig()
    Public ShowTags As Boolean = False
    Public mui As New Interfaccia_dbTraduzioni(languageFile(lingua))

    Private ReadOnly Property languageDir As String
        Get
            Return settingsDir & "\lang"
        End Get
    End Property

    Private ReadOnly Property localeConfig As String
        Get
            Return settingsDir & "\locale.cfg"
        End Get
    End Property

    Private Function languageFile(code As String) As String
        Return languageDir & "\" & code & ".txt"
    End Function

    ''' <summary>The language saved by the last choice, Italian when none was saved.</summary>
    Public Function readLocaleConfig() As String
        Try
            If File.Exists(localeConfig) Then
                Dim code = File.ReadAllText(localeConfig).Trim()
                If code.Length > 0 Then Return code
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return LINGUA_BASE
    End Function

    ''' <summary>Loads the translations of the current language, lists the languages found in the
    ''' Lingua menu and translates the main window, or every open form with allForms.</summary>
    Public Sub loadMUI(tagsVisible As Boolean, allForms As Boolean)
        ShowTags = tagsVisible
        mui = New Interfaccia_dbTraduzioni(languageFile(lingua))
        Dim main = Form1.io
        If IsNothing(main) Then Return
        main.LinguaToolStrip.DropDownItems.Clear()
        Dim codes As New List(Of String) From {LINGUA_BASE}
        If Directory.Exists(languageDir) Then
            For Each f In Directory.GetFiles(languageDir, "*.txt")
                codes.Add(Path.GetFileNameWithoutExtension(f))
            Next
        End If
        For Each code In codes
            Dim item As New ToolStripMenuItem(languageName(code)) With {.Checked = (code = lingua)}
            Dim scelta = code
            AddHandler item.Click, Sub() changeLanguage(scelta)
            main.LinguaToolStrip.DropDownItems.Add(item)
        Next
        If allForms Then
            For Each frm As Form In Application.OpenForms
                mui.Load_Traduzioni(frm, lingua, ShowTags)
            Next
        Else
            mui.Load_Traduzioni(main, lingua, ShowTags)
        End If
    End Sub

    ''' <summary>Makes code the current language, remembers it and translates the open forms.</summary>
    Public Sub changeLanguage(code As String)
        lingua = code
        Try
            File.WriteAllText(localeConfig, code)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        loadMUI(ShowTags, True)
        Form1.io.loadAlarmUi()
    End Sub

    Private Function languageName(code As String) As String
        Try
            Return Globalization.CultureInfo.GetCultureInfo(code).NativeName
        Catch ex As Exception
            Return code
        End Try
    End Function

    ''' <summary>Hardware version names, indexed by the value the ECU gives.</summary>
    Public ReadOnly Property VERSIONI_HW As String()
        Get
            Return mui.Get_String_From_Tag("TAG642", "N/A|HW 1|HW 2|HW 3|HW 4|HW 5").Split("|"c)
        End Get
    End Property

    ''' <summary>Firmware category names, indexed by the value the ECU gives.</summary>
    Public ReadOnly Property CATEGORIE_FW As String()
        Get
            Return mui.Get_String_From_Tag("TAG643", "N/A|Standard|Speciale|Sviluppo").Split("|"c)
        End Get
    End Property

    ''' <summary>Vehicle model names, indexed by the value the ECU gives: the models that
    ''' ManageAssociazioniMezzi lists under the same tag.</summary>
    Public ReadOnly Property MODELLI As String()
        Get
            Return mui.Get_String_From_Tag("TAG182", "N/A|AC MVC|AC HVC|ACL MVC|ACL HVC|RH MVC|RH HVC|RH-SBE MVC|RH-SBE HVC|DH MVC|DH HVC|CH MVC|CH HVC|FT-EL HVC|AC HVC 2uC|AC MVC 2uC|CH_D5 MVC EASY|AC HVC BLE|DH_D4  MVC|DH_D4 HVC|CH_D4 MVC|CH_D4 HVC|DH_V5  MVC|DH_V5 HVC|CH_V5 MVC|CH_V5 HVC").Split("|"c)
        End Get
    End Property

    ''' <summary>The load-check alarm texts, indexed by the value of the alarm register.</summary>
    Public ReadOnly Property ALLARMI_LCHECK As String()
        Get
            Return mui.Get_String_From_Tag("TAG644", "Nessun allarme|Controllo carico: sovraccarico|Controllo carico: sottocarico|Controllo carico: sensore guasto").Split("|"c)
        End Get
    End Property

    ''' <summary>The sensor alarm text; "~" stands for the value of the alarm register.</summary>
    Public ReadOnly Property ALLARMI_SENSORISTICA As String
        Get
            Return mui.Get_String_From_Tag("TAG645", "Allarme sensoristica, codice ~")
        End Get
    End Property
End Module
