''' <summary>
''' Holds the list of points for one curve and the colour it is drawn in; paintColor maps the four
''' CurvaColors values to the matching System.Drawing colours.
''' </summary>
Public Class Curve
    Private listSerie As List(Of Point)
    Private Color As Color
    Public Enum CurvaColors
        RED
        BLUE
        GREEN
        YELLOW
    End Enum

    Public Sub New(ByVal listSeries As List(Of Point))
        ' The list is kept by reference, so later changes made through the caller's variable show
        ' up in the curve.
        Me.listSerie = listSeries
    End Sub
    Public Property listaCurve As List(Of Point)
        Get
            Return listSerie
        End Get
        Set(value As List(Of Point))
            listSerie = value
        End Set
    End Property
    Public Property Colore As Color
        Get
            Return Color
        End Get
        Set(value As Color)
            Color = value
        End Set
    End Property
    Public Sub paintColor(pc As CurvaColors)
        Select Case pc
            Case CurvaColors.RED
                Me.Colore = System.Drawing.Color.Red
            Case CurvaColors.BLUE
                Me.Colore = System.Drawing.Color.Blue
            Case CurvaColors.GREEN
                Me.Colore = System.Drawing.Color.Green
            Case CurvaColors.YELLOW
                Me.Colore = System.Drawing.Color.Yellow
            ' Reached only when an integer outside the four named values is cast to CurvaColors.
            Case Else
                Me.Colore = System.Drawing.Color.Gray
        End Select
    End Sub
End Class
