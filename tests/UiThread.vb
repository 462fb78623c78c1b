Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one long-lived UI thread with a message loop, as the program runs: the
''' forms' default instances (My.Forms) belong to the thread that uses them, so every test that
''' touches a form goes through UiThread.Run.
''' </summary>
Public Module UiThread
    Private ReadOnly ready As New ManualResetEventSlim(False)
    Private host As Control

    Private Sub start()
        If host IsNot Nothing Then Return
        Dim t As New Thread(Sub()
                                host = New Control()
                                host.CreateControl()
                                Dim h = host.Handle
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.Wait()
    End Sub

    Public Sub Run(action As Action)
        start()
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The main window as MyApplication creates it, loaded once.</summary>
    Public Function MainForm() As TALRATIX.Form1
        Dim f = TALRATIX.Form1.getInstance()
        If Not f.Visible Then f.Show()
        Return f
    End Function
End Module
