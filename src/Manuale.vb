Public Class Manuale

    ''' <summary>
    ''' The manual folder of the current language, set by Form1 before the form is shown.
    ''' </summary>
    Public pageRoot As String

    Private Sub Manuale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.io.Icon
        Language.mui.Load_Traduzioni(Me, Language.lingua, Language.ShowTags)
        WebBrowserManuale.Navigate(pageRoot)
    End Sub
End Class
