Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' Firmware update of the AT device over USB: asks for the image file and its checksum (the 8 hex
    ''' digits of Checksum.getChecksum that come with the release), checks the file with the Checksum
    ''' module and sends it with the FW/FD/FE lines described at the top of Comandi_AT.
    ''' </summary>
    Sub promptFirmwareUpdate()
        Dim titolo = Language.mui.Get_String_From_Tag("TAG323", "Aggiorna firmware")
        Dim ofd As New OpenFileDialog With {.Title = titolo, .Filter = "Firmware (*.bin)|*.bin|*.*|*.*"}
        If ofd.ShowDialog(Me) <> DialogResult.OK Then Return
        Dim checksumAtteso As String = InputBox("Checksum del firmware (8 cifre esadecimali)", titolo)
        If checksumAtteso.Length = 0 Then Return
        If Not Checksum.checkaChecksum(ofd.FileName, checksumAtteso) Then
            MetroFramework.MetroMessageBox.Show(Me, "Il checksum del file non corrisponde", titolo, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim immagine As Byte() = System.IO.File.ReadAllBytes(ofd.FileName)
        Dim riuscito As Boolean = at.RDW_Command("FW" & immagine.Length.ToString("X8") & "=" & Checksum.getChecksum(ofd.FileName), rispostaAttesa:="OK", timeout:=5000) = "OK"
        For offset = 0 To immagine.Length - 1 Step 32
            If Not riuscito Then Exit For
            showWait(titolo, offset, immagine.Length, -1, -1, False)
            Dim blocco(Math.Min(32, immagine.Length - offset) - 1) As Byte
            Array.Copy(immagine, offset, blocco, 0, blocco.Length)
            riuscito = at.RDW_Command("FD" & offset.ToString("X8") & "=" & BitConverter.ToString(blocco).Replace("-", ""), rispostaAttesa:="OK") = "OK"
        Next
        If riuscito Then riuscito = at.RDW_Command("FE", rispostaAttesa:="OK", timeout:=5000) = "OK"
        disposeWait(False, False)

        If riuscito Then
            MetroFramework.MetroMessageBox.Show(Me, "Firmware aggiornato", titolo, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MetroFramework.MetroMessageBox.Show(Me, "Aggiornamento del firmware non riuscito", Language.mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
