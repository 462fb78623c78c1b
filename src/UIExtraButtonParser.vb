''' <summary>
''' One item of the Extra menu, read by Form1.loadExtraUI from a line of Sett\ui.xtr or
''' Sett\serviceui.xtr: "menu text|program|arguments" (arguments may be left out). comando holds
''' what follows the first "|"; a click starts the program, and the process is kept in parent.proc
''' so that Form1 closes it together with itself.
''' </summary>
Public Class UIExtraButtonParser
    Public parent As Form1
    Public comando As String

    Public Sub clickHandler(sender As Object, e As EventArgs)
        Try
            Dim s() As String = comando.Split("|"c)
            parent.proc = Process.Start(s(0), If(s.Length > 1, s(1), ""))
        Catch ex As Exception
            MetroFramework.MetroMessageBox.Show(parent, ex.Message, Language.mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
