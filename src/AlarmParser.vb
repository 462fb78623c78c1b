''' <summary>
''' One item of the Alarm menu, read by Form1.loadAlarmUi from a line of
''' Sett\alarms\&lt;language&gt;.xtr: "alarm|cause|check|...". dettagli holds what follows the
''' first "|"; a click shows those fields one per line, under the alarm as title.
''' </summary>
Public Class AlarmParser
    Public parent As Form1
    Public dettagli As String

    Public Sub clickHandler(sender As Object, e As EventArgs)
        MetroFramework.MetroMessageBox.Show(parent, dettagli.Replace("|", vbNewLine), CType(sender, ToolStripItem).Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
