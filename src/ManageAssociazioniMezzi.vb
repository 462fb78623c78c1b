''' <summary>
''' Lets the user choose which vehicle models belong to the current group. On load, the models
''' already associated are checked. The save button copies the checked names into associati, and the
''' other button refills associati with the list captured at load, so after closing associati holds
''' either the new choice or the starting one.
''' </summary>
Public Class ManageAssociazioniMezzi

    Public associati As New List(Of String)

    Public associati_exit As New List(Of String)


    Private Sub ManageAssociazioniMezzi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The localized tag supplies the pipe-separated model names, and the literal is the
        ' fallback list.
        Dim mezzi As String = Language.mui.Get_String_From_Tag("TAG182", "N/A|AC MVC|AC HVC|ACL MVC|ACL HVC|RH MVC|RH HVC|RH-SBE MVC|RH-SBE HVC|DH MVC|DH HVC|CH MVC|CH HVC|FT-EL HVC|AC HVC 2uC|AC MVC 2uC|CH_D5 MVC EASY|AC HVC BLE|DH_D4  MVC|DH_D4 HVC|CH_D4 MVC|CH_D4 HVC|DH_V5  MVC|DH_V5 HVC|CH_V5 MVC|CH_V5 HVC")
        Modelli.DataSource = mezzi.Split("|"c)
        Dim associatiCorrenti As Object = Slot_manager.getCurrentAssociati
        associati_exit = associatiCorrenti
        LabelGruppoMngAssociazione.Text = Slot_manager.getCurrentGroupTag
        For Each a As Object In associatiCorrenti
            ' Associated names missing from the list return -1 and stay unchecked without any
            ' warning.
            Dim listItemIndex As Integer = Modelli.Items.IndexOf(a)
            If listItemIndex > -1 Then
                Try
                    Modelli.SetItemCheckState(listItemIndex, CheckState.Checked)
                    Modelli.SetItemChecked(listItemIndex, True)
                Catch ex As Exception
                    MsgBox("Attenzione : Manca il modello " + a + ". Qualsiasi salvataggio potrebbe comportare perdite di dati.")
                End Try
            End If
        Next


    End Sub

    Private Sub MetroButtonSalvaModelliScelti_Click(sender As Object, e As EventArgs) Handles MetroButtonSalvaModelliScelti.Click
        associati.Clear()
        ' Only checked entries are kept, in list order.
        For Each c As Object In (Modelli.CheckedItems)
            associati.Add(c.ToString)
        Next
        Me.Close()

    End Sub

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        associati.Clear()
        ' Restores the associations as they were when the form loaded.
        For Each c As String In (associati_exit)
            associati.Add(c)
        Next
        Me.Close()
    End Sub
End Class
