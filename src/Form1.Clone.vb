Imports System.IO

' Clone: the parameters of the loaded slot saved to a file and written back into the ECU.
' The file is plain text, one parameter a line:  address=value
'   address  the register address, decimal (as in the offline file and the ECU's register map);
'   value    the raw value as the ECU holds it (readValue: not divided by the multiplier, no offset);
'            a curve is its packed text "x&x~y&y-x&x~y&y" over its consecutive registers.
' The extension is the connection mode the values were read through: .lexcan (PEAK, WiFi) or .lexcom
' (USB, COM virtuale su PEAK). A legacy .lex file names no mode and is taken in either.
Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>The kind of parameter file that fits the connection mode.</summary>
    Private Function estensioneClone() As String
        Return If(atMode(), lexextensionCom, lexextensionCan)
    End Function

    Private Shared Function campo(xt As String(), i As Integer) As String
        Return If(xt.Length > i, xt(i), "")
    End Function

    ''' <summary>
    ''' The parameter rows of the loaded slot that the user sees, by address: the sections listed in
    ''' ListBoxParSection (each from its first line in current_vpar_slots, as a pick loads it) and in
    ''' them the rows with an address that parameterVisible shows. The fields are those appendPar gets:
    ''' 0 address (hex), 1 name, 2 type, 4 hidden, 5 extra, 10 "Tipo variabile".
    ''' </summary>
    Private Function parametriClone() As Dictionary(Of Integer, String())
        Dim par As New Dictionary(Of Integer, String())
        For Each sezione As String In ListBoxParSection.Items.Cast(Of Object).Select(Function(x) x.ToString).Distinct
            Dim riga As String = current_vpar_slots.First(Function(r) r.Split("$")(0) = sezione)
            For Each p As String In riga.Split("$")(2).Split("#")
                Dim xt As String() = p.Split("|")
                If xt.Length < 2 Then Continue For
                Dim address As Integer = Convert.ToInt32(xt(0).Replace(" ", ""), 16)
                If address <> 0 AndAlso parameterVisible(campo(xt, 4)) AndAlso Not par.ContainsKey(address) Then par.Add(address, xt)
            Next
        Next
        Return par
    End Function

    ''' <summary>The closing message of a save or an import: how many values, and the names of those that failed.</summary>
    Private Sub esitoClone(testo As String, falliti As List(Of String))
        If falliti.Count > 0 Then testo &= vbCrLf & Language.mui.Get_String_From_Tag("TAG648", "Non riusciti: ") & String.Join(", ", falliti)
        MetroFramework.MetroMessageBox.Show(Me, testo, "Clone", MessageBoxButtons.OK, If(falliti.Count > 0, MessageBoxIcon.Warning, MessageBoxIcon.Information))
    End Sub

    ''' <summary>
    ''' Reads every parameter of parametriClone from the ECU and writes the values to percorso; a failed
    ''' read ("-1") leaves its line out and is named in the message. Returns the number of values saved.
    ''' </summary>
    Friend Function salvaConfigurazione(percorso As String) As Integer
        Dim righe As New List(Of String)
        Dim falliti As New List(Of String)
        stopTimer()
        Try
            For Each kv In parametriClone()
                Dim v As String = readValue(kv.Key, campo(kv.Value, 2), campo(kv.Value, 5), getVarType(campo(kv.Value, 10)))
                If v = "-1" Then falliti.Add(kv.Value(1)) Else righe.Add(kv.Key & "=" & v)
            Next
            File.WriteAllLines(percorso, righe)
        Catch ex As Exception
            AggiornaLog(ex)
            MetroFramework.MetroMessageBox.Show(Me, ex.Message, Language.mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            startTimer()
            Return 0
        End Try
        startTimer()
        esitoClone(Language.mui.Get_String_From_Tag("TAG646", "Parametri salvati: ") & righe.Count, falliti)
        Return righe.Count
    End Function

    ''' <summary>
    ''' Writes each value of the file percorso to the ECU (writeValue, with the type of the slot's row at that
    ''' address), then stores them as Salva does. A line whose address is not a parameter that the
    ''' user sees counts as failed. A file of the other mode's kind is refused. Returns the number
    ''' of values written, -1 when refused.
    ''' </summary>
    Friend Function importaConfigurazione(percorso As String) As Integer
        Dim ext As String = Path.GetExtension(percorso).ToLower
        If ext <> lexextensionLegacy AndAlso ext <> estensioneClone() Then
            MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG649", "Il file di parametri non è adatto alla modalità di connessione attuale!"), Language.mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If
        Dim scritti As Integer = 0
        Dim falliti As New List(Of String)
        stopTimer()
        Try
            Dim par = parametriClone()
            For Each riga As String In File.ReadAllLines(percorso)
                Dim q As String() = riga.Split("="c)
                If q.Length < 2 Then Continue For
                Dim address As Integer
                Dim xt As String() = Nothing
                If Integer.TryParse(q(0).Trim, address) AndAlso par.TryGetValue(address, xt) AndAlso writeValue(address, q(1).Trim, campo(xt, 2), getVarType(campo(xt, 10))) Then
                    scritti += 1
                Else
                    falliti.Add(If(IsNothing(xt), q(0).Trim, xt(1)))
                End If
            Next
            If scritti > 0 Then TALRATIX_write(500)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        startTimer()
        esitoClone(Language.mui.Get_String_From_Tag("TAG647", "Parametri scritti: ") & scritti, falliti)
        Return scritti
    End Function

    Private Sub SalvaConfigurazioneSuFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaConfigurazioneSuFileToolStripMenuItem.Click
        Dim ext As String = estensioneClone()
        creaDirectory(exportPath)
        Using sfd As New SaveFileDialog With {.InitialDirectory = exportPath, .Filter = lexfilter, .FilterIndex = If(ext = lexextensionCan, 2, 3)}
            If sfd.ShowDialog(Me) <> DialogResult.OK Then Return
            salvaConfigurazione(If(sfd.FileName.ToLower.EndsWith(ext), sfd.FileName, sfd.FileName & ext))
        End Using
    End Sub

    Private Sub ImportaConfigurazioneDaFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaConfigurazioneDaFileToolStripMenuItem.Click
        Using ofd As New OpenFileDialog With {.InitialDirectory = exportPath, .Filter = lexfilter}
            If ofd.ShowDialog(Me) <> DialogResult.OK Then Return
            importaConfigurazione(ofd.FileName)
        End Using
    End Sub

End Class
