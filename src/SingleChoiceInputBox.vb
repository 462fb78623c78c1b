''' <summary>
''' Builds a dialog at load time with one check box (when multiChoice is set) or one radio button
''' per entryList item, and records each item's state in currentChoice as 1 or 0 by position.
''' Callers set the public fields before showing the form. preChecked marks the items checked on
''' load, and initVars resets the text and array fields.
''' </summary>
Public Class SingleChoiceInputBox


    Public entryList() As String = {}
    Public currentChoice() As Integer = {}
    Public preChecked() As Integer = {}

    Public title As String = ""
    Public OkText As String = "OK"
    Public canceltext As String = "Cancel"
    Public seltext As String = "Sel"
    Public deseltext As String = "Desel"
    Public message As String = ""
    Public multiChoice As Boolean = False

    Sub initVars()
        entryList = {}
        currentChoice = {}
        preChecked = {}

        title = ""
        OkText = "OK"
        canceltext = "Cancel"
        seltext = "Sel"
        deseltext = "Desel"
        message = ""
    End Sub

    Private Sub SingleChoiceInputBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ButtonOk.Text = OkText
        ButtonCancel.Text = canceltext
        ButtonSel.Text = seltext
        ButtonDesel.Text = deseltext
        LabelMessage.Text = message
        Me.Text = title

        ' Sized before the controls are built because setting Checked in the loop already fires
        ' eventFunc, which writes here. The VB upper bound leaves one spare slot.
        ReDim currentChoice(entryList.Length)
        If preChecked.Length < entryList.Length Then
            ' Pads with zeros so entries without a value start unchecked, e.g. three entries and
            ' preChecked {1} become {1,0,0,0}.
            ReDim Preserve preChecked(entryList.Length)
        End If

        'sel/desel/ok/cancel
        ButtonSel.Visible = multiChoice
        ButtonDesel.Visible = multiChoice

        TableLayoutPanelContainer.Controls.Clear()

        For i As Integer = 0 To entryList.Count - 1
            Dim cc As Object
            If multiChoice Then
                Dim newCheckBox As New CheckBox With {.AutoSize = True}
                AddHandler newCheckBox.CheckedChanged, AddressOf eventFunc
                cc = newCheckBox
            Else
                Dim newRadioButton As New RadioButton With {.AutoSize = True}
                AddHandler newRadioButton.CheckedChanged, AddressOf eventFunc
                cc = newRadioButton
            End If
            With cc
                ' The index is stored as the control's name, and eventFunc converts it back to
                ' address currentChoice.
                .Name = i
                .Text = entryList(i)
                .Checked = (preChecked.Length > i AndAlso preChecked(i) = 1)
                .TextAlign = ContentAlignment.MiddleLeft
            End With
            TableLayoutPanelContainer.Controls.Add(cc)
        Next
    End Sub

    Private Sub eventFunc(ByVal sender As Object, ByVal e As EventArgs)
        If IsNothing(sender) Then Exit Sub


        Dim ctrl As Control = CType(sender, Control)
        ' With radio buttons, the previously selected one also fires and is set to 0.
        currentChoice(ctrl.Name) = IIf(sender.Checked, 1, 0)
    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub ButtonSel_Click(sender As Object, e As EventArgs) Handles ButtonSel.Click, ButtonDesel.Click
        ' Casts each control to CheckBox, matching the controls built in multiChoice mode, the
        ' only mode where these buttons are visible. Each change reaches currentChoice through
        ' eventFunc.
        For Each cb As CheckBox In TableLayoutPanelContainer.Controls
            cb.Checked = sender Is ButtonSel
        Next
    End Sub

End Class
