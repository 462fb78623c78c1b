''' <summary>
''' Modal dialog that asks for masked text input. Callers call reset first, because it overwrites
''' every field with defaults, then set the public fields and show the form. The Shown handler
''' copies those fields into the controls. OK stores the typed text in result and closes with
''' DialogResult.OK, while Cancel empties result and closes with DialogResult.Cancel.
''' </summary>
Public Class PasswordInputBox

    Public title As String
    Public message As String
    Public defaultvalue As String
    Public oktext As String
    Public canceltext As String
    Public result As String
    Public passwordChar As String

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        result = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        result = TextBoxInput.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Public Sub reset()
        title = ""
        message = ""
        defaultvalue = ""
        oktext = Language.mui.Get_String_From_Tag("TAG176", "OK")
        ' Captions come from the language table, with the given text as fallback.
        canceltext = Language.mui.Get_String_From_Tag("TAG177", "Annulla")
        result = ""
        passwordChar = "*"
    End Sub

    Private Sub PasswordInputBox_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Text = title
        Me.LabelMessage.Text = message
        Me.TextBoxInput.Text = defaultvalue
        ' CChar uses only the first character of passwordChar as the mask.
        Me.TextBoxInput.PasswordChar = CChar(passwordChar)
        Me.ButtonOK.Text = oktext
        ButtonCancel.Text = canceltext
        Me.TextBoxInput.Select()
    End Sub
End Class
