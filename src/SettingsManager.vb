''' <summary>
''' Settings dialog that lets the user choose a MetroFramework color style and a custom-logo flag,
''' and saves both to My.Settings only on OK. Load fills the combo from the enum and restores the
''' saved values; the logo button uses Form1's file dialog and copies the chosen image into the
''' Icons folder, which needs a restart to show.
''' </summary>
Public Class SettingsManager

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' ValueMember is "Key", so this is the enum's numeric value as a string.
        My.Settings.MetroStyle = CmbColors.SelectedValue
        My.Settings.customLogo = CheckBoxCustomLogo.Checked
        My.Settings.Save()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SettingsManager_Load(sender As Object, e As EventArgs) Handles Me.Load
        Button1.Font = New Font(Button1.Font.FontFamily, 11)
        If My.Settings.customLogo = True Then
            Button1.BackColor = Color.Red

        Else
            Button1.BackColor = Color.Black

        End If

        Dim values As New Dictionary(Of String, String)
        For Each n As MetroFramework.MetroColorStyle In [Enum].GetValues(GetType(MetroFramework.MetroColorStyle))
            ' Key is the enum value as a number string, e.g. "0"; the value is its name, which is
            ' what is displayed.
            values.Add(n, n.ToString)
        Next
        Me.CmbColors.DataSource = New BindingSource(values, Nothing)
        Me.CmbColors.DisplayMember = "Value"
        Me.CmbColors.ValueMember = "Key"


        ' A non-numeric saved style is reset to 0 so CInt below cannot fail.
        If Not IsNumeric(My.Settings.MetroStyle) Then My.Settings.MetroStyle = 0
        ' If the name isn't found, FindStringExact returns -1, which leaves nothing selected.
        Me.CmbColors.SelectedIndex = CmbColors.FindStringExact([Enum].GetName(GetType(MetroFramework.MetroColorStyle), CInt(My.Settings.MetroStyle)))
        CheckBoxCustomLogo.Checked = My.Settings.customLogo

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim path As String = Application.StartupPath + "/Icons/"
        Dim logoDialogResult As DialogResult
        logoDialogResult = Form1.OpenFileDialogLogo.ShowDialog
        If My.Settings.customLogo = True AndAlso logoDialogResult = DialogResult.OK Then
            Form1.PictureBoxLogo.BackgroundImage = My.Resources.LOGOALDERIO
        End If
        If logoDialogResult = DialogResult.OK Then

            Dim filePath As String = Form1.OpenFileDialogLogo.FileName
            Dim img As Image
            Try
                img = Image.FromFile(filePath)

            Catch ex As Exception
                MsgBox("Immagine non compatibile, errore: " &
                       ex.Message)
                Exit Sub
            End Try

            Try
                ' The target name is fixed, so each pick writes the same file; a failure here only
                ' shows a message.
                img.Save(path + "customLogo2")
            Catch ex As Exception
                MsgBox("Impossibile salvare (risorsa occupata), errore: " &
                       ex.Message)

            End Try
            ' Releases the lock that Image.FromFile keeps on the source file.
            img.Dispose()


            MsgBox("Riavvia manualmente l'applicazione per apportare le modifiche")

        End If




    End Sub
End Class
