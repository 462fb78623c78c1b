' AT commands: the link to the AT-command devices (LMPCx, KIWI), over the USB serial port (commMode USB,
' LavoraCan) or carried over CAN through the PEAK channel ("COM virtuale su PEAK", commMode CANCOM,
' LavoraRETE_CAN).
'
' Command set: a command is one ASCII line ending in LF, the reply is one ASCII line ending in LF.
'   R00                 -> hardware|category|serial
'   R<tt><aaaa>         -> the value at address aaaa (4 hex digits) as text
'   W<tt><aaaa>=<value> -> OK
'   anything unknown or failed -> ERR
'   tt is the 2-character type code of the slot's "Tipo variabile" (getVarType): 07 byte, 08 unsigned
'   integer (also its hex and MAC address views), 0A signed integer, 09 decimal, 0B string.
' Firmware update (USB only, Form1.promptFirmwareUpdate), the same line style:
'   FW<nnnnnnnn>=<cccccccc>  n = size of the image in bytes, c = its Checksum.getChecksum (both 8 hex
'                            digits) -> OK when the device is ready to take the image
'   FD<oooooooo>=<hh..hh>    up to 32 bytes of the image from offset o, two hex digits a byte -> OK
'   FE                       -> OK when the device's own byte sum of what it took equals c; the device
'                               then starts the new firmware
'   ERR or no reply at any step ends the update.
' USB: SerialPortUart (picked in the connection panel, 115200 baud, 8N1); the lines go as they are.
' CAN: the device with node N (0..15) sends a frame with ID &H180 + N about every 500 ms
'   (scanCanLMPCxNodes); the program addresses it as CAN_BUS.destCanNode = N + 16.
'   PC -> device frames: ID &H600 + destCanNode; device -> PC frames: ID &H580 + destCanNode; standard IDs.
'   Each frame carries the next (up to) 8 bytes of the line, DLC = their count; the LF ends the line.
'   Example: "R00" = one frame &H611 (node 1), DLC 4, 52 30 30 0A.
Imports System.Text
Imports TALRATIX.Peak.Can.Basic

Public Class Comandi_AT

    Public Enum GR_DEV
        LMPCX       ' any AT device but the ones below (the firmware update serves it)
        KIWISAFE    ' hardware "KWSAFE"
    End Enum

    ''' <summary>The lines go over SerialPortUart (set by the USB connect).</summary>
    Public LavoraCan As Boolean = False
    ''' <summary>The lines go over CAN to CAN_BUS.destCanNode (set by the CANCOM connect). The serial link
    ''' wins when both are set: the CANCOM disconnect does not clear this flag.</summary>
    Public LavoraRETE_CAN As Boolean = False
    Public SerialPortUart As IO.Ports.SerialPort
    ''' <summary>The device that answered R00 at the last USB connect.</summary>
    Public CONN_DEV As GR_DEV = GR_DEV.LMPCX

    ''' <summary>Longest line (LF excluded) the device takes: its line buffer holds maxRiga + 1 bytes.</summary>
    Private ReadOnly maxRiga As Integer

    Public Sub New(maxRiga As Byte)
        Me.maxRiga = maxRiga
    End Sub

    ''' <summary>
    ''' Sends one command and returns the reply line without its LF, "" when none came within timeout (ms).
    ''' With lettura the line is "R" &amp; tipo &amp; indirizzo (4 hex digits), with scrittura "W" &amp; tipo &amp;
    ''' indirizzo &amp; "=" &amp; valore; otherwise comando is the whole line. A line longer than the device
    ''' takes is not sent and gives "ERR". With rispostaAttesa set, any other reply gives "".
    ''' </summary>
    Public Function RDW_Command(comando As String, Optional tipo As String = "", Optional valore As String = "",
                                Optional lettura As Boolean = False, Optional scrittura As Boolean = False,
                                Optional rispostaAttesa As String = "", Optional timeout As Integer = 2000,
                                Optional indirizzo As Integer = -1) As String
        Dim riga As String = comando
        If lettura Then riga = "R" & tipo & indirizzo.ToString("X4")
        If scrittura Then riga = "W" & tipo & indirizzo.ToString("X4") & "=" & valore
        If riga.Length > maxRiga Then Return "ERR"
        Dim risposta As String = ""
        Try
            If LavoraCan Then
                risposta = rigaUSB(riga, timeout)
            ElseIf LavoraRETE_CAN Then
                risposta = rigaCAN(riga, timeout)
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        If rispostaAttesa <> "" AndAlso risposta <> rispostaAttesa Then Return ""
        Return risposta
    End Function

    Private Function rigaUSB(riga As String, timeout As Integer) As String
        If SerialPortUart Is Nothing OrElse Not SerialPortUart.IsOpen Then Return ""
        SerialPortUart.DiscardInBuffer()
        SerialPortUart.Write(riga & vbLf)
        SerialPortUart.ReadTimeout = timeout
        Try
            Return SerialPortUart.ReadTo(vbLf).TrimEnd(vbCr)
        Catch ex As TimeoutException
            Return ""
        End Try
    End Function

    Private Function rigaCAN(riga As String, timeout As Integer) As String
        Dim rx As New TPCANMsg
        ' Frames left in the queue (periodic frames, a late reply to an earlier command) are dropped.
        While receiveCANMessage(rx)
        End While
        Dim dati = Encoding.ASCII.GetBytes(riga & vbLf)
        For i = 0 To dati.Length - 1 Step 8
            Dim tx As New TPCANMsg With {.ID = &H600 + CAN_BUS.destCanNode, .MSGTYPE = TPCANMessageType.PCAN_MESSAGE_STANDARD,
                                         .LEN = Math.Min(8, dati.Length - i), .DATA = New Byte(7) {}}
            Array.Copy(dati, i, tx.DATA, 0, tx.LEN)
            If Not sendCANMessage(tx) Then Return ""
        Next
        Dim risposta As New List(Of Byte)
        Dim sw = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < timeout
            If Not receiveCANMessage(rx) Then
                Threading.Thread.Sleep(1)
            ElseIf rx.ID = &H580 + CAN_BUS.destCanNode Then
                For k = 0 To rx.LEN - 1
                    If rx.DATA(k) = 10 Then Return Encoding.ASCII.GetString(risposta.ToArray()).TrimEnd(vbCr)
                    risposta.Add(rx.DATA(k))
                Next
            End If
        End While
        Return ""
    End Function

    ''' <summary>USB connect: the device must answer R00; then Gestione_device.Connessione turns the
    ''' connect picture to stop and starts the poll timer, as for the CAN modes.</summary>
    Public Function Connessione(parent As Form1) As String
        Try
            Dim r = RDW_Command("R00")
            If Not r.Contains("|") Then Return "KO"
            CONN_DEV = IIf(r.Split("|")(0) = "KWSAFE", GR_DEV.KIWISAFE, GR_DEV.LMPCX)
            Return Gestione_device.Connessione(parent)
        Catch ex As Exception
            AggiornaLog(ex)
            Return "KO"
        End Try
    End Function

    Public Sub DisconnessioneDispositivo()
        LavoraCan = False
        LavoraRETE_CAN = False
        If SerialPortUart IsNot Nothing AndAlso SerialPortUart.IsOpen Then SerialPortUart.Close()
    End Sub

    Public Function getAllPorts() As String()
        Return IO.Ports.SerialPort.GetPortNames()
    End Function

End Class
