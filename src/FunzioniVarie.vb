Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Text
Imports System.Security.Cryptography
Imports MetroFramework
Imports System.Threading.Tasks
Imports System.IO.Compression
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Drawing

Module FunzioniVarie
    Public currXmlDoc As Xml.XmlDocument
    Public currXmlDocFile As String
    Public ECHOLOG As Boolean = True
    Public tmpDir As String = Application.StartupPath & "\tmp"
    Public tmpDownDir As String = Application.StartupPath & "\tmpdownload"
    Public settingsDir As String = CreaFile(Application.StartupPath & "\Sett")
    Public rnd As New Random()

    ''' <summary>
    ''' Lista di serie standard di componenti elettronici (definito come ResistorSeries ma può essere utilizzata "globalmente")
    ''' </summary>
    Public Class ResistorSeries

        ''' <summary>
        ''' Lista di serie di risultati resistenze - E12
        ''' </summary>
        Public Shared ReadOnly E12 As Single() = {1, 1.2, 1.5, 1.8, 2.2, 2.7, 3.3, 3.9, 4.7, 5.6, 6.8, 8.2}
        Public Shared ReadOnly E24 As Single() = {1, 1.1, 1.2, 1.3, 1.5, 1.6, 1.8, 2.0, 2.2, 2.4, 2.7, 3.0, 3.3, 3.6, 3.9, 4.3, 4.7, 5.1, 5.6, 6.2, 6.8, 7.5, 8.2, 9.1}
        Public Shared ReadOnly E96 As Single() = {1.0, 1.02, 1.05, 1.07, 1.1, 1.13, 1.15, 1.18, 1.21, 1.24, 1.27, 1.3, 1.33, 1.37, 1.4, 1.43, 1.47, 1.5, 1.54, 1.58, 1.62, 1.65, 1.69, 1.74, 1.78, 1.82, 1.87, 1.91, 1.96, 2.0, 2.05, 2.1, 2.15, 2.21, 2.26, 2.32, 2.37, 2.43, 2.49, 2.55, 2.61, 2.67, 2.74, 2.8, 2.87, 2.94, 3.01, 3.09, 3.16, 3.24, 3.32, 3.4, 3.48, 3.57, 3.65, 3.74, 3.83, 3.92, 4.02, 4.12, 4.22, 4.32, 4.42, 4.53, 4.64, 4.75, 4.87, 4.99, 5.11, 5.23, 5.36, 5.49, 5.62, 5.76, 5.9, 6.04, 6.19, 6.34, 6.49, 6.65, 6.81, 6.98, 7.15, 7.32, 7.5, 7.68, 7.87, 8.06, 8.25, 8.45, 8.66, 8.87, 9.09, 9.31, 9.53, 9.76}

    End Class

    ''' <summary>
    ''' Delegate per gestire larghezza label && label delle app durante l'esecuzione della stessa
    ''' </summary>
    ''' <param name="messaggio">Messaggio corrente</param>
    ''' <param name="pic">Nome immagine corrente</param>
    Public Delegate Sub StatusMsgDelegate(ByVal messaggio As String, ByVal pic As Image, isError As Boolean, isWarning As Boolean, isOk As Boolean, prgCurrent As Integer, prgMax As Integer, marquee As Boolean)

    ''' <summary>
    ''' Funzione per aggiungere un elemento all'array
    ''' </summary>
    ''' <param name="arr">Array da modificare</param>
    ''' <param name="item">Elemento da aggiungere</param>
    Public Sub Add(Of T)(ByRef arr As T(), ByVal item As T)
        Array.Resize(arr, arr.Length + 1)
        arr(arr.Length - 1) = item
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub AddRange(Of T)(ByRef arr As T(), ByVal items As T())
        For Each i In items
            Add(arr, i)
        Next
    End Sub

    ''' <summary>
    ''' Metodo che mette il tag a "DONTLOAD" per tutti i controlli che non possono essere serializzati in xml
    ''' </summary>
    ''' <param name="parent">Parent del quale si desidera eseguire il metodo (lo stesso metodo ricorre automaticamente fra tutti i figli)</param>
    Public Sub recursiveSearchMetroFrameworkEmptyTags(ByVal parent As Control)
        For Each subParent As Control In parent.Controls
            If subParent.GetType().ToString = "MetroFramework.Controls.MetroLabel+DoubleBufferedTextBox" Or subParent.GetType().ToString = "MetroFramework.Controls.MetroScrollBar" Or subParent.GetType().ToString.StartsWith("MetroFramework.Controls.MetroTextBox+") Or subParent.GetType().ToString = "MetroFramework.Controls.MetroLink" Then subParent.Tag = "DONTLOAD"
            If subParent.Controls.Count > 0 Then recursiveSearchMetroFrameworkEmptyTags(subParent)
        Next
    End Sub

    ''' <summary>
    ''' Clona lo stile della form template
    ''' </summary>
    ''' <param name="target">Form target alla quale applicare lo stile</param>
    Public Sub cloneFormStyle(ByRef target As Object)
        cloneFormStyle(target, Form1.getInstance)
    End Sub

    ''' <summary>
    ''' Clona lo stile da una form sorgente ad una sorgente
    ''' </summary>
    ''' <param name="target">Target al quale applicare lo stile</param>
    ''' <param name="source">Sorgente dalla quale derivare lo stile</param>
    Public Sub cloneFormStyle(ByRef target As Object, ByRef source As Object)
        target.Icon = source.Icon
        target.StyleManager.Theme = source.StyleManager.Theme
        target.StyleManager.Style = source.StyleManager.Style
    End Sub

    ''' <summary>
    ''' Verifica se il controllo è anche visibile a livello di UI
    ''' </summary>
    ''' <param name="ctrl">Controllo da verificare</param>
    ''' <returns>True o False</returns>
    Public Function ControlReallyVisible(ctrl As Control) As Boolean
        Dim parent = ctrl.Parent
        If IsNothing(parent) Then Return True
        Return parent.GetChildAtPoint(ctrl.Location) Is ctrl
    End Function

    ''' <summary>
    ''' Verifica se un indirizzo IP è valido
    ''' </summary>
    ''' <param name="addrString">Indirizzo IP come stringa</param>
    ''' <returns>True o false</returns>
    Public Function IsAddressValid(ByVal addrString As String) As Boolean
        Dim address As IPAddress = Nothing
        Return IPAddress.TryParse(addrString, address)
    End Function

    ''' <summary>
    ''' Verifica che internet sia attivo su una macchina
    ''' </summary>
    ''' <returns>True se internet è attivo</returns>
    Public Function internetAvailable() As Boolean
        Try
            Dim t As New Task(Of Boolean)(Function()
                                              Dim request As WebRequest
                                              Dim response As WebResponse = Nothing
                                              request = WebRequest.Create("http://www.google.com/")
                                              request.Timeout = 10000
                                              Try
                                                  response = request.GetResponse
                                                  response.Close()
                                                  request = Nothing
                                                  Return True
                                              Catch ex As Exception
                                                  request = Nothing
                                                  Return False
                                              End Try
                                          End Function)
            t.Start()
            While (Not (t.IsCompleted) And Not t.IsFaulted)
                Wait(100)
            End While
            Return t.Result
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Cancella la riga nel datagridview richiesto
    ''' </summary>
    ''' <param name="DGV">Datagridview da cui rimuovere la riga, già puntato</param>
    ''' <param name="rowIndex">Riga da rimuovere</param>
    ''' <returns>True se la riga è stata cancellata correttamente, False in caso di errore</returns>
    Public Function deleteDGVrow(ByRef DGV As DataGridView, rowIndex As Integer) As Boolean
        Try
            If Not IsNothing(DGV) AndAlso rowIndex <= DGV.Rows.Count - 1 Then
                DGV.Rows.RemoveAt(rowIndex)
                Return True
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Mette in attesa l'applicazione senza "addormentarla oppure bloccare UI / DoEvent
    ''' </summary>
    ''' <param name="millisecondi">Millisecondi di attesa</param>
    ''' <param name="shouldShowWait">Opzionale: True mostra la waitbar, False no</param>
    ''' <remarks>Blocca l'esecuzione solamente della funzione chiamante</remarks>
    Public Sub Wait(ByVal millisecondi As Integer, Optional shouldShowWait As Boolean = False)
        Try
            Dim sw As New Stopwatch
            sw.Reset()
            sw.Start()
            Do While sw.ElapsedMilliseconds < millisecondi
                If shouldShowWait Then WaitPanel.showWait("", sw.ElapsedMilliseconds, millisecondi, -1, -1, False)
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
        Catch ex As Exception
        End Try
        If shouldShowWait Then WaitPanel.disposeWait(False, True)
    End Sub

    ''' <summary>
    ''' Funzione per formattare da stringa a doppio carattere (aggiunge 0)
    ''' </summary>
    ''' <param name="valore">Valore da formattare, deve essere stringa</param>
    ''' <returns>Stringa con lunghezza minima di 2 caratteri, es 01 anziche 1</returns>
    Public Function Formatta00(ByVal valore As String) As String
        If valore.Length = 1 Then Return "0" & valore Else Return valore
    End Function

    ''' <summary>
    ''' Trova l'indice del valore nella arraylist e lo ritorna
    ''' </summary>
    ''' <param name="valore">Valore da verificare</param>
    ''' <param name="array">Array all'interno del quale verificare l'indice</param>
    ''' <returns>Indice come int, -1 se il valore non c'è</returns>
    Public Function IndexOf(ByVal valore, ByVal array)
        Dim cont As Integer = 0
        For Each i As String In array
            If i = valore Then Return (cont)
            cont = cont + 1
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Trova un controllo all'interno di un parent
    ''' </summary>
    ''' <param name="parent">Parent da verificare</param>
    ''' <param name="key">Chiave da cercare</param>
    ''' <param name="parziale">Se vero, non cerca il "nome assoluto" ma verifica soltanto se finisce con una certa parola (chiave)</param>
    ''' <returns>Controllo se trovato, nothing in caso non trovi niente</returns>
    Public Function findControl(ByVal parent As Control, ByVal key As String, Optional parziale As Boolean = False)
        Try
            For Each i In parent.Controls
                Dim corrisponde = (i.name = key)
                If parziale Then corrisponde = i.name.ToString.EndsWith(key)
                If corrisponde Then
                    Return i
                ElseIf i.Controls.Count > 0 Then
                    Dim trovato = findControl(i, key, parziale)
                    If Not IsNothing(trovato) Then Return trovato
                End If
            Next
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Crea un file se non esiste nel percorso specificato
    ''' </summary>
    ''' <param name="dir">Directory nella quale salvare il file</param>
    ''' <param name="filename">Nome del file. Se vuoto restituisce solo la directory</param>
    ''' <returns>Nome e percorso file come string</returns>
    Public Function CreaFile(ByVal dir As String, Optional filename As String = "") As String
        Try
            dir = dir.Replace("?", "").Replace("<", "").Replace(">", "").Replace("|", "").Replace("*", "")
            filename = filename.Replace("?", "").Replace(":", "").Replace("<", "").Replace(">", "").Replace("|", "").Replace("*", "").Replace("/", "").Replace("\", "")
            If dir.EndsWith("\") Or dir.EndsWith("/") Then dir = dir.Substring(0, dir.Length - 1)
            If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            If filename.Length = 0 Then Return dir
            If filename.StartsWith("\") Or filename.StartsWith("/") Then filename = filename.Substring(1, filename.Length - 1)
            If Not File.Exists(dir & "\" & filename) Then
                File.Create(dir & "\" & filename).Close()
            End If
            Return dir & "\" & filename
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Converte le coordinate dal sistema di Google Maps in Decimali
    ''' </summary>
    ''' <param name="coordinata">Coordinata come Double (es. 3842.5935)</param>
    ''' <param name="decimali">Decimali alla quale arrotondare il rapporto</param>
    ''' <returns>Long con le coordinate decimali arrotondate o 0 in caso di errore</returns>
    ''' <remarks>Alla stringa va accodato ,N ,E ,S o ,W; le coordinate sud e ovest tornano negative</remarks>
    Public Function FcoordinToDec(ByVal coordinata As String, Optional ByVal decimali As Integer = 6) As Single
        Try
            If coordinata.Equals("0,N") Or coordinata.Equals("0,E") Then Return 0
            If coordinata.Length < 3 Or (Not coordinata.EndsWith(",N") And Not coordinata.EndsWith(",E") And Not coordinata.EndsWith(",S") And Not coordinata.EndsWith(",W")) Then Return 0

            If coordinata.Contains("N") Or coordinata.Contains("E") Then
                coordinata = ((coordinata.Substring(coordinata.Length - 9, 7) / 60) + coordinata.Substring(0, coordinata.Length - 9))
            Else
                coordinata = -1 * ((coordinata.Substring(coordinata.Length - 9, 7) / 60) + coordinata.Substring(0, coordinata.Length - 9))
            End If
            Return Math.Round(CSng(coordinata), decimali)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Carica l'immagine da file senza lockare la risorsa
    ''' </summary>
    ''' <param name="path">Percorso del file</param>
    ''' <returns>Image</returns>
    Public Function SafeImageFromFile(ByVal path As String) As Image
        If Not File.Exists(path) Then Return Nothing
        ' A copy of the image stays valid after the stream closes.
        Using str As Stream = File.OpenRead(path), img As Image = Image.FromStream(str)
            Return New Bitmap(img)
        End Using
    End Function

    ''' <summary>
    ''' Aggiorna il log di programma scrivendo l'errore/descrizione in un file nella cartella di esecuzione
    ''' </summary>
    ''' <param name="ex">Eccezzione che contiene il messaggio di errore e lo stack delle chiamate</param>
    Public Sub AggiornaLog(ByVal ex As Exception)
        Try
            If ECHOLOG Then MetroMessageBox.Show(Form1.getInstance, ex.Message & vbCrLf & ex.StackTrace)
            Dim logFile As FileStream = Nothing
            Dim currDir As String = Application.StartupPath
            If Not Directory.Exists(currDir & "\Log") Then Directory.CreateDirectory(currDir & "\Log")
            If Not File.Exists(currDir & "\Log\Log.txt") Then
                logFile = File.Create(currDir & "\Log\Log.txt")
                logFile.Close()
            End If
            Dim currentLog As String
            Dim fl As New FileInfo(currDir & "\Log\Log.txt")
            If fl.Length > 1024 * 1024 Then
                File.Delete(currDir & "\Log\Log.txt")
                logFile = File.Create(currDir & "\Log\Log.txt")
                logFile.Close()
            End If
            Using sr As New StreamReader(currDir & "\Log\Log.txt")
                currentLog = sr.ReadToEnd
                sr.Close()
            End Using
            Using sw As New StreamWriter(currDir & "\Log\Log.txt")
                sw.WriteLine(Now & " " & ex.Message & " " & ex.StackTrace)
                sw.WriteLine(currentLog)
            End Using
        Catch err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Converte un valore in numerico a esadecimale FORMATO PER FLOAT (ottiene lo stesso risultato di Hex ma con il byte order invertito, "assicurandosi" che siano formati a blocchi da 2)
    ''' </summary>
    ''' <param name="str">Valore da convertire</param>
    ''' <returns>Valore esadecimale come Object</returns>
    Public Function FHexFromHex(ByVal str As String)
        Dim LetteraStr As String = ""
        For lettera As Integer = 0 To str.Length / 2 - 1
            LetteraStr &= str.Substring(str.Length - 2 - lettera * 2, 2)
        Next
        Return LetteraStr
    End Function

    ''' <summary>
    ''' Converte un valore in numerico a esadecimale FORMATO PER FLOAT (ottiene lo stesso risultato di Hex ma con il byte order invertito)
    ''' </summary>
    ''' <param name="str">Valore da convertire</param>
    ''' <returns>Valore esadecimale come Object</returns>
    Public Function FHex(ByVal str As String)
        str = Hex(str)
        If str.Length Mod 2 <> 0 Then str = "0" & str
        Return FHexFromHex(str)
    End Function

    ''' <summary>
    ''' Converte una stringa ASCII in una stringa esadecimale
    ''' </summary>
    ''' <param name="Data">Stringa come BYREF che verrà converita in esadecimale</param>
    ''' <returns>Stringa esadecimale come String</returns>
    Public Function StrToHex(ByRef Data As String) As String
        Dim temp As String, Result As String = ""
        Do While Data.Length > 0
            temp = Hex(Asc(Data.Substring(0, 1)))
            Data = Data.Substring(1, Data.Length - 1)
            Result = Result & temp
        Loop
        Return Result
    End Function

    ''' <summary>
    ''' Converte una stringa esadecimale in ASCII
    ''' </summary>
    ''' <param name="Data">Stringa esadecimale come BYREF che verrà convertita in ASCII</param>
    ''' <returns>Stringa ASCII come String</returns>
    Public Function HexToStr(ByRef Data As String) As String
        Dim bytes As New List(Of Byte)
        For I As Integer = Data.Length / 2 - 1 To 0 Step -1
            Dim Lettera As Byte = Convert.ToUInt32(Data.Substring(Data.Length - 2 - I * 2, 2), 16)
            If Lettera = 0 Then Continue For
            bytes.Add(Lettera)
        Next
        Return Encoding.ASCII.GetString(bytes.ToArray)
    End Function

    ''' <summary>
    ''' Converte una stringa esadecimale in float, eseguendo lo stesso algoritmo di FloatToHex
    ''' </summary>
    ''' <param name="value">Stringa BYREF contenente il valore in esadecimale</param>
    ''' <remarks>Da utilizzare con FHexFromHex(strHex) come argomento, es FHexToFloat(FHexFromHex(strHex))</remarks>
    Public Function FHexToFloat(ByRef value As String) As Single
        Return HexToFloat(FHexFromHex(value))
    End Function

    ''' <summary>
    ''' Converte un singolo in standard IEEE754 a HEX utilizzando la tecnica standard microsoft
    ''' </summary>
    ''' <param name="value">Valore da convertire BYREF</param>
    ''' <returns>Valore come stringa esadecimale rilasciato dall'applicazione</returns>
    Public Function FloatToFHex(ByRef value As Single) As String
        Return FHex(Convert.ToInt32(FloatToBin(value), 2))
    End Function

    ''' <summary>
    ''' Converte un valore esadecimale in float
    ''' </summary>
    ''' <param name="value">Valore esadecimale BYREF</param>
    ''' <returns>Float rilasciato dall'applicazione</returns>
    Public Function HexToFloat(ByRef value As String) As Single
        Try
            Return BitConverter.ToSingle(BitConverter.GetBytes(Convert.ToInt32(value, 16)), 0)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Converte un valore float in binario
    ''' </summary>
    ''' <param name="value">Float BYREF in ingresso</param>
    ''' <returns>Float in binario come stringa</returns>
    Public Function FloatToBin(ByRef value As Single) As String
        Try
            Return Convert.ToString(BitConverter.ToInt32(BitConverter.GetBytes(value), 0), 2)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Formatta separatore . , a seconda della locale di sistema
    ''' </summary>
    ''' <param name="s">Stringa / numerico da correggere</param>
    ''' <returns>Stringa corretta coi separatori decimali proprietari</returns>
    Public Function formatSeparator(s As String) As String
        Return s.Replace(".", GetSeparator()).Replace(",", GetSeparator())
    End Function

    ''' <summary>
    ''' Ottiene il separatore decimale usato per visualizzazione
    ''' </summary>
    ''' <returns>Carattere separatore di sistema corretto</returns>
    Public Function GetSeparator()
        Try
            Dim single_str As Single = 0.5
            Return Mid(single_str.ToString, 2, 1)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return ","
    End Function

    ''' <summary>
    ''' Recupera l'oggetto form principale
    ''' </summary>
    ''' <param name="src">Oggetto da ritornare, deve essere controllo</param>
    ''' <returns>Oggetto figlio, come controllo</returns>
    Public Function getTopParent(ByVal src)
        Try
            If IsNothing(src.Parent) Or TypeOf (src) Is Form Then Return src
            Return getTopParent(src.parent)
        Catch ex As Exception
            Return src
        End Try
    End Function

    ''' <summary>
    ''' Recupera un nodo dal documento xml BYREF
    ''' </summary>
    ''' <param name="filen">File xml come BYREF</param>
    ''' <param name="nodeName">Nome del nodo da ritornare</param>
    ''' <returns>Nodo come xmlnode se esiste altrimenti null o vuoto in caso di errore</returns>
    Public Function getXmlNode(filen As String, nodeName As String) As Xml.XmlNode
        Try
            If Not File.Exists(filen) Then Return Nothing

            If IsNothing(currXmlDoc) OrElse (Not IsNothing(currXmlDocFile) AndAlso Not currXmlDocFile.Equals(filen)) Then _
                openXmlDocument(filen)

            Return currXmlDoc.SelectSingleNode("/" & nodeName)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Aggiunge un attributo all'xmlnode corrente
    ''' </summary>
    ''' <param name="xmlDoc">Documento xml target</param>
    ''' <param name="node">Nodo target</param>
    ''' <param name="attrName">Nome dell'attributo</param>
    ''' <param name="attrValue">Valore dell'attributo</param>
    Public Sub addAttrToXmlNode(xmlDoc As Xml.XmlDocument, node As Xml.XmlNode, attrName As String, attrValue As String)
        If IsNothing(node) Then Return
        Dim newAttr As Xml.XmlAttribute = xmlDoc.CreateAttribute(attrName)
        newAttr.Value = attrValue
        node.Attributes.Append(newAttr)
    End Sub

    ''' <summary>
    ''' Recupera l'attributo di un'xmlnode
    ''' </summary>
    ''' <param name="xmlNode">Nodo da verificare</param>
    ''' <param name="attributeName">Chiave dell'attributo da ricercare</param>
    ''' <returns>Valore dell'attributo o vuoto in caso di errore</returns>
    Public Function getXmlNodeAttr(xmlNode As Xml.XmlNode, attributeName As String) As String
        Try
            Return xmlNode.Attributes.GetNamedItem(attributeName).Value
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Apre documento xml
    ''' </summary>
    ''' <param name="filen">Nome della risorsa XML da caricare</param>
    Public Sub openXmlDocument(ByRef filen As String, Optional rootNode As String = "asset_data")
        If Not File.Exists(filen) Then creaXml(filen, rootNode)

        Dim xmlDoc As New Xml.XmlDocument()
        xmlDoc.Load(filen)

        currXmlDoc = xmlDoc
        currXmlDocFile = filen
    End Sub

    ''' <summary>
    ''' Chiude documento aperto precedentemente da questo modulo. Necessario chiamare il metodo openXmlDocument()
    ''' </summary>
    Public Sub closeXmlDocument()
        currXmlDoc = Nothing
        currXmlDocFile = ""
    End Sub

    ''' <summary>
    ''' Inizializza un file xml
    ''' </summary>
    ''' <param name="path">Percorso del file</param>
    ''' <param name="rootNode">Nodo root da inserire</param>
    Public Sub creaXml(ByVal path As String, ByVal rootNode As String)
        Dim intestazione As String = "<?xml version=""1.0"" ?>"
        Try
            Using tw As New StreamWriter(path, False) 'False verrebbe sovrascritto ogni qualvolta viene aperto il file
                tw.WriteLine(intestazione)
                tw.WriteLine("<" & rootNode & ">")
                tw.WriteLine("</" & rootNode & ">")
            End Using
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Funzione che fa le veci di "between" di vba
    ''' </summary>
    ''' <param name="test">Valore da testare</param>
    ''' <param name="min">minimo (può essere invertito coll'attributo max)</param>
    ''' <param name="max">massimo (può essere invertito coll'attributo max)</param>
    ''' <param name="inclusive">True o False a seconda se i valori minimi e massimi debbono essere inclusi o meno</param>
    ''' <returns>Booleano</returns>
    Public Function between(test, min, max, Optional inclusive = True) As Boolean
        If inclusive Then
            Return (min <= test And test <= max)
        Else
            Return (min < test And test < max)
        End If
    End Function

    ''' <summary>
    ''' Elimina e ricrea una directory
    ''' </summary>
    ''' <param name="percorso">Percorso della directory da ricreare</param>
    ''' <returns>Percorso se creato o ""</returns>
    Public Function ricreaDirectory(ByVal percorso As String, Optional eliminaSolo As Boolean = False) As String
        Try
            If Directory.Exists(percorso) Then Directory.Delete(percorso, True)
            If Not eliminaSolo Then Directory.CreateDirectory(percorso)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return percorso
    End Function

    ''' <summary>
    ''' Crea una directory se non esiste
    ''' </summary>
    ''' <param name="percorso">Percorso della directory da creare</param>
    ''' <returns>Percorso se creato o ""</returns>
    Public Function creaDirectory(ByVal percorso As String) As String
        Try
            If Not Directory.Exists(percorso) Then Directory.CreateDirectory(percorso)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return percorso
    End Function

    ''' <summary>
    ''' Carica file su di una risorsa remota http/ftp &&
    ''' </summary>
    ''' <param name="url">Url del sito target</param>
    ''' <param name="files">File come array da caricare</param>
    ''' <param name="logpath">Percorso del LOG</param>
    ''' <param name="nvc">Parametri per la query</param>
    ''' <param name="cookiez">Cookie per mantenere la sessione</param>
    Public Function UploadFilesToRemoteUrl(ByVal url As String, ByVal files As String(), ByVal logpath As String, ByVal nvc As Specialized.NameValueCollection, cookiez As CookieContainer) As String
        Dim boundary As String = "----------------------------" & DateTime.Now.Ticks.ToString("x")

        Dim httpWebRequest2 As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
        httpWebRequest2.ContentType = "multipart/form-data; boundary=" & boundary
        httpWebRequest2.Method = "POST"
        httpWebRequest2.KeepAlive = True
        httpWebRequest2.Credentials = System.Net.CredentialCache.DefaultCredentials
        httpWebRequest2.CookieContainer = cookiez

        Dim requestStream As Stream = New MemoryStream()

        Dim boundarybytes As Byte() = System.Text.Encoding.ASCII.GetBytes(vbCr & vbLf & "--" & boundary & vbCr & vbLf)
        Dim formdataTemplate As String = vbCr & vbLf & "--" & boundary & vbCr & vbLf + "Content-Disposition: form-data; name=""{0}""" + vbCr & vbLf & vbCr & vbLf & "{1}"
        For Each key As String In nvc.Keys
            Dim formitem As String = String.Format(formdataTemplate, key, nvc(key))
            Dim formitembytes As Byte() = System.Text.Encoding.UTF8.GetBytes(formitem)
            requestStream.Write(formitembytes, 0, formitembytes.Length)
        Next key
        requestStream.Write(boundarybytes, 0, boundarybytes.Length)

        Dim headerTemplate As String = "Content-Disposition: form-data; name=""{0}""; filename=""{1}""" & vbCr & vbLf + " Content-Type: " + vbCr & vbLf + vbCr & vbLf
        For i As Integer = 0 To files.Length - 1
            Dim header As String = System.String.Format(headerTemplate, "file", "lolzip.zip")
            Dim headerbytes As Byte() = System.Text.Encoding.UTF8.GetBytes(header)
            requestStream.Write(headerbytes, 0, headerbytes.Length)

            Dim fileStream As New FileStream(files(i), FileMode.Open, FileAccess.Read)
            Dim buffer As Byte() = New Byte(1023) {}
            Dim bytesRead As Int32 = 0

            While InlineAssignHelper(bytesRead, fileStream.Read(buffer, 0, buffer.Length)) <> 0
                requestStream.Write(buffer, 0, bytesRead)
            End While

            requestStream.Write(boundarybytes, 0, boundarybytes.Length)
            fileStream.Close()
        Next

        httpWebRequest2.ContentLength = requestStream.Length

        Dim requestStream2 As Stream = httpWebRequest2.GetRequestStream()

        requestStream.Position = 0
        Dim tempBuffer As Byte() = New Byte(requestStream.Length - 1) {}
        requestStream.Read(tempBuffer, 0, tempBuffer.Length)
        requestStream.Close()
        requestStream2.Write(tempBuffer, 0, tempBuffer.Length)

        Dim responseStr As String = ""

        Dim webResponse2 As System.Net.WebResponse = httpWebRequest2.GetResponse()
        Dim stream2 As Stream = webResponse2.GetResponseStream()
        Dim reader2 As New StreamReader(stream2)
        responseStr = reader2.ReadToEnd()
        requestStream2.Close()
        webResponse2.Close()

        httpWebRequest2 = Nothing
        webResponse2 = Nothing

        Return responseStr
    End Function

    Private Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

    Public Function piuRecente(fw_str1 As String, fw_str2 As String) As Boolean
        Try
            fw_str1 = fw_str1.Trim(" ")
            fw_str2 = fw_str2.Trim(" ")
            Dim arr1 As String() = fw_str1.Split(".")
            Dim arr2 As String() = fw_str2.Split(".")
            Dim Versione As New Version(arr1(0), arr1(1), arr1(2), arr1(3))
            Dim Versione2 As New Version(arr2(0), arr2(1), arr2(2), arr2(3))
            Return Versione2.CompareTo(Versione) < 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Converte una data appiccicata nel formato DDMMYYHHMMSS come DateTime
    ''' </summary>
    ''' <param name="str">Stringa di input della data in formato SENZA separatori in formato DDMMYYHHMMSS</param>
    ''' <returns>DateTime della data passata</returns>
    Public Function parseDataAppiccicata(str As String) As Date
        Try
            Dim giorno As String = str.Substring(0, 2)
            Dim mese As String = str.Substring(2, 2)
            Dim anno As Integer = CInt(str.Substring(4, 2)) + 2000
            Dim ore As String = str.Substring(6, 2)
            Dim minuti As String = str.Substring(8, 2)
            Dim secondi As String = str.Substring(10, 2)

            Return New DateTime(anno, mese, giorno, ore, minuti, secondi)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return New DateTime(0)
    End Function

    ''' <summary>
    ''' Verifica se due immagini sono identiche
    ''' </summary>
    ''' <param name="I1">Prima immagine</param>
    ''' <param name="I2">Seconda immagine</param>
    ''' <returns>Se identiche true altrimenti false</returns>
    Public Function AreSameImage(ByVal I1 As Image, ByVal I2 As Image) As Boolean
        Dim B1 As Bitmap = I1
        Dim B2 As Bitmap = I2
        If B1.Size <> B2.Size Then Return False
        For W As Integer = 0 To B1.Width - 1
            For H As Integer = 0 To B2.Height() - 1
                If (B1.GetPixel(W, H) <> B2.GetPixel(W, H)) Then Return False
            Next
        Next
        Return True
    End Function


    Public Function ApplyTheme(ByVal control As Control) As Integer
        Return ApplyTheme(control, "Explorer")
    End Function

    Private Function ApplyTheme(ByVal control As Control, ByVal theme As String) As Integer
        Try
            If (Not control Is Nothing) Then
                If control.IsHandleCreated Then
                    Return UnsafeNativeMethods.SetWindowTheme(control.Handle, theme, Nothing)
                End If
            End If
        Catch ex As DllNotFoundException
            Return -1
        End Try
        Return -1
    End Function

    Public Function ClearTheme(ByVal control As Control) As Integer
        Return ApplyTheme(control, String.Empty)
    End Function

    Public Sub capture(ctrl As Control, fileName As String)
        Dim bounds As Rectangle = ctrl.Bounds
        Dim sourcePoint As Point = ctrl.PointToScreen(bounds.Location)
        Dim result As New Bitmap(bounds.Width, bounds.Height)
        Using g As Graphics = Graphics.FromImage(result)
            g.CopyFromScreen(New Point(sourcePoint.X - ctrl.Location.X, sourcePoint.Y - ctrl.Location.Y), Point.Empty, bounds.Size)
        End Using
        result.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
        result.Dispose()
    End Sub

    ''' <summary>
    ''' Ritorna la sha1 di una stringa
    ''' </summary>
    ''' <param name="password">Password BYREF as String</param>
    ''' <returns>Codice sha1 As String</returns>
    Public Function sha1(ByVal password As String) As String
        Dim tmpHash() As Byte
        Dim tmpSource() As Byte

        'Make a Byte array from source data (a String)
        tmpSource = ASCIIEncoding.ASCII.GetBytes(password)

        'compute hash
        Dim SHA1CryptoServiceProvider As New SHA1CryptoServiceProvider()
        tmpHash = SHA1CryptoServiceProvider.ComputeHash(tmpSource)

        'present the hash in a more readable format (a Hex string)
        Dim sb As New StringBuilder()
        For Each b As Byte In tmpHash
            sb.Append(b.ToString("x2"))
        Next
        Return (sb.ToString)
    End Function

    ''' <summary>
    ''' Recupera tutte le serie di valori possibili partendo da una serie base
    ''' </summary>
    ''' <param name="base_serie">Serie di base su cui partire</param>
    ''' <returns>Serie come array(Single) comprendente le serie da 0 a 6 centinaia (x10^n Hz)</returns>
    Private Function getAllSerieValues(ByVal base_serie As Single()) As Single()
        Dim arr_ris As Single() = New Single(base_serie.Length() - 1 + (6 * base_serie.Length)) {}
        For cont_dec As Integer = 0 To 6
            For cont_val As Integer = 0 To base_serie.Length - 1
                arr_ris(cont_val + cont_dec * base_serie.Length()) = Math.Round((base_serie(cont_val) * (10 ^ cont_dec)) * 100) / 100
            Next
        Next
        Return arr_ris
    End Function

    ''' <summary>
    ''' Recupera le conduttanze partendo da un insieme di serie
    ''' </summary>
    ''' <param name="all_series">Serie da cui ricercare le conduttanze</param>
    ''' <returns>Le conduttanze corrispondenti all'insieme delle serie</returns>
    Private Function getConductances(ByVal all_series As Single()) As Single()
        Dim res_ris As Single() = New Single(all_series.Length - 1) {}
        For i As Integer = 0 To all_series.Length - 1
            res_ris(i) = 1.0 / all_series(all_series.Length - 1 - i)
        Next
        Return res_ris
    End Function

    Private Function FindIndex(vect, ByVal value)
        Dim start_position As Integer = 0
        Dim end_position = vect.length
        Dim mid_position = Math.Floor((start_position + end_position) / 2)
        Dim I As Integer = 0
        While end_position - start_position > 1 And I < 500 '500 rappresenta una sicurezza infinita
            If vect(mid_position) = value Then
                Exit While
            End If
            If vect(mid_position) > value Then
                end_position = mid_position
            ElseIf vect(mid_position) < value Then
                start_position = mid_position
            End If
            mid_position = Math.Floor((start_position + end_position) / 2)
            I = I + 1
        End While
        If mid_position < vect.length - 1 Then
            Dim est_one = Math.Abs((vect(mid_position) / value) - 1.0)
            Dim est_two = Math.Abs((vect(mid_position + 1) / value) - 1.0)
            If est_one < est_two Then
                Return mid_position
            Else
                Return mid_position + 1
            End If
        Else
            Return mid_position
        End If
    End Function

    ''' <summary>
    ''' Ritorna il valore della serie più vicino a quello richiesto
    ''' </summary>
    ''' <param name="rd">Valore da cercare</param>
    ''' <param name="full_serie">Serie completa nella quale cercare</param>
    ''' <returns>Valore della serie più vicino</returns>
    Private Function calculateClosestRes(ByVal rd As Single, ByVal full_serie As Single()) As Object
        Dim index = FindIndex(full_serie, rd)
        Return full_serie(index)
    End Function

    ''' <summary>
    ''' Ritorna la serie di cui fa parte un resvalue
    ''' </summary>
    ''' <param name="resVal">Valore da verificare</param>
    ''' <returns>Serie come int</returns>
    Public Function getSeriesFromRes(ByVal resVal As Integer)
        Dim E12 = getAllSerieValues(ResistorSeries.E12)
        For i As Integer = 0 To E12.Length - 1
            If E12(i) = resVal Then Return 0
        Next
        Dim E24 = getAllSerieValues(ResistorSeries.E24)
        For i As Integer = 0 To E24.Length - 1
            If E24(i) = resVal Then Return 1
        Next
        Dim E96 = getAllSerieValues(ResistorSeries.E96)
        For i As Integer = 0 To E96.Length - 1
            If E96(i) = resVal Then Return 2
        Next
        Return 0
    End Function


    ''' <summary>
    ''' Calcola l'errore di contatore IP3 rispetto ad una base
    ''' </summary>
    ''' <param name="Vmax">Valore Vmax dell'offset del contatore IP3</param>
    ''' <returns>Valore equivalente Hz Error</returns>
    Public Function calcIP3Series(ByVal Vmax As Integer, Optional series_base As Single() = Nothing) As Object
        Try
            If series_base Is Nothing Then series_base = ResistorSeries.E12 '"E12"
            Dim all_series As Single() = getAllSerieValues(series_base)

            If Vmax < 10 Or Vmax > 1000 Then
                Vmax = 10
            End If
            Dim target_rd As Double = Vmax / 0.00023255813953488373 - 43000
            Return calculateClosestRes(target_rd, all_series)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Calcola la vmax considerando una Rserie in ingresso
    ''' </summary>
    ''' <param name="RSerie">Resistenza di Serie in Ohm</param>
    ''' <returns>Voltage come Single</returns>
    Public Function calcIP3Vmax(ByVal RSerie As Integer) As Object
        Try
            Dim vMax As Single = Math.Round((RSerie + 43000) * 0.00023255813953488373, 2)
            Return (vMax)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Calcola il guadagno IP3 con una Rserie
    ''' </summary>
    ''' <param name="RSerie">Resistenza serie da considerare</param>
    ''' <returns>Guadagno come single</returns>
    Public Function calcIP3Gain(ByVal RSerie As Integer) As Object
        Try
            Return 0.0006103515625 * ((RSerie / 1000 + 33 + 10) / 10)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Calcola l'RSerie partendo da un guadagno
    ''' </summary>
    ''' <param name="Gain">Guadagno da verificare</param>
    ''' <returns>RSerie come Integer</returns>
    Public Function calcIP3ResFromGain(ByVal Gain As Single) As Object
        Try
            Return ((((Gain / 0.0006103515625) * 10) - 33 - 10) * 1000)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Cerca nel dizionario dei colori il colore richiesto partendo da un numero decimale
    ''' </summary>
    ''' <param name="value">Valore da convertire come bande</param>
    ''' <param name="tolerance">La serie dalla quale prenderò la tolleranza</param>
    ''' <returns>Array di colori</returns>
    ''' <remarks>Solo a 2 cifre significative</remarks>
    Public Function getResistorBandColor(ByVal value As Integer, ByVal tolerance As Single()) As Color()
        Dim values As Color() = {Color.Black, Color.Black, Color.Black, Color.Transparent}
        Try
            Dim num = value.ToString
            While num.Length < 2
                num = "0" & num
            End While
            values(0) = getBandColor(Integer.Parse(num.Chars(0)))
            values(1) = getBandColor(Integer.Parse(num.Chars(1)))
            values(2) = getBandColor(num.Substring(2).Length)
            values(3) = getToleranceColor(tolerance)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return values
    End Function

    ''' <summary>
    ''' Ritorna la tolleranza corrispondente alla serie
    ''' </summary>
    ''' <param name="tolerance">Tolleranza della serie</param>
    ''' <returns>Colore della serie</returns>
    Private Function getToleranceColor(tolerance As Single()) As Color
        If tolerance Is ResistorSeries.E12 Then Return Color.Silver
        If tolerance Is ResistorSeries.E24 Then Return Color.Gold
        If tolerance Is ResistorSeries.E96 Then Return Color.Brown
        Return Color.Transparent
    End Function

    ''' <summary>
    ''' Converte un numero nel relativo colore della banda
    ''' </summary>
    ''' <param name="number">Numero da convertire da 0 a 9</param>
    ''' <returns>Colore come Color corrispondente al numero</returns>
    Private Function getBandColor(ByVal number As Integer) As Color
        Select Case number
            Case 0 : Return (Color.Black)
            Case 1 : Return (Color.Brown)
            Case 2 : Return (Color.Red)
            Case 3 : Return (Color.Orange)
            Case 4 : Return (Color.Yellow)
            Case 5 : Return (Color.Green)
            Case 6 : Return (Color.Blue)
            Case 7 : Return (Color.Violet)
            Case 8 : Return (Color.Gray)
            Case 9 : Return (Color.White)
        End Select
    End Function

    ''' <summary>
    ''' Restituisce un array costituito dalle righe di anche una singola riga come array nel caso non siano linee bensì una sola linea
    ''' </summary>
    ''' <param name="str">Stringa da splittare BYREF as String</param>
    ''' <returns>String array</returns>
    Public Function splitLines(ByVal str) As String()
        Dim strArray As String() = {str}
        Dim aggiunte As New List(Of String)
        If str.Contains(vbCrLf) Then
            strArray = str.Split(vbCrLf)
        ElseIf str.Contains(vbCr) Then
            strArray = str.Split(vbCr)
        ElseIf str.Contains(vbLf) Then
            strArray = str.Split(vbLf)
        End If
        For cont As Integer = 0 To strArray.Length - 1
            Dim frm As String = strArray(cont).Trim(vbCr).Trim(vbCr).Trim(vbLf)
            If frm.Length = 0 Then Continue For
            aggiunte.Add(frm)
        Next
        If aggiunte.Count > 0 Then strArray = aggiunte.ToArray
        Return strArray
    End Function

    ''' <summary>
    ''' Ottiene il newline corretto presente nella stringa
    ''' </summary>
    ''' <param name="str">Stringa dalla quale estrapolare il newline BYREF</param>
    ''' <returns>Newline di tipo e unico formato</returns>
    Public Function newLineChar(ByVal str) As String
        If str.Contains(vbCrLf) Then
            Return vbCrLf
        ElseIf str.Contains(vbCr) Then
            Return vbCr
        ElseIf str.Contains(vbLf) Then
            Return vbLf
        End If
        Return vbCrLf
    End Function

    ''' <summary>
    ''' Annulla il flow all'interno di un flow layout panel
    ''' </summary>
    ''' <param name="flp">Flow Layout Panel da modificare</param>
    Public Sub breakFlowLayout(ByVal flp As FlowLayoutPanel)
        breakFlowLayout(flp, flp.Controls.Item(flp.Controls.Count - 1))
    End Sub

    ''' <summary>
    ''' Annulla il flow all'interno di un flow layout panel
    ''' </summary>
    ''' <param name="flp">Flow Layout Panel da modificare</param>
    ''' <param name="index">Controllo al quale applicare il flowBreak</param>
    Public Sub breakFlowLayout(ByVal flp As FlowLayoutPanel, ByVal index As Integer)
        breakFlowLayout(flp, flp.Controls.Item(index))
    End Sub

    ''' <summary>
    ''' Annulla il flow all'interno di un flow layout panel
    ''' </summary>
    ''' <param name="flp">Flow Layout Panel da modificare</param>
    ''' <param name="ctrl">Controllo al quale applicare il flowBreak</param>
    Public Sub breakFlowLayout(ByVal flp As FlowLayoutPanel, ByVal ctrl As Control)
        Dim alertPanel As Panel = New Panel()
        alertPanel.Size = New Drawing.Size(0, 0)
        alertPanel.Margin = New Padding(0)
        alertPanel.Tag = "DONTLOAD"
        alertPanel.BackColor = Color.Red
        flp.Controls.Add(alertPanel)
        flp.SetFlowBreak(ctrl, True)
    End Sub

    ''' <summary>
    ''' Ottiene la grandezza massima del testo di un comboboxcolumn di un DataGridView
    ''' </summary>
    ''' <param name="comboboxCell">Cella combobox da verificare</param>
    ''' <returns>Grandezza massima</returns>
    Public Function getMaxDropdownWidth(comboboxCell As DataGridViewComboBoxCell) As Integer
        Dim maxWidth As Integer = 0
        For Each objItem In comboboxCell.Items
            maxWidth = Math.Max(maxWidth, CType(objItem, String).Length)
        Next
        If maxWidth > 0 Then
            Return (maxWidth * CInt(comboboxCell.DataGridView.Font.SizeInPoints))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' WebClient che mantiene i cookie e il referer fra le richieste
    ''' </summary>
    Public Class CookieAwareWebClient
        Inherits WebClient

        Private cc As System.Net.CookieContainer
        Private lastPage As String

        Public Property Timeout As Integer

        Public Sub New(ByVal timeoutValue As UInteger)
            cc = New System.Net.CookieContainer()
            Timeout = CInt(timeoutValue)
        End Sub

        Protected Overrides Function GetWebRequest(ByVal address As Uri) As WebRequest
            Dim request As WebRequest = MyBase.GetWebRequest(address)
            If TypeOf request Is HttpWebRequest Then
                With DirectCast(request, HttpWebRequest)
                    .CookieContainer = cc
                    If lastPage IsNot Nothing Then .Referer = lastPage
                End With
            End If
            lastPage = address.ToString()
            Return request
        End Function

        Public ReadOnly Property cookieContainer As System.Net.CookieContainer
            Get
                Return cc
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Cifratura/decifratura semplice di stringhe con TripleDES
    ''' </summary>
    Public NotInheritable Class Simple3Des
        Private TripleDes As TripleDESCryptoServiceProvider

        Public Sub New(ByVal key As String)
            TripleDes = New TripleDESCryptoServiceProvider()
            TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
            TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
        End Sub

        Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
            Dim sha1Provider As New SHA1CryptoServiceProvider()
            Dim keyBytes() As Byte = Encoding.Unicode.GetBytes(key)
            Dim hash() As Byte = sha1Provider.ComputeHash(keyBytes)
            ReDim Preserve hash(length - 1)
            Return hash
        End Function

        Public Function EncryptData(ByVal plaintext As String) As String
            Dim plaintextBytes() As Byte = Encoding.Unicode.GetBytes(plaintext)
            Dim ms As New MemoryStream()
            Dim encStream As New CryptoStream(ms, TripleDes.CreateEncryptor(), CryptoStreamMode.Write)
            encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
            encStream.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray)
        End Function

        Public Function DecryptData(ByVal encryptedtext As String) As String
            Dim encryptedBytes() As Byte
            Dim ms As MemoryStream
            Dim decStream As CryptoStream
            Try
                encryptedBytes = Convert.FromBase64String(encryptedtext)
                ms = New MemoryStream()
                decStream = New CryptoStream(ms, TripleDes.CreateDecryptor(), CryptoStreamMode.Write)
                decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
                decStream.FlushFinalBlock()
            Catch ex As Exception
                Return ""
            End Try
            Return Encoding.Unicode.GetString(ms.ToArray)
        End Function
    End Class

    Public Class UnsafeNativeMethods
        <DllImport("uxtheme.dll", EntryPoint:="SetWindowTheme", CharSet:=CharSet.Unicode)> _
        Friend Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal pszSubAppName As String, ByVal pszSubIdList As String) As Integer
        End Function
    End Class

End Module
