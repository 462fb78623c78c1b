Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' Copies the group box and its direct children into a visible clone; any failure is logged and
    ''' gives Nothing.
    ''' </summary>
    Public Function clonePrototype(gb As GroupBox) As Control
        Try
            Dim button As Object = CtrlCloneTst.ControlFactory.CloneCtrl(gb)
            For Each ctrl In gb.Controls
                Dim prova = CtrlCloneTst.ControlFactory.CloneCtrl(ctrl)
                ' Borderless buttons get their zero border width set again on the clone.
                If TypeOf ctrl Is Button AndAlso ctrl.FlatAppearance.BorderSize = 0 Then
                    prova.FlatAppearance.BorderSize = 0
                End If
                button.Controls.add(prova)
            Next
            button.visible = True

            Return button
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return Nothing
    End Function
End Class
