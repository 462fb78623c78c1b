Imports System.IO
Imports TALRATIX.Peak.Can.Basic

' The ECU protocol over CAN. Every frame, request or reply, is a standard frame with CAN ID &H700 and 8 data bytes:
'   byte 0     command: 1 presence (heart-rate) request, 2 get, 3 set, 4 apply, 5 store, 6 LEF unlock;
'              a reply carries the command of its request Or &H80
'   byte 1     source node (the PC is node 0)
'   byte 2     destination node; the presence request goes to &HFF and every ECU answers it with its own node
'   byte 3     status: 0 = OK, anything else = error (0 in requests)
'   bytes 4-5  register address, big-endian (0 for presence, apply, store and LEF unlock)
'   bytes 6-7  value, 16 bit, big-endian: get -> the value read, set -> the value to write (the reply echoes it),
'              LEF unlock -> the LEF UID typed in MasterControl
' A reply goes from the ECU node to the requester. Requests go to CAN_BUS.destCanNode through
' Gestione_device.sendCANMessage/receiveCANMessage (PEAK, CANCOM or WiFi). Values wider than 16 bits span
' consecutive addresses (e.g. matricola_H and matricola_L).
' With TALRATIX_LOCAL_FILE set, get and set read and write that file's "address=value" lines (address and
' value decimal) in place of the bus; apply, store and LEF unlock then have nothing to do and succeed.
Module TALRATIX_CAN_COMM

    Public Const TALRATIX_CAN_ID As UInteger = &H700
    Public Const MY_NODE As Byte = 0
    Public Const BROADCAST_NODE As Byte = &HFF
    Public Const REPLY_FLAG As Byte = &H80

    Public Enum TALRATIX_CMD As Byte
        HEART_RATE = 1
        GET_VAL = 2
        SET_VAL = 3
        APPLY = 4
        STORE = 5
        LEF_UNLOCK = 6
    End Enum

    ''' <summary>"" = the bus; else the simulation (offline) file read and written in place of the bus.</summary>
    Public TALRATIX_LOCAL_FILE As String = ""

    ''' <summary>
    ''' Errore is True when no matching reply came in the timeout or the reply's status is an error; Valore is
    ''' then 0, except for an address that the local file lacks, which gives -1 (readInfo takes it as no password).
    ''' </summary>
    Public Structure TALRATIX_MSG_RESULT
        Public Errore As Boolean
        Public Valore As Integer
    End Structure

    ''' <summary>One protocol frame, decoded. A frame of another ID decodes to command 0, which is never a reply.</summary>
    Public Structure TALRATIX_MSG
        Public CMD As Byte
        Public SNODE As Byte
        Public DNODE As Byte
        Public STATUS As Byte
        Public ADDR As UShort
        Public VALUE As UShort

        ''' <summary>A reply addressed to the PC.</summary>
        Public Function isForMe() As Boolean
            Return (CMD And REPLY_FLAG) <> 0 AndAlso DNODE = MY_NODE
        End Function
    End Structure

    Public Function encodeMsg(m As TALRATIX_MSG) As TPCANMsg
        Dim tx As New TPCANMsg
        tx.ID = TALRATIX_CAN_ID
        tx.MSGTYPE = TPCANMessageType.PCAN_MESSAGE_STANDARD
        tx.LEN = 8
        tx.DATA = {m.CMD, m.SNODE, m.DNODE, m.STATUS, CByte(m.ADDR >> 8), CByte(m.ADDR And &HFF), CByte(m.VALUE >> 8), CByte(m.VALUE And &HFF)}
        Return tx
    End Function

    Public Function decodeMsg(rx As TPCANMsg) As TALRATIX_MSG
        Dim m As New TALRATIX_MSG
        If rx.ID <> TALRATIX_CAN_ID OrElse rx.LEN <> 8 OrElse rx.DATA Is Nothing OrElse rx.DATA.Length < 8 Then Return m
        m.CMD = rx.DATA(0)
        m.SNODE = rx.DATA(1)
        m.DNODE = rx.DATA(2)
        m.STATUS = rx.DATA(3)
        m.ADDR = CUShort(rx.DATA(4)) << 8 Or rx.DATA(5)
        m.VALUE = CUShort(rx.DATA(6)) << 8 Or rx.DATA(7)
        Return m
    End Function

    ''' <summary>The presence request, broadcast: every ECU on the bus answers with its node.</summary>
    Public Function getReq_HRMsg() As TALRATIX_MSG
        Return New TALRATIX_MSG With {.CMD = TALRATIX_CMD.HEART_RATE, .SNODE = MY_NODE, .DNODE = BROADCAST_NODE}
    End Function

    ''' <summary>
    ''' Reads a register. varType (the slot's "Tipo variabile" pair) shapes the 16-bit value: "0A" signed,
    ''' "07" its low byte; any other type, or none, unsigned.
    ''' </summary>
    Public Function TALRATIX_getVal(address As Integer, Optional varType As KeyValuePair(Of String, String) = Nothing, Optional timeout As Integer = 1000) As TALRATIX_MSG_RESULT
        Dim res As TALRATIX_MSG_RESULT
        If TALRATIX_LOCAL_FILE.Length > 0 Then
            res = readLocalFile(address)
        Else
            res = request(TALRATIX_CMD.GET_VAL, address, 0, timeout)
        End If
        If Not res.Errore Then
            Select Case varType.Key
                Case "0A" : If res.Valore > Short.MaxValue Then res.Valore -= &H10000
                Case "07" : res.Valore = res.Valore And &HFF
            End Select
        End If
        Return res
    End Function

    ''' <summary>
    ''' Writes a register. The value must be a whole number that the type holds ("0A" -32768..32767, "07" 0..255,
    ''' otherwise 0..65535); else nothing is sent and Errore is True.
    ''' </summary>
    Public Function TALRATIX_setVal(address As Integer, value As Object, Optional varType As KeyValuePair(Of String, String) = Nothing, Optional timeout As Integer = 1000) As TALRATIX_MSG_RESULT
        Dim v As Integer
        Dim min As Integer = If(varType.Key = "0A", Short.MinValue, 0)
        Dim max As Integer = If(varType.Key = "0A", Short.MaxValue, If(varType.Key = "07", Byte.MaxValue, UShort.MaxValue))
        If Not Integer.TryParse(CStr(value), v) OrElse v < min OrElse v > max Then Return New TALRATIX_MSG_RESULT With {.Errore = True}
        If TALRATIX_LOCAL_FILE.Length > 0 Then Return writeLocalFile(address, v And &HFFFF)
        Return request(TALRATIX_CMD.SET_VAL, address, v And &HFFFF, timeout)
    End Function

    ''' <summary>The ECU takes the values set so far into use (Applica).</summary>
    Public Function TALRATIX_apply(Optional timeout As Integer = 1000) As TALRATIX_MSG_RESULT
        Return request(TALRATIX_CMD.APPLY, 0, 0, timeout)
    End Function

    ''' <summary>The ECU stores its values in its permanent memory (Salva).</summary>
    Public Function TALRATIX_write(Optional timeout As Integer = 1000) As TALRATIX_MSG_RESULT
        Return request(TALRATIX_CMD.STORE, 0, 0, timeout)
    End Function

    ''' <summary>Unlocks the LEF whose UID is typed (MasterControl); text that is not a 16-bit number is an error.</summary>
    Public Function TALRATIX_ConfirmLef(text As String, Optional timeout As Integer = 1000) As TALRATIX_MSG_RESULT
        Dim uid As Integer
        If Not Integer.TryParse(text, uid) OrElse uid < 0 OrElse uid > UShort.MaxValue Then Return New TALRATIX_MSG_RESULT With {.Errore = True}
        Return request(TALRATIX_CMD.LEF_UNLOCK, 0, uid, timeout)
    End Function

    ''' <summary>
    ''' Sends one request to CAN_BUS.destCanNode and waits up to timeout ms for its reply. Frames that are not a
    ''' reply to the PC, or come from another node, or answer another command or address, are skipped.
    ''' With the local file (get and set go to it before this) there is nothing to send and it succeeds.
    ''' </summary>
    Private Function request(cmd As TALRATIX_CMD, address As Integer, value As Integer, timeout As Integer) As TALRATIX_MSG_RESULT
        If TALRATIX_LOCAL_FILE.Length > 0 Then Return New TALRATIX_MSG_RESULT
        Dim res As New TALRATIX_MSG_RESULT With {.Errore = True}
        Try
            Dim req As New TALRATIX_MSG With {.CMD = cmd, .SNODE = MY_NODE, .DNODE = CByte(CAN_BUS.destCanNode), .ADDR = CUShort(address), .VALUE = CUShort(value)}
            If Not sendCANMessage(encodeMsg(req)) Then Return res
            Dim sw = Stopwatch.StartNew
            While sw.ElapsedMilliseconds < timeout
                Dim rxmsg As New TPCANMsg
                If receiveCANMessage(rxmsg) Then
                    Dim rep = decodeMsg(rxmsg)
                    If rep.isForMe() AndAlso rep.SNODE = req.DNODE AndAlso rep.CMD = (req.CMD Or REPLY_FLAG) AndAlso rep.ADDR = req.ADDR Then
                        res.Errore = rep.STATUS <> 0
                        If Not res.Errore Then res.Valore = rep.VALUE
                        Return res
                    End If
                Else
                    Threading.Thread.Sleep(1)
                End If
            End While
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return res
    End Function

    Private Function readLocalFile(address As Integer) As TALRATIX_MSG_RESULT
        Dim res As New TALRATIX_MSG_RESULT With {.Errore = True, .Valore = -1}
        If Not File.Exists(TALRATIX_LOCAL_FILE) Then Return res
        For Each line In File.ReadAllLines(TALRATIX_LOCAL_FILE)
            Dim kv = line.Split("="c)
            Dim v As Integer
            If kv.Length = 2 AndAlso kv(0).Trim = CStr(address) AndAlso Integer.TryParse(kv(1).Trim, v) Then Return New TALRATIX_MSG_RESULT With {.Valore = v}
        Next
        Return res
    End Function

    Private Function writeLocalFile(address As Integer, value As Integer) As TALRATIX_MSG_RESULT
        Dim res As New TALRATIX_MSG_RESULT With {.Valore = value}
        Try
            Dim lines As New List(Of String)
            If File.Exists(TALRATIX_LOCAL_FILE) Then lines.AddRange(File.ReadAllLines(TALRATIX_LOCAL_FILE))
            Dim i = lines.FindIndex(Function(l) l.Split("="c)(0).Trim = CStr(address))
            If i >= 0 Then lines(i) = address & "=" & value Else lines.Add(address & "=" & value)
            File.WriteAllLines(TALRATIX_LOCAL_FILE, lines)
        Catch ex As Exception
            AggiornaLog(ex)
            res.Errore = True
        End Try
        Return res
    End Function

End Module
