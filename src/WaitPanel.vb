''' <summary>
''' The "please wait" panel of a form: a message, two progress bars (the current step and the
''' total) and a STOP button that sets Form1.StopLoad, the flag that the long loops read.
''' </summary>
Module WaitPanel

    Public Class PleaseWaitPanel
        Public ReadOnly panel As Panel
        Public ReadOnly label As Control
        Public ReadOnly barCurrent As ProgressBar
        Public ReadOnly barTotal As ProgressBar

        Public Sub New(pwp As Panel)
            panel = pwp
            label = pwp.Controls("LabelPWP_msg")
            barCurrent = pwp.Controls("ProgressBarPWP_current")
            barTotal = pwp.Controls("ProgressBarPWP_total")
            Dim stopButton = pwp.Controls("ButtonPWP_stop")
            If stopButton IsNot Nothing Then AddHandler stopButton.Click, Sub() If Form1.io IsNot Nothing Then Form1.io.StopLoad = True
        End Sub
    End Class

    Private current As PleaseWaitPanel

    ''' <summary>Makes pwp the panel that showWait and disposeWait use.</summary>
    Public Sub initPWP(pwp As Panel)
        current = New PleaseWaitPanel(pwp)
    End Sub

    ''' <summary>Shows the panel with msg; a bar whose max is not positive is hidden, marquee
    ''' makes the current bar run without a value.</summary>
    Public Sub showWait(msg As String, value As Long, max As Long, valueTotal As Long, maxTotal As Long, marquee As Boolean)
        If current Is Nothing Then Return
        If current.label IsNot Nothing Then current.label.Text = msg
        setBar(current.barCurrent, value, max, marquee)
        setBar(current.barTotal, valueTotal, maxTotal, False)
        current.panel.Visible = True
        current.panel.BringToFront()
        current.panel.Refresh()
    End Sub

    Private Sub setBar(bar As ProgressBar, value As Long, max As Long, marquee As Boolean)
        If bar Is Nothing Then Return
        bar.Style = IIf(marquee, ProgressBarStyle.Marquee, ProgressBarStyle.Continuous)
        bar.Visible = marquee OrElse max > 0
        If max > 0 Then
            bar.Maximum = max
            bar.Value = Math.Max(0, Math.Min(value, max))
        End If
    End Sub

    ''' <summary>Hides the panel; resetStop clears Form1.StopLoad, doEvents lets the form repaint.</summary>
    Public Sub disposeWait(resetStop As Boolean, doEvents As Boolean)
        If current IsNot Nothing Then current.panel.Visible = False
        If resetStop AndAlso Form1.io IsNot Nothing Then Form1.io.StopLoad = False
        If doEvents Then Application.DoEvents()
    End Sub
End Module
