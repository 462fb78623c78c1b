''' <summary>
''' Declares no members, so it holds no state and has no behaviour.
''' </summary>
Public Class CollectionBox
End Class
