' Listens for UDP datagrams on port 55555 for up to 20 seconds on a background worker and lists
' each sender's address with a fixed slice of its payload in a grid. The worker passes each result
' to the UI thread through ProgressChanged. A UI timer drives the progress bar from the shared
' stopwatch and starts the scan again when the window has run out. Double-clicking a row with a
' valid address passes it to Form1.pushWACIPHistory and closes the form with OK.
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Text

Public Class RemoteSearch
    Dim BW As BackgroundWorker = New BackgroundWorker
    ''' <summary>
    ''' The worker loop and TimerPB both read this stopwatch: it bounds the scan window, positions
    ''' the progress bar, and a zero reading makes the timer start a scan.
    ''' </summary>
    Private wt4RW As New Diagnostics.Stopwatch     'Timer per task pesanti
    Public Sub RicercaWifi()
        Try
            ' If another socket already holds the port, the outer Catch ends the scan quietly.
            Dim RcvC As New UdpClient(55555)
            Dim RcvE As New System.Net.IPEndPoint(System.Net.IPAddress.Any, 55555)

            wt4RW.Reset()
            wt4RW.Start()

            While wt4RW.ElapsedMilliseconds < 20000
                If Me.Visible = False Then Exit While
                Application.DoEvents()
                ' Polling Available instead of blocking on Receive lets the loop keep checking the
                ' time limit and the Visible flag.
                If (RcvC.Available > 0) Then
                    Try
                        System.Threading.Thread.Sleep(10)

                        Dim recv As Byte() = RcvC.Receive(RcvE)

                        Dim msgx As String
                        ' A datagram shorter than 91 bytes makes GetString throw, and the inner
                        ' Catch drops it without ending the loop.
                        msgx = Encoding.UTF8.GetString(recv, 60, 31)

                        ' Address and text are joined with "$" so that one string reaches the UI
                        ' thread, where AggiungiWifiToLB splits it again.
                        Me.BW.ReportProgress(0, RcvE.Address.ToString() & "$" & msgx)
                    Catch ex As Exception

                    End Try
                End If
            End While
            RcvC.Close()
            wt4RW.Stop()

        Catch ex As Exception

        End Try

    End Sub
    Public Sub AggiungiWifiToLB(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Try
            If Me.Visible = False Then Exit Sub
            Dim SS As String = e.UserState.ToString

            Dim SST() As String = SS.Split("$")



            ' If the payload itself contains "$", only the text before it is kept, because later
            ' pieces are ignored.
            Dim Fn As String = SST(1)


            ' Rows are keyed by address, so a repeat sender updates its text in place instead of
            ' adding a second row.
            For i = 0 To DGWSocket.Rows.Count - 1
                If DGWSocket.Rows(i).Cells(0).Value = SST(0) Then
                    DGWSocket.Rows(i).Cells(1).Value = Fn
                    Exit Sub
                End If
            Next

            DGWSocket.Rows.Add(SST(0), Fn)
            Application.DoEvents()


        Catch ex As Exception

        End Try
    End Sub
    Private Sub RemoteSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        BW.WorkerReportsProgress = True
        AddHandler BW.DoWork, AddressOf RicercaWifi
        AddHandler BW.ProgressChanged, AddressOf AggiungiWifiToLB
        BW.RunWorkerAsync()

        PBTimeEllapsed.Value = 0
        ' ElapsedMilliseconds / 100 maps the 20000 ms window onto 0 to 200, so 7500 ms shows 75.
        PBTimeEllapsed.Maximum = 200
    End Sub

    Private Sub TimerPB_Tick(sender As Object, e As EventArgs) Handles TimerPB.Tick
        Try
            PBTimeEllapsed.Value = wt4RW.ElapsedMilliseconds / 100
        Catch ex As Exception

        End Try

        Try
            ' Starts another scan once the window has passed or while the stopwatch still reads
            ' zero.
            If wt4RW.ElapsedMilliseconds >= 20000 Or wt4RW.ElapsedMilliseconds = 0 Then
                BW.Dispose()
                BW.RunWorkerAsync()

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub RemoteSearch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            wt4RW.Reset()

            BW.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGWSocket_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGWSocket.CellDoubleClick
        Try

            ' Header double-clicks give a RowIndex of -1 and are ignored.
            If e.RowIndex >= 0 AndAlso e.RowIndex < DGWSocket.Rows.Count Then
                Dim val As Object = DGWSocket.Rows(e.RowIndex).Cells(0).Value
                If Not IsNothing(val) AndAlso IsAddressValid(val.ToString) Then
                    Form1.pushWACIPHistory(val.ToString)
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Else
                    MsgBox("", MsgBoxStyle.Critical)
                End If

            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub
End Class
