''' <summary>
''' Dialog that shows the changelog lines between a newer version and the installed one.
''' setChangelogText fills the two version labels and copies the relevant lines into the text box,
''' and the button closes the dialog with DialogResult.OK.
''' </summary>
Public Class ChangeLogViewer
    Private Sub ChangeLogViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.io.Icon

        Language.mui.Load_Traduzioni(Me, Language.lingua, Language.ShowTags)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.OK
    End Sub
    Public Sub setChangelogText(ByVal currentV As String, ByVal newV As String, ByVal changelog() As String, ByRef mui As GR_muidbinterface.Interfaccia_dbTraduzioni)
        RichTextBox1.Text = ""
        LabelCurrent.Text = mui.Get_String_From_Tag("TAG60", "Versione attuale") & ": " & currentV
        LabelNew.Text = mui.Get_String_From_Tag("TAG61", "Nuova versione") & ": " & newV

        Dim show As Boolean = False
        'Run test
        If Not String.Join(vbCrLf, changelog).Replace(".", "").Contains(newV) Then
            show = True
        End If
        For Each line In changelog
            'filter
            'if start of new, we must start writing all the changes after this line, till we find the last line of old version
            If (line.Replace(".", "").StartsWith(newV & "-->") Or line.StartsWith(newV & " -->")) Then
                show = True
            End If
            ' Checked before the append, so the currentV header line itself is never written.
            If (line.Replace(".", "").StartsWith(currentV & "-->") Or line.StartsWith(currentV & " -->")) Then
                show = False
            End If

            If show Then RichTextBox1.Text &= line & vbCrLf
        Next

    End Sub
End Class
