Namespace CtrlCloneTst
    ''' <summary>
    ''' Makes copies of controls from the snapshot that CBFormCtrl takes.
    ''' </summary>
    Public Class ControlFactory

        ''' <summary>
        ''' A new control of the same type as ctrl, with every writable property that CBFormCtrl
        ''' captured set to the captured value. Child controls and event handlers are not copied; a
        ''' property that refuses its value keeps the default.
        ''' </summary>
        Public Shared Function CloneCtrl(ByVal ctrl As Control) As Object
            Dim snapshot As New CBFormCtrl(ctrl)
            Dim copia As Control = Activator.CreateInstance(ctrl.GetType())
            For Each prop As System.ComponentModel.PropertyDescriptor In System.ComponentModel.TypeDescriptor.GetProperties(copia)
                If prop.IsReadOnly OrElse Not snapshot.PropertyList.ContainsKey(prop.Name) Then Continue For
                Try
                    prop.SetValue(copia, snapshot.PropertyList(prop.Name))
                Catch ex As Exception
                    System.Diagnostics.Trace.WriteLine(ex.Message)
                End Try
            Next
            Return copia
        End Function
    End Class
End Namespace
