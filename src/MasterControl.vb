' Handles the manual unlock button by passing the text typed in the unlock box to the CAN
' communication confirm call, which returns a message result.
Imports GR_muidbinterface
Imports TALRATIX.TALRATIX_ESSI_COMMANDS.ESSI_MSG_RESULT
Imports TALRATIX.TALRATIX_CAN_COMM


Public Class MasterControl

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButtonSbloccaLef.Click
        Dim result As TALRATIX_CAN_COMM.TALRATIX_MSG_RESULT = TALRATIX_CAN_COMM.TALRATIX_ConfirmLef(TextBoxManualLefUnlock.Text)

    End Sub
End Class
