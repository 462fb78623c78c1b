''' <summary>
''' A dialog that takes a license key and company contact details, checks them locally and passes
''' them to sec.activateLicense for activation. On load it sets up the wait panel and applies the
''' translated UI texts. Clicking activate runs both checks in order, locks the input panel, shows a
''' wait message and makes the call with a callback. The callback unlocks the panel, removes the
''' wait message and closes with OK unless the status is "KO". An exception closes the dialog with
''' Abort and logs the error.
''' </summary>
Public Class RegistraLicenza

    Private Sub RegistraLicenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            WaitPanel.initPWP(PanelPWP)
            Language.mui.Load_Traduzioni(Me, Language.lingua, Language.ShowTags)
        Catch

        End Try

    End Sub

    Private Sub ButtonAttivaLicenza_Click(sender As Object, e As EventArgs) Handles ButtonAttivaLicenza.Click
        Try

            ' Each check shows its own message and stops the click, so the user fixes one field at
            ' a time before anything is sent.
            If Not checkLicenzaText(TextBoxLicenza.Text) Then Exit Sub
            If Not checkRagSoc(TextBoxSC_NOME.Text) Then Exit Sub

            ' Locking the panel blocks a second submit while activation is pending; only the
            ' callback unlocks it.
            Me.Panel1.Enabled = False

            Try
                WaitPanel.showWait(Language.mui.Get_String_From_Tag("TAG82", "Verifica dei dati in corso..."), -1, -1, -1, -1, False)
                ' DoEvents lets the wait message paint before the activation call starts.
                Application.DoEvents()
            Catch

            End Try

            sec.activateLicense(TextBoxLicenza.Text, TextBoxSC_NOME.Text, TextBoxSC_REFERENTE_NOME.Text, TextBoxSC_TEL_REFERENTE.Text, Function(st_op As String)

                                                                                                                                          ' Invoke moves the UI changes onto the form's
                                                                                                                                          ' thread, and the handle check skips them if there
                                                                                                                                          ' is no window handle to invoke on.
                                                                                                                                          If Me.IsHandleCreated Then Me.Invoke(Sub()
                                                                                                                                                                                   Me.Panel1.Enabled = True
                                                                                                                                                                                   WaitPanel.disposeWait(False, False)
                                                                                                                                                                                   ' Any status other than "KO" counts as success; on
                                                                                                                                                                                   ' "KO" the dialog stays open so the data can be
                                                                                                                                                                                   ' corrected.
                                                                                                                                                                                   If st_op <> "KO" Then
                                                                                                                                                                                       Me.DialogResult = DialogResult.OK
                                                                                                                                                                                       Me.Close()
                                                                                                                                                                                   End If
                                                                                                                                                                               End Sub)

                                                                                                                                          Return ""
                                                                                                                                      End Function)
        Catch ex As Exception
            ' The dialog is closed first, then the error is logged.
            Me.DialogResult = DialogResult.Abort
            Me.Close()
            FunzioniVarie.AggiornaLog(ex)
        End Try
    End Sub

    Function checkLicenzaText(ByVal lic As String)
        Dim lic1 = lic

        ' The key must be exactly 25 characters with nothing left once letters and digits are
        ' removed, so "ABCDE12345FGHIJ67890KLMNO" passes and a key containing hyphens fails.
        If lic.Length <> 25 Or System.Text.RegularExpressions.Regex.Replace(lic1, "[a-zA-Z0-9]", "").Length > 0 Then
            MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG83", "Formato della chiave di licenza non valido"))
            Return False
        Else
            Return True
        End If

    End Function

    Function checkRagSoc(ByVal nome As String)
        ' Lowercasing makes the blacklist checks case-insensitive, so "ABCD Srl" is rejected by
        ' the "abcd" prefix and "Acme" fails at four characters.
        nome = nome.ToLower

        If nome.Length < 5 Or nome.Equals("abc") Or nome.Equals("123") Or nome.StartsWith("12345") Or nome.StartsWith("abcd") _
            Then
            MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG84", "Ragione Sociale non valida"))
            Return False
        Else
            Return True
        End If

    End Function

End Class
