Imports System.Reflection
Imports TALRATIX

''' <summary>The remaining screens through Form1: the password box, a tab dragged out and back, and
''' the two calculators of the Extra menu.</summary>
Public Class ScreenTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the text the answerer types into the password box; it must be set before the menu
    ''' click, because the callback reads it only once the box is on screen.
    ''' </summary>
    Private typed As String

    ' Types the password into the box that Form1 opens and confirms it; closes every other modal
    ' box the program opens and keeps its text.
    Private ReadOnly answerer As New Answerer(DialogResult.OK, Function(frm)
                                                                   ' Only a PasswordInputBox is claimed: returning
                                                                   ' False hands any other modal form back to Answerer,
                                                                   ' which answers it with OK and records its text in
                                                                   ' shown.
                                                                   Dim box = TryCast(frm, PasswordInputBox)
                                                                   If box Is Nothing Then Return False
                                                                   box.TextBoxInput.Text = typed
                                                                   ' Returning True after this click keeps Answerer
                                                                   ' from also setting a DialogResult on the box.
                                                                   box.ButtonOK.PerformClick()
                                                                   Return True
                                                               End Function)

    ''' <summary>
    ''' Runs on the UI thread because the answerer is a Windows Forms timer and Form1 lives there;
    ''' xUnit disposes the test instance after each test, so every test ends with the timer stopped.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UiThread.Run(Sub()
                         answerer.Dispose()
                         UiThread.MainForm().enableByPassword("", True)
                     End Sub)
    End Sub

    ''' <summary>
    ''' Each row is one run: granted is the expected allowService, while allowMaster must stay False
    ''' for both passwords.
    ''' </summary>
    <Theory>
    <InlineData("<SERVICE_PASSWORD>", True)>
    <InlineData("<MASTER_PASSWORD>", False)>
    Public Sub PasswordBox_GrantsServiceOnly_OnTheServicePassword(password As String, granted As Boolean)
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         typed = password
                         ' The timer is started before the click because the click shows the box
                         ' modally and returns only after it closes; the modal loop keeps ticking
                         ' the timer meanwhile.
                         answerer.Start()
                         f.InserisciPasswordToolStripMenuItem.PerformClick()
                         Assert.Equal(granted, f.allowService)
                         Assert.False(f.allowMaster)
                         If granted Then
                             Assert.Equal("Service", f.LabelAllowedRoba.Text)
                             Assert.Empty(answerer.shown)
                         Else
                             ' A refused password leaves exactly one box, answered with OK by the
                             ' answerer, and this message is its recorded text.
                             Assert.Equal({"Password sconosciuta"}, answerer.shown)
                         End If
                     End Sub)
    End Sub

    <Fact>
    Public Sub TabDraggedOut_ComesBackWhenItsWindowCloses()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         Dim page = f.TabControlMain.SelectedTab
                         ' the drop: the mouse button is up, so the page flies off into its own window
                         GetType(Control).GetMethod("OnQueryContinueDrag", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TabControlMain, {New QueryContinueDragEventArgs(0, False, DragAction.Continue)})
                         ' FindForm walks up the parents, so after the drop it yields the window
                         ' that now hosts the page.
                         Dim win = page.FindForm()
                         Assert.NotSame(f, win)
                         Assert.DoesNotContain(page, f.TabControlMain.TabPages.Cast(Of TabPage))
                         win.Close()
                         ' Closing that window must put the same page object back into the main
                         ' tab control.
                         Assert.Contains(page, f.TabControlMain.TabPages.Cast(Of TabPage))
                         Assert.Same(f, page.FindForm())
                     End Sub)
    End Sub

    <Fact>
    Public Sub LogbookExport_NamedAfterTheMinute_HeaderThenOneLinePerRow()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         Dim g = f.MetroGridLogbook
                         g.Rows.Clear()
                         g.Rows.Add("10", "5", "Motore", "Tensione bassa", "3", "80")
                         ' The export name carries the minute, so the minute is taken before and
                         ' after the click and either file is accepted; a click at 10:59:59 that
                         ' ends at 11:00:00 gives two candidates, and the one that exists is read.
                         Dim prima = Now.ToString("yyyyMMddHHmm")
                         answerer.Start()
                         ' Runs the private click handler by reflection with a Nothing sender; any
                         ' box it shows is answered with OK.
                         invoca(f, "MetroButtonExport_Click", Nothing)
                         Dim nomi = {prima, Now.ToString("yyyyMMddHHmm")}.Select(Function(n) IO.Path.Combine(Application.StartupPath, "alarmsExport", "export" & n & ".csv"))
                         Dim righe = IO.File.ReadAllLines(nomi.First(Function(n) IO.File.Exists(n)))
                         ' The first two lines are not checked: the header is the third line, the
                         ' column header texts joined by semicolons, and the single row follows
                         ' it.
                         Assert.Equal(String.Join(";", g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)), righe(2))
                         Assert.Equal("10;5;Motore;Tensione bassa;3;80", righe(3))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SpeedFactor_ComputedFromTheTypedRatioFactorAndDiameter()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         f.CalcoloSpeedFactorToolStripMenuItem.PerformClick()
                         ' The menu click shows the form's default instance without blocking,
                         ' since PerformClick returned while it is open, so the test reaches its
                         ' controls through My.Forms.
                         Dim sf = Global.TALRATIX.My.MyProject.Forms.SpeedFactor
                         Try
                             sf.RapportoPonte.Text = "41.64"
                             sf.TextBoxMassePolari.Text = "2"
                             sf.TextBoxDRuota.Text = "40"
                             ' Asserted right after each Text assignment, so the form is expected
                             ' to recompute on every text change with no button; the corrected
                             ' field shows 183 for 183.216.
                             Assert.Equal("183.216", sf.TextBoxSpeedFactor.Text)
                             Assert.Equal("183", sf.TextBoxCorreggiSpeedFactor.Text)
                             sf.RapportoPonte.Text = "x"
                             ' A non-numeric ratio replaces the result with the error text.
                             Assert.Equal("Dati errati", sf.TextBoxSpeedFactor.Text)
                         Finally
                             ' Closed in Finally so a failed assertion doesn't leave the window
                             ' open on the shared UI thread.
                             sf.Close()
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub SteeringAngle_ComputedFromTheTypedWheelbaseAndTrack()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         f.ToolStripMenuItemCalcoloAngoloDiSterzo.PerformClick()
                         Dim c = Global.TALRATIX.My.MyProject.Forms.CalcoloAngoloSterzo
                         Try
                             c.MetroTextBoxPasso.Text = "100"
                             c.MetroTextBoxCarreggiata.Text = "50"
                             Assert.Equal("75.96", c.LabelAngoloSterzataMax.Text)
                             ' The second label is twice the first: 2 × 75.96 = 151.92.
                             Assert.Equal("151.92", c.LabelAngoloSterzataMaxPer2.Text)
                         Finally
                             c.Close()
                         End Try
                     End Sub)
    End Sub
End Class
