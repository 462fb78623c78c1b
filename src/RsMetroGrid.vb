''' <summary>
''' MetroGrid variant that removes the child control keyed "_vertical" when created and ignores
''' exceptions raised during mouse-wheel handling.
''' </summary>
Public Class RsMetroGrid
    Inherits MetroFramework.Controls.MetroGrid

    Public Sub New()
        Me.Controls.RemoveByKey("_vertical")
    End Sub
    Protected Overrides Sub OnMouseWheel(e As System.Windows.Forms.MouseEventArgs)
        Try
            MyBase.OnMouseWheel(e)
        Catch ex As Exception
        End Try
    End Sub
End Class
