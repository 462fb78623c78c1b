''' <summary>
''' Check for updates, installer download and remote support download.
''' The update server is a plain folder served over HTTP; its base address is My.Settings.UpdateServerUrl.
''' Layout of the folder:
'''   version.txt         the newest version on its first line, four numbers as Application.ProductVersion ("1.1.0.0")
'''   changelog.txt       the changes, newest first; each version starts with a header line "1.1.0.0 -->" followed by
'''                       its lines (ChangeLogViewer.setChangelogText shows from the top down to the running version's header)
'''   TALRATIX_setup.exe  the installer of the version in version.txt, downloaded into tmpdownload and started
'''   Supremo.exe         the remote support program, downloaded into Form1.SupportLocalDir and started by
'''                       Form1.TeamViewerToolStripMenuItem_Click
''' </summary>
Module updater
    Friend Const UPD_VERSION_FILE As String = "version.txt"
    Friend Const UPD_CHANGELOG_FILE As String = "changelog.txt"
    Friend Const UPD_INSTALLER_FILE As String = "TALRATIX_setup.exe"
    Friend Const UPD_SUPPORT_FILE As String = "Supremo.exe"
    ' Short, so that the quiet check at start does not hold up Form1_Load when nothing answers.
    Const UPD_TIMEOUT_MS As Integer = 3000

    ''' <summary>
    ''' remoteSupport: downloads the support program and lets Form1 start it (or report the failure).
    ''' Otherwise checks for a newer version: when there is one, ChangeLogViewer shows the changes and
    ''' "Installa ora" downloads the installer into tmpdownload and starts it. showResult tells the user
    ''' that the program is up to date or that the check failed; without it those cases stay quiet.
    ''' The menu item "Cerca aggiornamenti" is enabled once a check is done.
    ''' </summary>
    Public Sub doUpdateDownloadTask(showResult As Boolean, remoteSupport As Boolean)
        Dim main As Form1 = Form1.getInstance()
        Dim mui = Language.mui
        main.CercaAggiornamentiToolStripMenuItem.Enabled = False
        Try
            If remoteSupport Then
                Try
                    scaricaFile(UPD_SUPPORT_FILE, Form1.SupportLocalDir)
                Catch ex As Exception
                    logMuto(ex)
                End Try
                ' Both arguments Nothing: starts what was downloaded, or reports that the download failed.
                main.TeamViewerToolStripMenuItem_Click(Nothing, Nothing)
                Exit Sub
            End If

            Dim nuovaVersione As String = leggiTesto(UPD_VERSION_FILE).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)(0).Trim()
            If piuRecente(nuovaVersione, versioneSoftware) Then
                Dim changelog As String() = leggiTesto(UPD_CHANGELOG_FILE).Replace(vbCr, "").Split(vbLf)
                ChangeLogViewer.setChangelogText(versioneSoftware, nuovaVersione, changelog, mui)
                If ChangeLogViewer.ShowDialog() = DialogResult.OK Then
                    Process.Start(scaricaFile(UPD_INSTALLER_FILE, tmpDownDir))
                End If
            ElseIf showResult Then
                MetroFramework.MetroMessageBox.Show(main, mui.Get_String_From_Tag("TAG53", "Il software è aggiornato all'ultima versione disponibile"))
            End If
        Catch ex As Exception
            logMuto(ex)
            WaitPanel.disposeWait(False, False)
            If showResult Then MetroFramework.MetroMessageBox.Show(main, mui.Get_String_From_Tag("TAG54", "Verifica o installazione degli aggiornamenti non riuscita"))
        Finally
            WaitPanel.disposeWait(False, False)
            main.Enabled = True
            main.CercaAggiornamentiToolStripMenuItem.Enabled = True
        End Try
    End Sub

    ''' <summary>Writes ex to the log file only: the callers tell the user themselves, or stay quiet.</summary>
    Private Sub logMuto(ex As Exception)
        Dim eco As Boolean = ECHOLOG
        ECHOLOG = False
        AggiornaLog(ex)
        ECHOLOG = eco
    End Sub

    Private Function apriRisposta(nome As String) As Net.WebResponse
        Dim req = CType(Net.WebRequest.Create(New Uri(New Uri(My.Settings.UpdateServerUrl), nome)), Net.HttpWebRequest)
        req.Timeout = UPD_TIMEOUT_MS
        req.ReadWriteTimeout = UPD_TIMEOUT_MS
        Return req.GetResponse()
    End Function

    Private Function leggiTesto(nome As String) As String
        Using risp = apriRisposta(nome), sr As New IO.StreamReader(risp.GetResponseStream())
            Return sr.ReadToEnd()
        End Using
    End Function

    ''' <summary>Downloads nome into cartella with the wait panel showing the progress; returns the file's path.</summary>
    Private Function scaricaFile(nome As String, cartella As String) As String
        Dim main As Form1 = Form1.getInstance()
        Dim msg = Language.mui.Get_String_From_Tag("TAG56", "Download in corso...") & " " & nome
        Dim dest = cartella & "\" & nome
        main.Enabled = False
        WaitPanel.showWait(msg, -1, -1, -1, -1, True)
        IO.Directory.CreateDirectory(cartella)
        Using risp = apriRisposta(nome), s = risp.GetResponseStream(), f = IO.File.Create(dest)
            Dim buf(65535) As Byte
            Dim letti As Long = 0
            Do
                Dim n = s.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                f.Write(buf, 0, n)
                letti += n
                WaitPanel.showWait(msg, letti, risp.ContentLength, -1, -1, False)
            Loop
        End Using
        Return dest
    End Function
End Module
