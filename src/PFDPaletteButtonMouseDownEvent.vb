''' <summary>
''' Declares a bubbling event whose args carry the dragged item as an untyped Object, so subscribers
''' must cast it before use.
''' </summary>
Public Class PFDPaletteButtonMouseDownEventArgs
  Inherits EventArgs

  Private _dragItem As Object

  Property DragItem() As Object
    Get
      Return _dragItem
    End Get
    Set(ByVal Value As Object)
      _dragItem = Value
    End Set
  End Property

End Class

Public Class PFDPaletteButtonMouseDownEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of PFDPaletteButtonMouseDownEventArgs)

  Sub New()
    MyBase.RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub


End Class
