' Builds a visible copy of a prototype GroupBox by cloning the box, then cloning each child into
' the copy and setting border size 0 on cloned Buttons whose source has it. Any exception is
' logged and Nothing returned.
Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    Public Function clonePrototype(gb As GroupBox) As Control
        Try
            Dim gbClone As Object = CtrlCloneTst.ControlFactory.CloneCtrl(gb)
            For Each ctrl In gb.Controls
                Dim ctrlClone = CtrlCloneTst.ControlFactory.CloneCtrl(ctrl)
                If TypeOf ctrl Is Button AndAlso ctrl.FlatAppearance.BorderSize = 0 Then
                    ctrlClone.FlatAppearance.BorderSize = 0
                End If
                gbClone.Controls.add(ctrlClone)
            Next
            gbClone.visible = True

            Return gbClone
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return Nothing
    End Function
End Class
