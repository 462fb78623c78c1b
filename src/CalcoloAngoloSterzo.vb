' Computes the speeds of a cart's two drive wheels from its wheelbase, track, input RPM and
' steering angle, and shows them in two labels. A timer recalculates on every tick. Each result
' goes to setSmoothValue, which starts a background task that steps the label text toward the new
' value and first cancels any task still running for that label. The background steps reach the
' labels through SetControlText, which moves the update onto the form's thread. The trackbar and
' the angle textbox mirror each other, and editing the wheelbase or track refreshes the
' maximum-angle labels.
Imports MetroFramework

Public Class CalcoloAngoloSterzo
    ''' <summary>
    ''' Each entry is Object() {target control, Task, CancellationTokenSource}; Find and
    ''' smoothTask(2) rely on this order. setSmoothValue is the only place that adds entries, and it
    ''' removes any previous one first, so there is at most one entry per control.
    ''' </summary>
    Dim smoothValueSetTargets As New List(Of Object())
    ''' <summary>
    ''' Running value that the two button handlers move by 100 and animate into the right label.
    ''' </summary>
    Dim curr = 0

    ''' <summary>
    ''' Applies the shared style and the translations, then sets the watermarks from the same tag
    ''' lookup.
    ''' </summary>
    Private Sub CalcoloAngoloSterzo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = MetroStyleManager
        FunzioniVarie.cloneFormStyle(Me)
        mui.Load_Traduzioni(Me, lingua, ShowTags)

        loadPlaceholders()
    End Sub
    Sub loadPlaceholders()
        MetroTextBoxPasso.WaterMark = Language.mui.Get_String_From_Tag("TAG285", "Inserisci il passo del carrello...")
        MetroTextBoxCarreggiata.WaterMark = Language.mui.Get_String_From_Tag("TAG286", "Inserisci la carreggiata del carrello...")
        MetroTextBoxVelocitaIngresso.WaterMark = Language.mui.Get_String_From_Tag("TAG287", "Inserisci la velocità in ingresso (RPM)")
        MetroTextBoxAngoloSterzo.WaterMark = Language.mui.Get_String_From_Tag("TAG288", "Angolo di sterzata (gradi)")
    End Sub

    ''' <summary>
    ''' Both comma and dot become the value returned by GetSeparator, so either mark is accepted as
    ''' the decimal point. Text that is not numeric, or any exception such as a missing text member,
    ''' gives 0.
    ''' </summary>
    Function castStringValue(tb) As Double
        Try
            Dim tbTempValue As Object = tb.text.Replace(",", GetSeparator).Replace(".", GetSeparator)
            If Not IsNumeric(tbTempValue) Then
                tbTempValue = 0
            End If
            Return tbTempValue
        Catch
            Return 0
        End Try
    End Function

    Private Sub calcolaValori()
        Dim passo As Single
        Dim carreggiata As Single
        Dim velocitaIngresso As Integer
        Dim angoloVolante As Single
        Dim angoloVolanteAssoluto As Single
        ' If the RPM text does not convert to Integer, the empty Catch skips the remaining lines,
        ' so the RPM and the angle stay 0 while wheelbase and track keep their parsed values.
        Try
            passo = castStringValue(MetroTextBoxPasso)
            carreggiata = castStringValue(MetroTextBoxCarreggiata)
            velocitaIngresso = MetroTextBoxVelocitaIngresso.Text
            angoloVolante = castStringValue(MetroTextBoxAngoloSterzo)
            angoloVolanteAssoluto = Math.Abs(angoloVolante)

        Catch
        End Try
        Try
            'in gradi
            Dim angoloVolanteAssolutoEvaluated As Double = IIf(angoloVolanteAssoluto > 90, 90, angoloVolanteAssoluto)

            ' 0.017453292519 converts degrees to radians. With a wheelbase of 100 and an angle of
            ' 45°, this gives 0.785 rad, M = tan·100 = 100 and O ≈ 141.4.
            Dim angoloRuoteMotrici As Double = 0.017453292519 * (90 - angoloVolanteAssolutoEvaluated)
            Dim M As Double = Math.Tan(angoloRuoteMotrici) * passo
            Dim O As Double = Math.Sqrt((M ^ 2) + (passo ^ 2))


            Dim velocitaAngolare As Double = 0
            ' At a 0° angle, M is very large but finite, so both wheels come out close to the
            ' input speed. O is only 0 when the wheelbase is 0; in that case velocitaAngolare stays 0 and both
            ' wheels show 0.
            If O > 0 Then
                velocitaAngolare = velocitaIngresso / O
            End If

            ' With input 1000 and track 50, velocitaAngolare ≈ 7.07, so the inner wheel is 75 × 7.07 ≈ 530 and
            ' the outer is 125 × 7.07 ≈ 884. At 90° M is 0, so the inner value is negative.
            Dim RpmSinistra As Double = (M - (carreggiata / 2)) * velocitaAngolare
            Dim RpmDestra As Double = (M + (carreggiata / 2)) * velocitaAngolare

            ' A negative angle keeps the formulas' left/right assignment. Zero or a positive angle
            ' swaps them, so the inner value shows on the right label. Both Double results are
            ' converted to Integer by the parameter type.
            If angoloVolante < 0 Then
                setSmoothValue(LabelRuotaSinistra, RpmSinistra, 10)
                setSmoothValue(LabelRuotaDestra, RpmDestra, 10)
            Else
                setSmoothValue(LabelRuotaSinistra, RpmDestra, 10)
                setSmoothValue(LabelRuotaDestra, RpmSinistra, 10)
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The shared ECHOLOG flag is saved, forced off for the shared log call, and then put back, so
    ''' callers elsewhere see it unchanged.
    ''' </summary>
    Sub AggiornaLog(ex As Exception)
        Dim tmpECHOLOG As Boolean = FunzioniVarie.ECHOLOG
        If FunzioniVarie.ECHOLOG Then
            MetroFramework.MetroMessageBox.Show(Me, ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If
        FunzioniVarie.ECHOLOG = False
        FunzioniVarie.AggiornaLog(ex)
        FunzioniVarie.ECHOLOG = tmpECHOLOG
    End Sub
    ''' <summary>
    ''' Recalculating on every tick means input changes take effect without a button. Each tick also
    ''' restarts both label animations.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick

        calcolaValori()
    End Sub

    Public Sub setSmoothValue(target As Object, value As Integer, Optional stepMilliseconds As Integer = 10)
        ' Matches by reference on element 0, so each control has its own animation.
        Dim smoothTask = smoothValueSetTargets.Find(Function(x) x(0) Is target)

        If smoothTask IsNot Nothing Then
            Dim cancelToken As System.Threading.CancellationTokenSource = smoothTask(2)
            cancelToken.Cancel()
            smoothValueSetTargets.Remove(smoothTask)
        End If

        Dim cancelTokenSource As New System.Threading.CancellationTokenSource()
        Dim cancelToken2 As System.Threading.CancellationToken = cancelTokenSource.Token

        ' The task ends without touching the label if the label's current text does not convert to
        ' Integer.
        Dim t As New Task(Sub()
                              Dim valoreCorrente As Integer
                              Try
                                  Dim testoCorrente As String = target.Text
                                  valoreCorrente = testoCorrente
                              Catch
                                  Exit Sub
                              End Try
                              Dim countUpAction = Sub(ByRef cval, countUp)

                                                      'Add cancel support and throw exception upon cancel. This will allow to quit the task immediately
                                                      cancelToken2.ThrowIfCancellationRequested()

                                                      'Count faster if difference is big
                                                      Dim vStep = 1


                                                      ' The step size comes from the distance between the
                                                      ' absolute values. From 530 to 884 the label goes
                                                      ' 630, 730, 830 in steps of 100, then 840 to 880 in
                                                      ' steps of 10, then 881 to 884 in steps of 1.
                                                      Dim vDiff As Integer = Math.Abs(target.Text) - Math.Abs(value)

                                                      Dim iCountCoefficient = IIf(countUp, 1, -1)

                                                      vDiff = Math.Abs(vDiff)

                                                      If vDiff > 10 Then
                                                          vStep = 10
                                                      End If
                                                      If vDiff > 100 Then
                                                          vStep = 100
                                                      End If

                                                      ' cval is ByRef, so this update reaches
                                                      ' valoreCorrente and drives the While loops below.
                                                      cval += vStep * iCountCoefficient
                                                      SetControlText(target, cval)
                                                      Wait(stepMilliseconds, False)
                                                  End Sub



                              ' Only one of the two loops runs. If the value already equals the
                              ' text, neither runs.
                              While valoreCorrente < value
                                  countUpAction(valoreCorrente, True)
                              End While
                              While valoreCorrente > value
                                  countUpAction(valoreCorrente, False)
                              End While


                          End Sub, cancelToken2)

        ' The entry is added after the task starts, so a later call can find it and cancel it.
        t.Start()

        smoothValueSetTargets.Add(New Object() {target, t, cancelTokenSource})
    End Sub

    Private Delegate Sub SetControlTextDelegate(aControl As Control, text As String)

    ' The SetControlText method implements the delegate.
    Private Sub SetControlText(aControl As Object, someText As String)

        ' InvokeRequired compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If (aControl.InvokeRequired) Then
            ' Invoke blocks the background task until the UI thread has set the text. This is why
            ' the next step reads the updated text.
            Dim del As New SetControlTextDelegate(AddressOf SetControlText)
            Invoke(del, New Object() {aControl, someText})
        Else
            aControl.Text = someText
        End If

    End Sub

    ''' <summary>
    ''' Each click restarts the right label's animation toward the new curr.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        curr += 100
        setSmoothValue(LabelRuotaDestra, curr, 10)
    End Sub 'Button1_Click

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        curr -= 100
        setSmoothValue(LabelRuotaDestra, curr, 10)
    End Sub


    Private Sub MetroTrackBarSterzatura_Scroll(sender As Object, e As ScrollEventArgs) Handles MetroTrackBarSterzatura.Scroll


        ' The textbox handler writes back to the trackbar only while the textbox has focus, so
        ' this assignment does not loop back.
        MetroTextBoxAngoloSterzo.Text = sender.value
    End Sub

    Private Sub PassoCarreggiata_TextChanged(sender As Object, e As EventArgs) Handles MetroTextBoxPasso.TextChanged, MetroTextBoxCarreggiata.TextChanged
        Dim passo_Convalidato As Double = castStringValue(MetroTextBoxPasso)
        Dim carreggiata_Convalidata As Double = castStringValue(MetroTextBoxCarreggiata)
        Dim semiCarreggiata As Double = carreggiata_Convalidata / 2

        ' Wheelbase 100 and track 50 give atan(0.25) ≈ 14.04°, a maximum of 75.96 and a doubled
        ' value of 151.92. A wheelbase of 0 with a nonzero track divides to Infinity, atan gives
        ' 90°, and the maximum becomes 0.
        Dim arcTan As Double = Math.Atan(semiCarreggiata / passo_Convalidato)

        Dim arcTan_Gradi As Double = arcTan / 0.017453292519

        Dim sterzatura90 As Double = 90 - arcTan_Gradi


        LabelAngoloSterzataMax.Text = Math.Round(sterzatura90, 2)
        ' The text is converted back to a number, so the doubled value is computed from the
        ' rounded figure.
        LabelAngoloSterzataMaxPer2.Text = LabelAngoloSterzataMax.Text * 2
    End Sub

    Private Sub MetroTextBoxAngoloSterzo_TextChanged(sender As Object, e As EventArgs) Handles MetroTextBoxAngoloSterzo.TextChanged
        If MetroTextBoxAngoloSterzo.ContainsFocus Then
            Dim valoreImmesso = castStringValue(sender)
            ' Values outside Minimum..Maximum are ignored. Values inside are converted to the
            ' trackbar's integer Value.
            If valoreImmesso >= MetroTrackBarSterzatura.Minimum AndAlso valoreImmesso <= MetroTrackBarSterzatura.Maximum Then
                MetroTrackBarSterzatura.Value = valoreImmesso
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clicking the tile or the doubled-value label copies that label's text.
    ''' </summary>
    Private Sub MetroTile3_Click(sender As Object, e As EventArgs) Handles MetroTile3.Click, LabelAngoloSterzataMaxPer2.Click
        Clipboard.SetText(LabelAngoloSterzataMaxPer2.Text)

        MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG299", "Valore copiato negli appunti"))
    End Sub
End Class
