''' <summary>
''' Handles licence checks for the application: it keeps licence data in encoded user settings,
''' validates it locally and talks to a licence server in three modes (1 heartbeat, 2 refresh
''' details, 3 activate). Local checks decode the stored settings with Decote_To_Mortal and compare
''' them against a 10-character board serial from loadPer. Server calls go through postData, which
''' posts on a background thread and always hands the callback a body, "NO_CONN" or "EXCEPTION".
''' Heartbeat replies drive secFormEnable and the registration dialog. Mode 2 and 3 replies are
''' written back into the same settings by mng_key_act_callback, followed by a restart or exit. Oem
''' and expire are filled by CheckVStart and later sent by sendHeartRate, so the local check must
''' run before the heartbeat for them to hold real values.
''' </summary>
Module sec
    ''' <summary>
    ''' Set by the heartbeat reply: True on key_ok or an offline run with a good local licence,
    ''' False for every other numeric status.
    ''' </summary>
    Public secFormEnable As Boolean = True
    ''' <summary>
    ''' Decoded from the oseco setting in CheckVStart; sendHeartRate maps it to a numeric code for
    ''' the server.
    ''' </summary>
    Public Oem As String
    ''' <summary>
    ''' "0" means no expiry; CheckVStart replaces it with the stored expiry formatted as
    ''' year-month-day before the heartbeat sends it.
    ''' </summary>
    Public expire As String = "0"
    Public Function sec_start()
        Return 12
    End Function
    Public Class licCheckResult
        Public Const key_insesistente = 0
        Public Const key_info_to_update = 1
        Public Const server_error = 2
        Public Const key_unallowed = 3
        Public Const dates_hacked = 4
        Public Const key_moved = 5
        Public Const key_virgin = 6
        Public Const key_ok = 7
        Public Const key_expired = 8
        Public Const invalid_reqcode = 9
        Public Const hwid_banned = 10
        ''' <summary>
        ''' The status arrives as a string, so each Case compares it with an Integer constant after
        ''' numeric conversion. Any number outside 0 to 9, including hwid_banned (10) and the -1
        ''' used for failures, falls to the network-error text. A non-numeric, non-empty string is
        ''' returned unchanged as the server's own message.
        ''' </summary>
        Public Shared Function getStatusMessage(st As String)
            If IsNumeric(st) Then
                Select Case st
                    Case licCheckResult.key_insesistente
                        Return Language.mui.Get_String_From_Tag("TAG85","Licenza non corretta")
                    Case licCheckResult.key_info_to_update
                        Return Language.mui.Get_String_From_Tag("TAG86","Info licenza da aggiornare")
                    Case licCheckResult.server_error
                        Return Language.mui.Get_String_From_Tag("TAG87","Errore server")
                    Case licCheckResult.key_unallowed
                        Return Language.mui.Get_String_From_Tag("TAG88","Licenza bannata")
                    Case licCheckResult.dates_hacked
                        Return Language.mui.Get_String_From_Tag("TAG89","Manipolazione date")
                    Case licCheckResult.key_moved
                        Return Language.mui.Get_String_From_Tag("TAG90","Licenza registrata su un altro PC")
                    Case licCheckResult.key_virgin
                        Return Language.mui.Get_String_From_Tag("TAG91","Licenza non associata")
                    Case licCheckResult.key_ok
                        Return Language.mui.Get_String_From_Tag("TAG92","Licenza ok")
                    Case licCheckResult.key_expired
                        Return Language.mui.Get_String_From_Tag("TAG93","Licenza scaduta")
                    Case licCheckResult.invalid_reqcode
                        Return Language.mui.Get_String_From_Tag("TAG94","Codice di richiesta non valido")
                    Case Else
                        Return Language.mui.Get_String_From_Tag("TAG95", "Errore di rete")
                End Select
            ElseIf st.Length > 0 Then
                Return st
            Else
                Return Language.mui.Get_String_From_Tag("TAG96", "Errore")
            End If
        End Function
    End Class
    ''' <summary>
    ''' The result is "VIRGIN" when all five settings are empty. It is "CORRUPT" when the key is not
    ''' 25 characters, another setting is missing or the expiry is not numeric, and then the encoded
    ''' settings are wiped. It is "EXPIRED" when the expiry date has been reached and "FAKE" when
    ''' the key fails CheckValidKey, which also wipes the settings. Otherwise it is "VALID".
    ''' </summary>
    Private Function CheckVStart()

        Dim lickey As String = My.Settings.ssecs
        Dim chiave As String = My.Settings.csecc
        Dim key As String = My.Settings.kseck
        Dim Controllore As String = My.Settings.oseco
        Dim contadata As String = My.Settings.dbsecdb
        If lickey.Length = 0 And chiave.Length = 0 And key.Length = 0 And Controllore.Length = 0 And contadata.Length = 0 Then
            Return "VIRGIN"
        ElseIf lickey.Length <> 25 Or chiave.Length = 0 Or key.Length = 0 Or Controllore.Length = 0 Or contadata.Length = 0 Then
            disinfettaChiave()
            Return "CORRUPT"
        End If
        Dim spot As String
        Dim spaz As String
        Dim spaz22 As String
        spot = Decote_To_Mortal(chiave)
        spaz = Decote_To_Mortal(key)
        Oem = Decote_To_Mortal(Controllore)
        spaz22 = Decote_To_Mortal(contadata)
        ' The expiry must decode to digits, because the slicing below reads it as yyyymmdd.
        If Not IsNumeric(spaz22) Then
            disinfettaChiave()
            Return "CORRUPT"
        End If
        ' A decoded expiry of 0 means the licence never expires and skips the date test.
        If spaz22 <> 0 Then
            Dim diffanni As String = spaz22(0) & spaz22(1) & spaz22(2) & spaz22(3)
            Dim diffmesi As String = spaz22(4) & spaz22(5)
            Dim diffgiorni As String = spaz22(6) & spaz22(7)
            Dim anni As String = Now.Year
            Dim mesi As String = Now.Month
            Dim giorni As String = Now.Day
            ' Dates become approximate day counts: 365 per year plus 30 per month plus the day.
            ' For "00010110" that is 1*365 + 1*30 + 10 = 405. The current date is counted the same
            ' way, so the comparison is only approximate across month ends.
            Dim daystart As String = (CDbl(diffanni) * 365) + (CDbl(diffmesi) * 30) + CDbl(diffgiorni)
            Dim daystop As String = (CDbl(anni) * 365) + (CDbl(mesi) * 30) + CDbl(giorni)
            expire = diffanni & "-" & diffmesi & "-" & diffgiorni
            ' Expired when the expiry count is less than or equal to today's, so the expiry day
            ' itself already counts as expired.
            If Not CInt(daystart) > CInt(daystop) Then
                Return "EXPIRED"
            End If
        End If
        ' The key check uses the machine serial from loadPer rather than the value decoded from
        ' csecc just above.
        spot = loadPer()
        If CheckValidKey(spot, spaz) = "OK" Then
            Return "VALID"
        Else
            disinfettaChiave()
            Return "FAKE"
        End If
    End Function
    ''' <summary>
    ''' Clears the four server-supplied encoded settings and saves them. The licence key in ssecs is
    ''' left in place so the registration dialog can show it again.
    ''' </summary>
    Public Sub disinfettaChiave()
        My.Settings.csecc = ""
        My.Settings.kseck = ""
        My.Settings.oseco = ""
        My.Settings.dbsecdb = ""
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Reverses Code_To_God. The hex text is parsed into bytes, and each group of four bytes
    ''' rebuilds one character by taking bits 0-1 from the first, 2-3 from the second, 4-5 from the
    ''' third and 6-7 from the fourth. For 'A' (65) the groups hold 1, 0, 0 and 64 in those
    ''' positions, giving 65 again.
    ''' </summary>
    Private Function Decote_To_Mortal(ByVal StringToCode As String)
        If StringToCode.Length = 0 Then Return ""
        Dim byteout As Byte
        Dim UnicodeEncoding As New System.Text.UTF8Encoding
        Dim RndGen As New System.Random
        ' If any exception occurs it is swallowed. A hex parse failure returns the input
        ' unchanged, and a short final group returns the characters decoded so far.
        Try
            Dim ShortBuff(StringToCode.Length / 2 - 1) As Byte
            For i As Integer = 0 To ShortBuff.Length - 1
                ShortBuff(i) = Convert.ToByte(StringToCode.Substring(i * 2, 2), 16)
            Next i
            StringToCode = ""
            For i As Integer = 0 To ShortBuff.Count - 1 Step 4
                byteout = (ShortBuff(i) And 3) Or (ShortBuff(i + 1) And 12) Or (ShortBuff(i + 2) And 48) Or (ShortBuff(i + 3) And 192)
                StringToCode &= Chr(byteout)
            Next i
        Catch ex As Exception

        End Try
        Return StringToCode
    End Function
    ''' <summary>
    ''' Checks the characters at positions 0, 2, 4, 6 and 8. At each one checkkey must equal patkey,
    ''' and the character after it in patkey must equal the next letter of the fixed string, so
    ''' patkey needs at least 10 characters and checkkey at least 9.
    ''' </summary>
    Private Function CheckValidKey(checkkey, patkey)
        Dim key As String = "lolkey"
        Dim m As Integer = 0
        For l As Integer = 0 To 8 Step 2
            If checkkey(l) <> patkey(l) Or patkey(l + 1) <> key(m) Then
                Return "KO"
            End If
            m += 1
        Next l
        Return "OK"
    End Function

    ''' <summary>
    ''' Builds a 10-character machine id from the motherboard serial read through WMI; with several
    ''' boards the last one wins. A WMI error is shown to the user and the padding still runs.
    ''' </summary>
    Private Function loadPer()
        Dim perid As String = ""
        Dim RndGen As New System.Random
        Try
            Dim objMOS As New System.Management.ManagementClass("Win32_BaseBoard")
            Dim objMOC As System.Management.ManagementObjectCollection = objMOS.GetInstances
            For Each objMO As System.Management.ManagementObject In objMOC
                perid = objMO("SerialNumber").ToString
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Short ids are padded with the counters 1, 2, 3 and so on, then cut to 10 characters.
        ' "ABC" becomes "ABC1234567", and an empty serial becomes "12345678910", cut to
        ' "1234567891".
        Dim vCount As Integer = 0
        Do While perid.Length < 10
            vCount += 1
            perid &= vCount
        Loop
        Return perid.Substring(0, 10)
    End Function

    'export
    Public Function Code_To_God(ByVal StringToCode As String)
        If StringToCode.Length = 0 Then Return ""

        Dim ByteBuff(3) As Byte
        Dim UnicodeEncoding As New System.Text.UTF8Encoding
        Dim RndGen As New System.Random

        Dim TmpBuff() As Byte
        TmpBuff = UnicodeEncoding.GetBytes(StringToCode)
        StringToCode = ""

        For i As Integer = 0 To TmpBuff.Count - 1
            ByteBuff(0) = (TmpBuff(i) And 3) Or (RndGen.Next(3) << 2) Or (RndGen.Next(3) << 4) Or (RndGen.Next(3) << 6)
            ByteBuff(1) = RndGen.Next(3) Or (TmpBuff(i) And 12) Or (RndGen.Next(3) << 4) Or (RndGen.Next(3) << 6)
            ByteBuff(2) = RndGen.Next(3) Or ((RndGen.Next(3) << 2) And 3) Or (TmpBuff(i) And 48) Or (RndGen.Next(3) << 6)
            ByteBuff(3) = RndGen.Next(3) Or ((RndGen.Next(3) << 2) And 3) Or ((RndGen.Next(3) << 4) And 3) Or (TmpBuff(i) And 192)
            StringToCode &= BitConverter.ToString(ByteBuff).Replace("-", String.Empty)
        Next i
        Return StringToCode
    End Function


    ''' <summary>
    ''' Returns the encoded allowed-serials setting as stored; sendHeartRate sends it to the server
    ''' in that form.
    ''' </summary>
    Public Function getRawAllowedSerialNumbers() As String
        Return My.Settings.asnsec
    End Function

    ''' <summary>
    ''' If decoding throws, for example when the setting is Nothing, the setting is cleared and
    ''' saved, and an empty string is returned.
    ''' </summary>
    Public Function getPackedAllowedSerialNumbers() As String
        Dim s As String = ""
        Dim out As String = ""
        s = getRawAllowedSerialNumbers()
        Try
            out = Decote_To_Mortal(s)
        Catch ex As Exception
            My.Settings.asnsec = ""
            My.Settings.Save()
        End Try


        Return out
    End Function

    ''' <summary>
    ''' Serials are separated by "#". An empty setting yields a list with a single empty string.
    ''' </summary>
    Public Function getAllowedSerialNumbers() As List(Of String)
        Dim val As New List(Of String)
        Dim tmp As String = getPackedAllowedSerialNumbers()
        val.AddRange(tmp.Split("#"))
        Return val
    End Function

    ''' <summary>
    ''' "0" is always rejected. Find returns Nothing when there is no match, and the length check
    ''' also rejects an empty serial, so an empty string never matches the empty entry of an empty
    ''' list.
    ''' </summary>
    Public Function serialNumberAllowed(matricola As String) As Boolean
        If matricola.Equals("0") Then
            Return False
        End If
        Dim l As List(Of String) = getAllowedSerialNumbers()
        Dim s As String = l.Find(Function(ByVal matr As String)
                                     Return matr.Equals(matricola)
                                 End Function)
        Return Not IsNothing(s) AndAlso s.Length > 0
    End Function

    ''' <summary>
    ''' Probes connectivity with an HTTP request that has a 10-second timeout, run in a Task. The
    ''' caller polls every 100 ms until the task finishes. Any failure inside the request gives
    ''' False; an exception outside it is logged and also gives False.
    ''' </summary>
    Public Function internetAvailable() As Boolean
        Try
            Dim tt As New System.Threading.Tasks.Task(Of Boolean)(
            Function()

                Dim req As System.Net.WebRequest = System.Net.WebRequest.Create("http://www.google.com/")
                req.Timeout = 10000
                Try
                    Dim resp As System.Net.WebResponse = req.GetResponse()
                    resp.Close()
                    req = Nothing
                    Return True
                Catch ex As Exception
                    req = Nothing
                    Return False
                End Try
            End Function)
            tt.Start()
            While Not tt.IsCompleted And Not tt.IsFaulted
                FunzioniVarie.Wait(100, False)
            End While
            Return tt.Result
        Catch ex As Exception
            FunzioniVarie.AggiornaLog(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Posts the form on a new thread and always calls resultCallback from the Finally block, on
    ''' that worker thread. The callback gets the UTF-8 body on success, "NO_CONN" after a
    ''' WebException and "EXCEPTION" after any other error. Handlers must therefore cope with being
    ''' off the UI thread.
    ''' </summary>
    Public Sub postData(parameters As System.Collections.Specialized.NameValueCollection, resultCallback As Func(Of String, String))

        Dim CSEC As System.Net.WebClient = New System.Net.WebClient
        Dim rnd As New Random()
        Dim thr As New System.Threading.Thread(Sub()
                                                   Dim result As String = "EXCEPTION"
                                                   Try
                                                       ' Adds a random number to each request; callers
                                                       ' reusing the same collection would accumulate these
                                                       ' "rnd" entries.
                                                       parameters.Add("rnd", rnd.NextDouble())
                                                       Dim responsebytes = CSEC.UploadValues("", "POST", parameters)
                                                       result = System.Text.Encoding.UTF8.GetString(responsebytes)
                                                   Catch ex As Net.WebException
                                                       ' When the server did answer, only its numeric HTTP
                                                       ' status is shown. With no response, a no-connection
                                                       ' message appears only if the connectivity probe
                                                       ' also fails.
                                                       If TypeOf ex.Response Is Net.HttpWebResponse Then
                                                           MetroFramework.MetroMessageBox.Show(Form1.getInstance(), CInt(CType(ex.Response, System.Net.HttpWebResponse).StatusCode))
                                                       ElseIf Not internetAvailable() Then
                                                           MetroFramework.MetroMessageBox.Show(Form1.getInstance(), Language.mui.Get_String_From_Tag("TAG97", "Nessuna connessione internet!"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                       End If
                                                       result = "NO_CONN"
                                                   Catch ex As Exception
                                                       FunzioniVarie.AggiornaLog(ex)
                                                   Finally
                                                       resultCallback.Invoke(result)
                                                   End Try
                                               End Sub)
        thr.Start()
    End Sub

    '--------------------------------
    'modo 1
    Public Sub sendHeartRate(Optional loc_lic_ok As Boolean = False)
        ' Maps each known Oem string to a numeric code; an unrecognised or empty Oem is sent as
        ' -1.
        Dim oe As Integer = -1
        Select Case Oem
            Case "thisisnotoem"
                oe = 0
            Case "thisisoem"
                oe = 1
            Case "thisisoemdoc"
                oe = 2
            Case "thisislock"
                oe = 3
            Case "thisisnotoem_talratix"
                oe = 10
            Case "thisisdemo_talratix"
                oe = 11
            Case "thisisoem_talratix"
                oe = 12
        End Select
        Dim parameters As New System.Collections.Specialized.NameValueCollection
        parameters.Add("tipo", 1)
        parameters.Add("modo", 1)
        parameters.Add("lic", My.Settings.ssecs)
        parameters.Add("hwid", loadPer())
        parameters.Add("oem", oe)
        parameters.Add("expire", expire)

        parameters.Add("alloweds", getRawAllowedSerialNumbers())

        parameters.Add("nowdate", Now.Year & "-" & Now.Month & "-" & Now.Day)
        ' The handler runs on the postData worker thread. Any exception in it is swallowed and
        ' returns "".
        postData(parameters, Function(risposta As String) As String
                                 Try


                                     ' "EXCEPTION" becomes -1, which reaches Case Else and shows
                                     ' the network-error text. "NO_CONN" is tolerated only when
                                     ' the caller reports a good local licence; otherwise it is
                                     ' non-numeric and shown as raw text.
                                     If risposta.Equals("EXCEPTION") Then
                                         risposta = -1
                                     ElseIf risposta.Equals("NO_CONN") AndAlso loc_lic_ok Then
                                         secFormEnable = True 'tempporaneo
                                         Return ""
                                     End If

                                     If Not IsNumeric(risposta) Then
                                         MetroFramework.MetroMessageBox.Show(Form1.getInstance(), risposta)
                                         Return ""
                                     ElseIf risposta = licCheckResult.key_ok Then
                                         secFormEnable = True
                                         Return ""
                                     End If
                                     ' Every numeric status other than key_ok disables the form
                                     ' before the specific action below runs.
                                     secFormEnable = False
                                     Select Case risposta
                                         Case licCheckResult.hwid_banned
                                             MetroFramework.MetroMessageBox.Show(Form1.getInstance(), Language.mui.Get_String_From_Tag("TAG98", "Il PC in uso è stato bannato. Contattare un responsabile"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                             disinfettaChiave()
                                             Application.Exit()
                                         Case licCheckResult.key_insesistente
                                             ' A wrong key prompts for re-registration only when
                                             ' the main form instance exists and is not still
                                             ' initialising.
                                             If Not IsNothing(Form1.io) AndAlso Not Form1.io.initing Then
                                                 MetroFramework.MetroMessageBox.Show(Form1.getInstance(), Language.mui.Get_String_From_Tag("TAG99", "La chiave di licenza in uso non è corretta. Registrarne una valida"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                 registraNuovaLicenza(My.Settings.ssecs)
                                             End If
                                         Case licCheckResult.key_moved, licCheckResult.key_unallowed, licCheckResult.dates_hacked
                                             MetroFramework.MetroMessageBox.Show(Form1.getInstance(), Language.mui.Get_String_From_Tag("TAG100", "La licenza in uso risulta contraffatta. Registrarne una valida"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                             disinfettaChiave()
                                             registraNuovaLicenza(My.Settings.ssecs)
                                         Case licCheckResult.key_expired
                                             MetroFramework.MetroMessageBox.Show(Form1.getInstance(), Language.mui.Get_String_From_Tag("TAG101", "La licenza in uso è scaduta, richiedere un rinnovo o inserire una nuova licenza"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                             registraNuovaLicenza(My.Settings.ssecs)
                                         Case licCheckResult.key_info_to_update
                                             updateLicenseDetails()
                                         Case licCheckResult.key_virgin
                                             registraNuovaLicenza(My.Settings.ssecs)
                                         Case licCheckResult.server_error
                                             MetroFramework.MetroMessageBox.Show(Form1.getInstance(), licCheckResult.getStatusMessage(risposta))
                                         Case Else
                                             MetroFramework.MetroMessageBox.Show(Form1.getInstance(), licCheckResult.getStatusMessage(risposta))
                                     End Select
                                     Return ""
                                 Catch ex As Exception
                                     Return ""
                                 End Try
                             End Function)


    End Sub
    ''' <summary>
    ''' The dialog opens only if its window has not been created yet, which prevents a second prompt
    ''' while one is already showing. Accepting it sends a new heartbeat, and cancelling ends the
    ''' application unless killOnFail is False. The wait panel is set up again in both cases.
    ''' </summary>
    Public Sub registraNuovaLicenza(Optional currentkey As String = "", Optional killOnFail As Boolean = True)
        If Not RegistraLicenza.IsHandleCreated Then
            RegistraLicenza.TextBoxLicenza.Text = currentkey
            If (RegistraLicenza).ShowDialog() = DialogResult.OK Then
                sendHeartRate()
            Else
                If killOnFail Then Application.Exit()
            End If
            WaitPanel.initPWP(Form1.io.PanelPWP)
        End If
    End Sub

    ''' <summary>
    ''' Mode 2 sends the encoded machine id as reqkey, so the server can return fresh licence
    ''' settings. The reply is handled by mng_key_act_callback.
    ''' </summary>
    Public Sub updateLicenseDetails()
        'modo 2
        Dim parameters As New System.Collections.Specialized.NameValueCollection
        parameters.Add("tipo", 1)
        parameters.Add("modo", 2)
        parameters.Add("lic", My.Settings.ssecs)
        parameters.Add("hwid", loadPer())
        parameters.Add("reqkey", Code_To_God(loadPer()))
        parameters.Add("nowdate", Now.Year & "-" & Now.Month & "-" & Now.Day)
        postData(parameters, AddressOf mng_key_act_callback)
    End Sub
    ''' <summary>
    ''' The key is saved before the request, so ssecs already holds the new licence even if
    ''' activation then fails. The caller's callback receives the result of mng_key_act_callback, on
    ''' the worker thread.
    ''' </summary>
    Public Sub activateLicense(licenza As String, SC_NOME As String, SC_REFERENTE_NOME As String, SC_TEL_REFERENTE As String, callback As Func(Of String, String))
        My.Settings.ssecs = licenza
        My.Settings.Save()

        'modo 3
        Dim parameters As New System.Collections.Specialized.NameValueCollection
        parameters.Add("tipo", 1)
        parameters.Add("modo", 3)
        parameters.Add("lic", licenza)
        parameters.Add("hwid", loadPer())
        parameters.Add("reqkey", Code_To_God(loadPer()))
        parameters.Add("nowdate", Now.Year & "-" & Now.Month & "-" & Now.Day)
        parameters.Add("SC_NOME", SC_NOME)
        parameters.Add("SC_REFERENTE_NOME", SC_REFERENTE_NOME)
        parameters.Add("SC_TEL_REFERENTE", SC_TEL_REFERENTE)
        postData(parameters, Function(risposta As String) As String
                                 callback.Invoke(mng_key_act_callback(risposta))
                                 Return ""
                             End Function)
    End Sub


    ''' <summary>
    ''' A reply with at least four "|"-separated fields is stored into the four settings CheckVStart
    ''' decodes, and a fifth field, if present, becomes the allowed-serial list. After saving, the
    ''' application restarts or exits. Every path that returns gives "KO".
    ''' </summary>
    Public Function mng_key_act_callback(risposta As Object) As String

        'Il metodo gestisce le risposte dei modi 2 e 3 analizzare parameters("modo")
        If risposta.Equals("EXCEPTION") Or risposta.Equals("NO_CONN") Then
            Return "KO"
        ElseIf IsNumeric(risposta) AndAlso risposta = licCheckResult.invalid_reqcode Then
            MetroFramework.MetroMessageBox.Show(Form1.getInstance(), Language.mui.Get_String_From_Tag("TAG102", "Il server ha risposto 'codice di richiesta non valido'"))
            Return "KO"
        End If

        ' Other numeric statuses are shown here and then have no "|" separator, so they also reach
        ' the raw-reply branch below.
        If IsNumeric(risposta) Then
            MsgBox(licCheckResult.getStatusMessage(risposta))
        End If

        Dim rispostas As String() = risposta.ToString.Split("|")

        If rispostas.Length > 3 Then
            My.Settings.csecc = rispostas(0)
            My.Settings.kseck = rispostas(1)
            My.Settings.oseco = rispostas(2)
            My.Settings.dbsecdb = rispostas(3)
            If rispostas.Length >= 5 Then
                My.Settings.asnsec = rispostas(4)
            End If
            My.Settings.Save()
            If MetroFramework.MetroMessageBox.Show(Form1.getInstance(), Language.mui.Get_String_From_Tag("TAG103", "Dati di licenza aggiornati, l'applicazione deve essere riavviata. Premere OK per continuare"), "", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                Application.Restart()
            Else
                Application.Exit()
            End If
        Else
            ' OPS
            MsgBox(risposta)
            ' -1 maps to the generic network-error message in getStatusMessage.
            MsgBox(licCheckResult.getStatusMessage(-1))
        End If
        Return "KO"
    End Function
End Module
