''' <summary>
''' Form that turns an axle ratio, a pole count and a wheel figure into a speed factor. Together
''' with the motor rpm from the track bar, it also produces carriage speed, motor frequency and a
''' display speed. Input edits, track bar scrolls and changes to the corrected factor all lead into
''' RapportoPonte_TextChanged. That method recalculates every output from the current box texts and
''' the shared rpm field. On load, the ratio list comes from a settings file, which is written with
''' defaults if absent. The wheel list is read only when its file exists.
''' </summary>
Public Class SpeedFactor

    ''' <summary>
    ''' Motor rpm read by the calculation. It starts at 0, so speed and frequency stay 0 until the
    ''' bar moves.
    ''' </summary>
    Public rpm As Object = 0
    Private Sub RapportoPonte_TextChanged(sender As Object, e As EventArgs) Handles RapportoPonte.TextChanged, TextBoxDRuota.TextChanged, TextBoxMassePolari.TextChanged

        Try

            ''SEPARATORI
            '' altrimenti non fa i calcolo correttamente
            ''08-02-2016 mantis 966
            Dim p As Double
            ' Commas and dots are both turned into the separator from GetSeparator before the
            ' implicit conversion to Double. An empty or non-numeric ratio throws and lands in the
            ' Catch.
            p = RapportoPonte.Text.Replace(",", FunzioniVarie.GetSeparator).Replace(".", FunzioniVarie.GetSeparator())

            Dim massepolari As Double
            ' Empty pole-count text becomes 0 instead of a conversion error.
            massepolari = IIf(TextBoxMassePolari.Text.Replace(",", FunzioniVarie.GetSeparator).Replace(".", FunzioniVarie.GetSeparator()) <> "", TextBoxMassePolari.Text.Replace(",", FunzioniVarie.GetSeparator).Replace(".", FunzioniVarie.GetSeparator()), 0)

            Dim rr As Double
            ' Empty wheel text becomes 0. Double division by 0 does not throw, so the factor shows
            ' infinity or NaN rather than reaching the Catch.
            rr = IIf(TextBoxDRuota.Text.Replace(",", FunzioniVarie.GetSeparator).Replace(".", FunzioniVarie.GetSeparator()) <> "", TextBoxDRuota.Text.Replace(",", FunzioniVarie.GetSeparator).Replace(".", FunzioniVarie.GetSeparator()), 0)

            ' Example: p 37.86, poles 2, rr 500 gives 88·37.86·2/500 = 13.32672. Writing this text
            ' fires TextBoxSpeedFactor_TextChanged, which re-enters this method through the
            ' corrected box.
            TextBoxSpeedFactor.Text = (88 * p * massepolari) / rr
            ' END SEPARATORI

            '' CALCOLO V. CARRELLO
            Dim vc As Double = ((Me.rpm * rr * 3.14 * 60) / (100 * p)) / 1000
            ' Example: rpm 3000, rr 500, p 37.86 gives 3000·500·3.14·60/(100·37.86)/1000 ≈ 74.64.
            TextboxVelocitàCarrello.Text = vc

            '' CALCOLO frequenza motore
            Dim fr As Double = (rpm * massepolari) / 60
            ' Example: 3000 rpm with 2 poles gives 100.
            LabelHzMotore.Text = Math.Round(fr, 2)

            '' CALCOLO VELOCITA' DISPLAY
            Dim vd As Double = (10 * (fr / CDbl(TextBoxCorreggiSpeedFactor.Text)))
            ' Uses the corrected factor, not the computed one. For instance, 10·(100/13) ≈ 76.92.
            ' An empty corrected box makes CDbl throw.
            LabelVelocitaDisplay.Text = Val(Math.Round(vd, 2))

        Catch ex As Exception
            ' Outputs not reached before the failure keep their previous text.
            TextBoxSpeedFactor.Text = Language.mui.Get_String_From_Tag("TAG155", "Dati errati")
        End Try

    End Sub

    Private Sub ListBoxRapportiPonte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxRapportiPonte.SelectedIndexChanged

        If Not IsNothing(sender.selecteditem) Then

            Dim listaraprtipont() As String = sender.selecteditem.split(":")
            ' Keeps the text after the last colon, so "name RR: 1:37.860" gives 37.860.
            If listaraprtipont.Length >= 1 Then RapportoPonte.Text = listaraprtipont(listaraprtipont.Length - 1)

        End If
    End Sub

    Private Sub ListBoxDiametroRuota_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxDiametroRuota.SelectedIndexChanged

        If Not IsNothing(sender.selecteditem) Then
            Dim dr() As String = sender.selecteditem.split(" ")
            ' Keeps the second-to-last space-separated word. Lines with fewer than two words are
            ' ignored.
            If dr.Length >= 2 Then TextBoxDRuota.Text = dr(dr.Length - 2)

        End If

    End Sub
    Private Sub SpeedFactor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Form1.io.Icon
        Language.mui.Load_Traduzioni(Me, Language.lingua, Language.ShowTags)


        ' Defaults are written only when the file is missing, so edits to it persist. StreamWriter
        ' throws if the Sett folder does not exist.
        If Not IO.File.Exists(Application.StartupPath & "\Sett\rrs.list") Then

            Using objwrite As New System.IO.StreamWriter(Application.StartupPath & "\Sett\rrs.list")
                objwrite.Write("ARK2740045 RR: 1:37.860" & vbNewLine &
                               "ARK2740068 RR: 1:26.670" & vbNewLine &
                               "ARK2740058 RR: 1:37.860" & vbNewLine &
                               "ARK2740033 RR: 1:45.430" & vbNewLine &
                               "ARK2740034 RR: 1:45.430" & vbNewLine &
                               "ARK2740063 RR: 1:61.980" & vbNewLine &
                               "ARK3701101 RR: 1:50.850" & vbNewLine &
                               "ARK3701102 RR: 1:68.070" & vbNewLine &
                               "ARK3711001 RR: 1:101.520" & vbNewLine &
                               "ARK2740070 RR: 1:87.990" & vbNewLine &
                               "ARK2740072 RR: 1:61.980" & vbNewLine &
                               "ARK2740073 RR: 1:61.980" & vbNewLine &
                               "ARK2660000 RR: 1:41.640"
                               )
            End Using
        End If

        ListBoxRapportiPonte.Items.Clear()

        Using objreader As New System.IO.StreamReader(Application.StartupPath & "\Sett\rrs.list")
            Do While objreader.EndOfStream = False
                ListBoxRapportiPonte.Items.Add(objreader.ReadLine())
            Loop
        End Using

        ' Without dr.list, the wheel list keeps whatever items it already had.
        If IO.File.Exists(Application.StartupPath & "\Sett\dr.list") Then
            ListBoxDiametroRuota.Items.Clear()
            Using objreader As New System.IO.StreamReader(Application.StartupPath & "\Sett\dr.list")
                Do While objreader.EndOfStream = False
                    ListBoxDiametroRuota.Items.Add(objreader.ReadLine())
                Loop
            End Using
        End If

    End Sub

    Private Sub MetroTrackBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles MetroTrackBar1.Scroll

        ' The calculation reads the rpm field, not the bar, so the field must be set first.
        rpm = MetroTrackBar1.Value
        LabelRpmMotore.Text = rpm
        RapportoPonte_TextChanged(sender, e)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxLimitRpm.CheckedChanged

        If MetroTextBoxRpmTargaMT.Text = "" Then Exit Sub

        If CheckBoxLimitRpm.Checked Then
            ' The rated rpm typed by the user becomes the ceiling, and a higher current value is
            ' pulled down and recalculated. Unchecking restores 6000 without moving the value.
            MetroTrackBar1.Maximum = Val(MetroTextBoxRpmTargaMT.Text)
            If MetroTrackBar1.Value >= MetroTrackBar1.Maximum Then
                MetroTrackBar1.Value = MetroTrackBar1.Maximum
                rpm = MetroTrackBar1.Value
                LabelRpmMotore.Text = rpm
                RapportoPonte_TextChanged(sender, e)
            End If
        Else
            MetroTrackBar1.Maximum = 6000
        End If

    End Sub

    ''' <summary>
    ''' Runs on every text change, so the limit follows edits to the rated rpm.
    ''' </summary>
    Private Sub MetroTextBoxRpmTargaMT_Click(sender As Object, e As EventArgs) Handles MetroTextBoxRpmTargaMT.TextChanged
        CheckBox1_CheckedChanged(sender, e)
    End Sub

    Private Sub TextBoxSpeedFactor_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSpeedFactor.TextChanged
        ' Example: 13.32672 becomes 13. Text that Val cannot read becomes 0.
        TextBoxCorreggiSpeedFactor.Text = Math.Round(Val(TextBoxSpeedFactor.Text))
    End Sub

    Private Sub TextBoxCorreggiSpeedFactor_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCorreggiSpeedFactor.TextChanged
        ' The loop ends because recomputing writes the same speed factor text, which raises no
        ' further TextChanged.
        RapportoPonte_TextChanged(sender, e)
    End Sub
End Class
